namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A chart label; nothing calls its members, so none are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("FA4DC7E8-EAC8-4084-AD7E-B5B93289B16C")]
    public interface ChartLabel
    {
    }
}
