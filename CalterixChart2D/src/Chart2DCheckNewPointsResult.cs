namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Result object of CheckNewPointsObject; nothing reads it, so no members are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("55D6FD86-D8F8-4B42-A206-7BFF0D8CD624")]
    [ComImport()]
    public interface Chart2DCheckNewPointsResult
    {
    }
}
