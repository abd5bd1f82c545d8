namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The control's interior; nothing calls its members, so none are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("12643B74-3B90-4D5E-853A-E6C762A8DCC5")]
    [ComImport()]
    public interface Interior
    {
    }
}
