/*
 * COM interface for the chart control that joins the _DChart3D methods with the
 * _DChart3DEvents_Event events; new creates Chart3DClass.
 */
namespace CybeTix
{
    using System.Reflection;
    using System.Runtime.InteropServices;

    [ComImport, DefaultMember("_ChartType"), Guid("CA888F03-45F5-11CF-80B2-0020AF19EE14"), TypeLibType(0x26), CoClass(typeof(Chart3DClass))]
    public interface Chart3D : _DChart3D, _DChart3DEvents_Event
    {
    }
}
