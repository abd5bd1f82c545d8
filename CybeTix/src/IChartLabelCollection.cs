/*
 * Declares the dispatch interface for a collection of ChartLabel objects. Add takes no arguments,
 * items are fetched and removed by a VARIANT Index, and RemoveAll takes no arguments.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("7205ECE0-5B24-11CF-80BC-0020AF19EE14")]
    public interface IChartLabelCollection
    {
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ChartLabel Add();
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// This hidden DispId 0 getter is the default member, so in late-bound code an index
        /// written straight after the collection resolves here.
        /// </summary>
        [SpecialName, DispId(0), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ChartLabel get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveAll();
    }
}
