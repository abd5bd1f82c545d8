namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// One entry of the action maps, as ActionMapCollection.Add returns it; nothing calls its members, so none are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("F39E0618-DAAE-4AE7-B1D6-A8893C4959F9")]
    public interface ActionMap
    {
    }
}
