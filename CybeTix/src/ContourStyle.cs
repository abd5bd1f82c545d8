namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A contour style; nothing calls its members, so none are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("68256736-8437-49A1-94E6-D9D58C8C37F1")]
    public interface ContourStyle
    {
    }
}
