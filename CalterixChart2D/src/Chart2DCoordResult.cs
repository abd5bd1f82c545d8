namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Result object of DataCoordToCoordObject and DataIndexToCoordObject; nothing reads it, so no members are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("4A7184FD-E7B3-43CA-9B19-09289511A9FA")]
    [ComImport()]
    public interface Chart2DCoordResult
    {
    }
}
