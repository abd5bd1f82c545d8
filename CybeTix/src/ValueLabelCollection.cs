namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is ValueLabelCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("2DC4A1FB-5CB3-11CF-80BC-0020AF19EE14"), ComImport, CoClass(typeof(ValueLabelCollectionClass))]
    public interface ValueLabelCollection : IValueLabelCollection
    {
    }
}
