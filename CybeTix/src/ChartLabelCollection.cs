/*
 * COM interface for the chart label collection; CoClass lets new create ChartLabelCollectionClass.
 */
namespace CybeTix
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("7205ECE1-5B24-11CF-80BC-0020AF19EE14"), CoClass(typeof(ChartLabelCollectionClass))]
    public interface ChartLabelCollection : IChartLabelCollection
    {
    }
}
