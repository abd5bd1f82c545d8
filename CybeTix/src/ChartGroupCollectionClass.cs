/*
 * Wraps the chart control's chart-group collection: both members are extern, with the runtime
 * supplying their calls, and each passes an index VARIANT through to return a ChartGroup.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterface None exposes no generated class interface, so callers reach the collection
    /// only through the two interfaces it implements.
    /// </summary>
    [Guid("0BDF1A13-54D2-11CF-80BC-0020AF19EE14"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class ChartGroupCollectionClass : IChartGroupCollection, ChartGroupCollection
    {
        /// <summary>
        /// Index is a VARIANT; as DispId 0 this is the collection's default indexer.
        /// </summary>
        [SpecialName, TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ChartGroup get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Shares DispId 0 with get__Item, so collection[i] and get__Item(i) dispatch to the same
        /// member for the same Index.
        /// </summary>
        [DispId(0)]
        public virtual extern ChartGroup this[[MarshalAs(UnmanagedType.Struct)] object Index] { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
    }
}
