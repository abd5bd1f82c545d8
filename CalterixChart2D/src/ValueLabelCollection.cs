namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is ValueLabelCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("D86FB46F-2743-11CF-A641-E996DF2C9318")]
    [CoClass(typeof(ValueLabelCollectionClass))]
    [ComImport()]
    public interface ValueLabelCollection : IValueLabelCollection
    {
    }
}
