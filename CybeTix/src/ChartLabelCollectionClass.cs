/*
 * Wraps the chart label collection, and each call is forwarded to the COM object. Add takes no
 * arguments and returns the new ChartLabel for the caller to set up.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("7205ECE1-5B24-11CF-80BC-0020AF19EE14"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport, ClassInterface(ClassInterfaceType.None)]
    public class ChartLabelCollectionClass : IChartLabelCollection, ChartLabelCollection
    {
        [return: MarshalAs(UnmanagedType.Interface)][MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern ChartLabel Add();
        /// <summary>
        /// Index is marshalled as a VARIANT, as in the hidden item getter, so the COM side decides
        /// which key types both accept.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Index);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0), SpecialName][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ChartLabel get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void RemoveAll();
    }
}
