namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is ContourLevelsClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("7951F675-5749-11CF-80BC-0020AF19EE14"), ComImport, CoClass(typeof(ContourLevelsClass))]
    public interface ContourLevels : IContourLevels
    {
    }
}
