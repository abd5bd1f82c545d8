namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A value label; nothing calls its members, so none are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("34E915D2-F59A-450A-90A7-31A94ECC7622")]
    public interface ValueLabel
    {
    }
}
