namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A marker; nothing calls its members, so none are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("08E2C94E-F7F4-49F3-86AC-21ACF489E708")]
    [ComImport()]
    public interface Marker
    {
    }
}
