/*
 * Wraps the chart's data grid, and each call is forwarded to the COM object. Cells are read and
 * written by Row and Column, through the named Value property or the hidden default member, and
 * ColumnDelta is indexed by column. Copy, CreateShaded and CreateSubset each return a Chart3DData.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("F05F4885-5272-11CF-80BC-0020AF19EE14"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport, ClassInterface(ClassInterfaceType.None)]
    public class Chart3DDataClass : IChart3DData, Chart3DData
    {
        /// <summary>
        /// The getter and setter share DispId 0x12 because they are the get and put halves of one
        /// indexed COM property; in the setter, p1 carries the new value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName, DispId(0x12)]
        public virtual extern double get_ColumnDelta(int Column);
        [DispId(0x12), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_ColumnDelta(int Column, double p1);
        [DispId(0x13), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double get_Value(int Row, int Column);
        [SpecialName, DispId(0x13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_Value(int Row, int Column, double p2);
        /// <summary>
        /// DispId 0 makes this pair the hidden default member, with the same Row and Column
        /// arguments as Value, so late-bound code that indexes the data object by row and column
        /// reaches it.
        /// </summary>
        [SpecialName, DispId(0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern double get__Value(int Row, int Column);
        [SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0)]
        public virtual extern void set__Value(int Row, int Column, double p2);
        /// <summary>
        /// Weight goes to the COM side unchecked.
        /// </summary>
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Smooth(double Weight);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Chart3DData Copy();
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Chart3DData CreateShaded(double Sweep, double Rise, double Scale, double Ambient, double Intensity);
        /// <summary>
        /// The four bounds mark the region, NumX and NumY set the output grid size, and Method
        /// picks an InterpolationConstants mode.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Chart3DData CreateSubset(double XStart, double YStart, double XEnd, double YEnd, int NumX, int NumY, InterpolationConstants Method);
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10)]
        public virtual extern bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// The array is marshalled as a VARIANT, so any array COM can wrap may be passed; the COM
        /// side decides whether its type and shape are accepted.
        /// </summary>
        [DispId(20), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool CopyZArrayIn([MarshalAs(UnmanagedType.Struct)] object vArray);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x15)]
        public virtual extern bool CopyZArrayOut([MarshalAs(UnmanagedType.Struct)] object vArray);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16)]
        public virtual extern int UpdateDataValue(double OldValue, double NewValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x17)]
        public virtual extern bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);
    }
}
