namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Result object of DataCoordToCoordObject and DataIndexToCoordObject; nothing reads it, so no members are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("6E906391-2EE0-42D3-9808-B5F2827DD642")]
    public interface Chart3DCoordResult
    {
    }
}
