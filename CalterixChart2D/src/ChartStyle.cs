namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A chart style; nothing calls its members, so none are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("8E051B4C-226B-4349-A047-737F4AAF539C")]
    [ComImport()]
    public interface ChartStyle
    {
    }
}
