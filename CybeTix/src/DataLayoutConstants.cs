/*
 * Names two data layouts; neither is zero, so default(DataLayoutConstants) matches no member.
 */
namespace CybeTix
{
    public enum DataLayoutConstants
    {
        oc3dDataGrid = 1,
        oc3dDataIrregularGrid = 2
    }
}
