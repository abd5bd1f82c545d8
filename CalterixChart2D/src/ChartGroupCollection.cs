namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is ChartGroupCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("D86FB465-2743-11CF-A641-E996DF2C9318")]
    [CoClass(typeof(ChartGroupCollectionClass))]
    [ComImport()]
    public interface ChartGroupCollection : IChartGroupCollection
    {
    }
}
