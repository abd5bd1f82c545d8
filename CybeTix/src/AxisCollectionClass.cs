/*
 * Axis collection wrapper that offers only item lookup, with no add or remove.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("10E35F22-4F81-11CF-80BC-0020AF19EE14"), ComImport, ClassInterface(ClassInterfaceType.None)]
    public class AxisCollectionClass : IAxisCollection, AxisCollection
    {
        /// <summary>
        /// Hidden default member at DispId 0; Index is marshalled as a VARIANT, so the COM side
        /// decides which index types it accepts.
        /// </summary>
        [DispId(0), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Axis get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
