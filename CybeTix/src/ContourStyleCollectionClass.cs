/*
 * Wraps the COM class with this CLSID, which holds ContourStyle objects; new activates it, and the
 * runtime forwards every extern member to it. Add creates styles, the hidden default item getter
 * fetches them, Remove and RemoveAll drop them, and Load and Save move them to and from a file
 * named by a BSTR path.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("7951F673-5749-11CF-80BC-0020AF19EE14")]
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    public class ContourStyleCollectionClass : IContourStyleCollection, ContourStyleCollection
    {
        /// <summary>
        /// Before is optional, so a C# caller may leave it out. The runtime then passes
        /// Type.Missing, which reaches COM as a VARIANT marked as a missing parameter. The new
        /// style comes back as an interface pointer wrapped for .NET.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ContourStyle Add([Optional, MarshalAs(UnmanagedType.Struct)] object Before);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Remove([MarshalAs(UnmanagedType.Struct)] object Index);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int CalcIndex([MarshalAs(UnmanagedType.Struct)] object LevelIndex);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        public virtual extern void Reset();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(7)]
        public virtual extern bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(8)]
        public virtual extern bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// DispId 0 makes this the default member, so late-bound callers can write an index in
        /// parentheses straight after the collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        public virtual extern ContourStyle get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
    }
}
