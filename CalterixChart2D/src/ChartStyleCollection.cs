namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is ChartStyleCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("D86FB469-2743-11CF-A641-E996DF2C9318")]
    [CoClass(typeof(ChartStyleCollectionClass))]
    [ComImport()]
    public interface ChartStyleCollection : IChartStyleCollection
    {
    }
}
