namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A text label; nothing calls its members, so none are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("831A8DA9-60DA-4384-9AEB-4FA20EFAB856")]
    public interface Label
    {
    }
}
