namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is Chart2DClass's, so CoClass pairs the two.
    /// </summary>
    [Guid("92D71E93-25A8-11CF-A640-9986B64D9618")]
    [CoClass(typeof(Chart2DClass))]
    [ComImport()]
    public interface Chart2D : _DChart2D, _DChart2DEvents_Event
    {
    }
}
