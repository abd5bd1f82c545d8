/*
 * Wraps the COM class with this CLSID, which keys DataColor entries by a Row and Column pair; each
 * extern member is forwarded to that object. Add, Remove and the default item getter all take the
 * pair as VARIANTs, and RemoveAll takes no arguments.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("022ED8BB-50F0-11CF-80BC-0020AF19EE14")]
    [ComImport]
    public class DataColorCollectionClass : IDataColorCollection, DataColorCollection
    {
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column);
        /// <summary>
        /// Color is an OLE_COLOR, with red in the low byte. So 0x000000FF is pure red, and a set
        /// high bit selects a system color instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(4)]
        public virtual extern DataColor Add([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column, [ComAliasName("StdType.OLE_COLOR")] uint Color);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        public virtual extern DataColor get__Item([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        public virtual extern void RemoveAll();
    }
}
