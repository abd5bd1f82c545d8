namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The plot area. VB reaches Axes(n).Max, .Min and .Title on it late-bound, which IDispatch allows, so no members are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("0E87C956-6135-4A33-A8E5-EE0651BE54C4")]
    public interface ChartArea
    {
    }
}
