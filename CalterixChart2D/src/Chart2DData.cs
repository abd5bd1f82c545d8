namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is Chart2DDataClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("D86FB461-2743-11CF-A641-E996DF2C9318")]
    [CoClass(typeof(Chart2DDataClass))]
    [ComImport()]
    public interface Chart2DData : IChart2DData
    {
    }
}
