/*
 * COM interface for the axis collection; CoClass lets new create AxisCollectionClass.
 */
namespace CybeTix
{
    using System.Runtime.InteropServices;

    [ComImport, CoClass(typeof(AxisCollectionClass)), Guid("10E35F22-4F81-11CF-80BC-0020AF19EE14")]
    public interface AxisCollection : IAxisCollection
    {
    }
}
