namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Event side of the Chart2D coclass; the wrappers connect to _DChart2DEvents instead, so no events are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("B69FC16D-F558-4411-BFCF-77BB1A3B526C")]
    [ComImport()]
    public interface _DChart2DEvents_Event
    {
    }
}
