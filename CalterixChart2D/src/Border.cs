namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The control's border; nothing calls its members, so none are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("950E4986-4ED3-4825-B1FC-5EA72A7479AC")]
    [ComImport()]
    public interface Border
    {
    }
}
