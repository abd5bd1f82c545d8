namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Result object of CoordToDataCoordObject; nothing reads it, so no members are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("F9FA571F-44AB-4156-8779-A0B4CCFAE9C0")]
    public interface Chart3DDataCoordResult
    {
    }
}
