namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is ChartLabelCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("D86FB473-2743-11CF-A641-E996DF2C9318")]
    [CoClass(typeof(ChartLabelCollectionClass))]
    [ComImport()]
    public interface ChartLabelCollection : IChartLabelCollection
    {
    }
}
