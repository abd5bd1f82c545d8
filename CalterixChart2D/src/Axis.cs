namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// An axis of the chart area, reached late-bound (Title.Text), so no members are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("71908D19-7E31-42DD-8E88-4CF1C9313922")]
    [ComImport()]
    public interface Axis
    {
    }
}
