namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The plot area. VB reaches Axes(n).Title.Text on it late-bound, which IDispatch allows, so no members are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("87789ABC-3754-4C92-AADB-C4512FC6E679")]
    [ComImport()]
    public interface ChartArea
    {
    }
}
