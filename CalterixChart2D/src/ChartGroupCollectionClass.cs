/*
 * Declares the COM-imported collection of chart groups. A group can be reached either through the
 * hidden get__Item method or through the indexer, and both carry dispatch ID 0, the default
 * member.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace CalterixChart2D
{
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("D86FB465-2743-11CF-A641-E996DF2C9318")]
	[ComImport()]
	public class ChartGroupCollectionClass : IChartGroupCollection,ChartGroupCollection
	{
		/// <summary>
		/// Index is marshaled as a VARIANT, and the returned interface is the ChartGroup from the
		/// COM object.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[SpecialName]
		[DispId(0)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern ChartGroup get__Item([MarshalAs(UnmanagedType.Struct)] Object /* VARIANT */ Index);

		/// <summary>
		/// The indexer lets C# code write groups[index]. Its getter is runtime-implemented in the
		/// same way as get__Item.
		/// </summary>
		[DispId(0)]
		public virtual extern ChartGroup this[[MarshalAs(UnmanagedType.Struct)] Object /* VARIANT */ Index] { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }
	}
}
