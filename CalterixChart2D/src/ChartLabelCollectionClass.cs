namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Information about the LabelCollection class
    /// GUID: {D86FB473-2743-11CF-A641-E996DF2C9318}
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("D86FB473-2743-11CF-A641-E996DF2C9318")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class ChartLabelCollectionClass : IChartLabelCollection, ChartLabelCollection
    {
        /// <summary>
        /// Item
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        public virtual extern ChartLabel get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Add
        /// </summary>
        [DispId(3)]
        public virtual extern ChartLabel Add();
        /// <summary>
        /// Remove
        /// </summary>
        [DispId(4)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// RemoveAll
        /// </summary>
        [DispId(6)]
        public virtual extern void RemoveAll();
    }

    /// <summary>
    /// IChartLabelCollection Interface
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("D86FB472-2743-11CF-A641-E996DF2C9318")]
    [ComImport()]
    public interface IChartLabelCollection
    {
        /// <summary>
        /// Item
        ///
        /// GUID: {D86FB472-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        ChartLabel get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Add
        ///
        /// Return Type: ChartLabel*
        ///
        /// GUID: {D86FB472-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(3)]
        ChartLabel Add();
        /// <summary>
        /// Remove
        ///
        /// Return Type: Void
        /// Index: VARIANT
        ///
        /// GUID: {D86FB472-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(4)]
        void Remove
        (
            [MarshalAs(UnmanagedType.Struct)] object Index
        );

        /// <summary>
        /// RemoveAll
        /// </summary>
        [DispId(6)]
        void RemoveAll();
    }
}
