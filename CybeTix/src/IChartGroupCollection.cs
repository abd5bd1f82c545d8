/*
 * Declares the dispatch interface for indexing a set of ChartGroup objects. The same lookup is
 * reachable through the hidden get__Item method or through a C# indexer.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("0BDF1A12-54D2-11CF-80BC-0020AF19EE14"), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IChartGroupCollection
    {
        /// <summary>
        /// The method and the indexer both claim DispId 0 and take Index as a VARIANT. The indexer
        /// has only a getter, so groups cannot be replaced through it.
        /// </summary>
        [SpecialName, TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ChartGroup get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// The same item as a default indexer, so VB's ChartGroups(1) finds a default property.
        /// </summary>
        [DispId(0)]
        ChartGroup this[[MarshalAs(UnmanagedType.Struct)] object Index] { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }
}
