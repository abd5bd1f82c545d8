namespace CybeTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Event side of the Chart3D coclass; the wrapper connects to _DChart3DEvents instead, so no events are declared.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("A787EA44-0AC3-4F96-B406-F563BDF8DAE0")]
    public interface _DChart3DEvents_Event
    {
    }
}
