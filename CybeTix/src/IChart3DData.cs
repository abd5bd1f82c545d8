/*
 * Declares the dispatch interface to a chart's grid of values. Cells are read and written by Row
 * and Column, and spacing is read and written per column. The grid is also handled through
 * smoothing, copying, shading, subsetting, file, URL and array-transfer members. Copy,
 * CreateShaded and CreateSubset each hand back a Chart3DData interface wrapped for .NET.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden), Guid("F05F4884-5272-11CF-80BC-0020AF19EE14"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IChart3DData
    {
        /// <summary>
        /// DispIds mix hex and decimal: 0x12 is 18, so ColumnDelta sits at 18 and Value at 19. The
        /// getter and setter in each pair share one DispId, so together they form a single indexed
        /// property.
        /// </summary>
        [DispId(0x12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        double get_ColumnDelta(int Column);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x12)]
        void set_ColumnDelta(int Column, double p1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x13)]
        double get_Value(int Row, int Column);
        [DispId(0x13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void set_Value(int Row, int Column, double p2);
        /// <summary>
        /// The hidden DispId 0 pair takes the same Row and Column arguments as Value and is the
        /// interface's default member.
        /// </summary>
        [SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0)]
        double get__Value(int Row, int Column);
        [SpecialName, DispId(0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void set__Value(int Row, int Column, double p2);
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Smooth(double Weight);
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DData Copy();
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DData CreateShaded(double Sweep, double Rise, double Scale, double Ambient, double Intensity);
        /// <summary>
        /// NumX and NumY are ints passed after the four double bounds. Method is an
        /// InterpolationConstants value, marshaled as its integer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(14)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DData CreateSubset(double XStart, double YStart, double XEnd, double YEnd, int NumX, int NumY, InterpolationConstants Method);
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(0x10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// vArray is marshaled as a VARIANT, so a .NET array passed here travels as a SAFEARRAY
        /// inside it. The bool is whatever the component returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(20)]
        bool CopyZArrayIn([MarshalAs(UnmanagedType.Struct)] object vArray);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x15)]
        bool CopyZArrayOut([MarshalAs(UnmanagedType.Struct)] object vArray);
        [DispId(0x16), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int UpdateDataValue(double OldValue, double NewValue);
        /// <summary>
        /// LoadURL takes its address as a BSTR, just as Load and Save take their file names.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x17)]
        bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);
    }
}
