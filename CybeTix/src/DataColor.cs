namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A colour override for one point; nothing calls its members, so none are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("7EC97BD4-FD82-4411-8323-44BF0596D551")]
    public interface DataColor
    {
    }
}
