namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Information about the StyleCollection class
    /// GUID: {D86FB469-2743-11CF-A641-E996DF2C9318}
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("D86FB469-2743-11CF-A641-E996DF2C9318")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class ChartStyleCollectionClass : IChartStyleCollection, ChartStyleCollection
    {
        /// <summary>
        /// Item
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        public virtual extern ChartStyle get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Add
        /// </summary>
        [DispId(3)]
        public virtual extern ChartStyle Add([Optional(), MarshalAs(UnmanagedType.Struct)] object Before);
        /// <summary>
        /// Remove
        /// </summary>
        [DispId(4)]
        public virtual extern bool Remove([MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// RemoveAll
        /// </summary>
        [DispId(6)]
        public virtual extern void RemoveAll();
    }

    /// <summary>
    /// IChartStyleCollection Interface
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("D86FB468-2743-11CF-A641-E996DF2C9318")]
    [ComImport()]
    public interface IChartStyleCollection
    {
        /// <summary>
        /// Item
        ///
        /// GUID: {D86FB468-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        ChartStyle get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Add
        ///
        /// Return Type: ChartStyle*
        /// Before: VARIANT
        ///
        /// GUID: {D86FB468-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(3)]
        ChartStyle Add([Optional(), MarshalAs(UnmanagedType.Struct)] object Before);
        /// <summary>
        /// Remove
        ///
        /// Return Type: VARIANT_BOOL
        /// Index: VARIANT
        ///
        /// GUID: {D86FB468-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(4)]
        bool Remove([MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// RemoveAll
        /// </summary>
        [DispId(6)]
        void RemoveAll();
    }
}
