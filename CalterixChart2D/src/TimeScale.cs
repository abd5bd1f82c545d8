namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is TimeScaleClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("FC2C9F1D-26A2-11CF-A641-E996DF2C9318")]
    [CoClass(typeof(TimeScaleClass))]
    [ComImport()]
    public interface TimeScale : ITimeScale
    {
    }
}
