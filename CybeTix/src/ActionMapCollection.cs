/*
 * COM interface for the action-map collection; CoClass lets new create ActionMapCollectionClass.
 */
namespace CybeTix
{
    using System.Runtime.InteropServices;

    [Guid("7DAA7406-93E3-11CF-B9E1-00A024169263"), ComImport, CoClass(typeof(ActionMapCollectionClass))]
    public interface ActionMapCollection : IActionMapCollection
    {
    }
}
