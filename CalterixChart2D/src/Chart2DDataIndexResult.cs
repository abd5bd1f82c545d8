namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Result object of CoordToDataIndexObject; nothing reads it, so no members are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("733946EF-881A-49D6-8A5D-D567F3611F77")]
    [ComImport()]
    public interface Chart2DDataIndexResult
    {
    }
}
