namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is StringCollectionClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("86E43511-1D29-11D0-B3FB-0020AFD59EF6")]
    [CoClass(typeof(StringCollectionClass))]
    [ComImport()]
    public interface StringCollection : IStringCollection
    {
    }
}
