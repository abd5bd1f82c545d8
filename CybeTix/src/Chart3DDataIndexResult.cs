namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Result object of CoordToDataIndexObject; nothing reads it, so no members are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("4C1839A3-6FDA-41A0-A8F5-BEE77BF1206D")]
    public interface Chart3DDataIndexResult
    {
    }
}
