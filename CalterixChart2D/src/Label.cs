namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A text label; nothing calls its members, so none are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("3809550F-1846-4EDC-B052-8D8E49AD6A82")]
    [ComImport()]
    public interface Label
    {
    }
}
