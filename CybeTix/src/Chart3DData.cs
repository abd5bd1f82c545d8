namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID must match Chart3DDataClass so construction through the interface works.
    /// </summary>
    [Guid("F05F4885-5272-11CF-80BC-0020AF19EE14"), CoClass(typeof(Chart3DDataClass)), ComImport]
    public interface Chart3DData : IChart3DData
    {
    }
}
