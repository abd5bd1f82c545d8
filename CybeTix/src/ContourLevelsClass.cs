/*
 * Wraps the COM class whose CLSID is the Guid, which keeps a list of numeric contour levels.
 * Creating it with new activates that COM object, and the runtime forwards every extern member
 * here to it. Levels are read or written by index through the default property, changed by value
 * with Add and Remove, and read from or written to a named file with Load and Save.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterface None means no class interface is generated, so callers reach these members
    /// only through IContourLevels or ContourLevels.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("7951F675-5749-11CF-80BC-0020AF19EE14")]
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    public class ContourLevelsClass : IContourLevels, ContourLevels
    {
        /// <summary>
        /// get__Value and set__Value share DispId 0, so together they form one indexed default
        /// property. Index is marshaled as a VARIANT whatever its .NET type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        [SpecialName]
        public virtual extern double get__Value([MarshalAs(UnmanagedType.Struct)] object Index);
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void set__Value([MarshalAs(UnmanagedType.Struct)] object Index, double p1);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Add(double Value);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove(double Value);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        public virtual extern int CalcIndex(double Value);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(7)]
        public virtual extern bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
    }
}
