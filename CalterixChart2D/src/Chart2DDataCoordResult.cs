namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Result object of CoordToDataCoordObject; nothing reads it, so no members are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("81E50FF8-685D-4583-AA41-EC842E9521C4")]
    [ComImport()]
    public interface Chart2DDataCoordResult
    {
    }
}
