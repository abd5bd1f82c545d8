namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A bound data source; nothing sets it, so no members are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("E4DC0999-9F9A-4FB6-BB4B-6ECDCED40C56")]
    [ComImport()]
    public interface IDataCursor
    {
    }
}
