namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// IChartGroupCollection Interface
    /// GUID: {D86FB464-2743-11CF-A641-E996DF2C9318}
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("D86FB464-2743-11CF-A641-E996DF2C9318")]
    [ComImport()]
    public interface IChartGroupCollection
    {
        /// <summary>
        /// Item
        ///
        /// Return Type: ChartGroup*
        /// Index: VARIANT
        ///
        /// GUID: {D86FB464-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        ChartGroup get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// The same item as a default indexer, so VB's ChartGroups(1) finds a default property.
        /// </summary>
        [DispId(0)]
        ChartGroup this[[MarshalAs(UnmanagedType.Struct)] object Index] { get; }
    }
}
