namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is MarkerCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("05478A99-26E2-11CF-A641-E996DF2C9318")]
    [CoClass(typeof(MarkerCollectionClass))]
    [ComImport()]
    public interface MarkerCollection : IMarkerCollection
    {
    }
}
