namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The legend; nothing calls its members, so none are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("D21D70E2-DB30-4674-8D67-A11331BE39D4")]
    [ComImport()]
    public interface Legend
    {
    }
}
