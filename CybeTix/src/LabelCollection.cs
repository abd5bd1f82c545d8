namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is LabelCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("2DC4A1F7-5CB3-11CF-80BC-0020AF19EE14"), ComImport, CoClass(typeof(LabelCollectionClass))]
    public interface LabelCollection : ILabelCollection
    {
    }
}
