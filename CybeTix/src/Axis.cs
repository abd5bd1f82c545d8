namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// An axis of the chart area, reached late-bound (Max, Min, Title), so no members are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("33E22C7A-FC9A-43B7-9EE0-BE03C47CC81F")]
    public interface Axis
    {
    }
}
