namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is LabelCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("D86FB46B-2743-11CF-A641-E996DF2C9318")]
    [CoClass(typeof(LabelCollectionClass))]
    [ComImport()]
    public interface LabelCollection : ILabelCollection
    {
    }
}
