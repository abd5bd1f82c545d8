namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is DataColorCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("022ED8BB-50F0-11CF-80BC-0020AF19EE14"), ComImport, CoClass(typeof(DataColorCollectionClass))]
    public interface DataColorCollection : IDataColorCollection
    {
    }
}
