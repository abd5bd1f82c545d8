namespace CalterixChart2D
{
    using System.Reflection;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is ChartGroupClass's, so CoClass pairs the two.
    /// </summary>
    [DefaultMember("_ChartType")]
    [Guid("D86FB463-2743-11CF-A641-E996DF2C9318")]
    [CoClass(typeof(ChartGroupClass))]
    [ComImport()]
    public interface ChartGroup : IChartGroup
    {
    }
}
