namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is AxisCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("FC2C9F2B-26A2-11CF-A641-E996DF2C9318")]
    [CoClass(typeof(AxisCollectionClass))]
    [ComImport()]
    public interface AxisCollection : IAxisCollection
    {
    }
}
