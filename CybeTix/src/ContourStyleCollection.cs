namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is ContourStyleCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("7951F673-5749-11CF-80BC-0020AF19EE14"), ComImport, CoClass(typeof(ContourStyleCollectionClass))]
    public interface ContourStyleCollection : IContourStyleCollection
    {
    }
}
