/*
 * COM interface for the chart group collection; CoClass lets new create ChartGroupCollectionClass.
 */
namespace CybeTix
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("0BDF1A13-54D2-11CF-80BC-0020AF19EE14"), CoClass(typeof(ChartGroupCollectionClass))]
    public interface ChartGroupCollection : IChartGroupCollection
    {
    }
}
