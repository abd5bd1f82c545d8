namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A value label; nothing calls its members, so none are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("94AEEC8C-B7BA-49B9-BE5D-7E1ED7942B06")]
    [ComImport()]
    public interface ValueLabel
    {
    }
}
