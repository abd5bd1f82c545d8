/*
 * COM interface for a chart group; DefaultMember names _ChartType for late binding, and CoClass
 * lets new create ChartGroupClass.
 */
namespace CybeTix
{
    using System.Reflection;
    using System.Runtime.InteropServices;

    [Guid("0BDF1A11-54D2-11CF-80BC-0020AF19EE14"), CoClass(typeof(ChartGroupClass)), ComImport, DefaultMember("_ChartType")]
    public interface ChartGroup : IChartGroup
    {
    }
}
