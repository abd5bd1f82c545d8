namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A chart label; nothing calls its members, so none are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("6769A3BA-0CA2-4A41-83AD-39EC5BEDB1AF")]
    [ComImport()]
    public interface ChartLabel
    {
    }
}
