/*
 * Declares a managed class for a COM collection of axes. The runtime creates the COM object named
 * by the Guid and forwards each extern call to it.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace CalterixChart2D
{
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("FC2C9F2B-26A2-11CF-A641-E996DF2C9318")]
	[ComImport()]
	public class AxisCollectionClass : IAxisCollection,AxisCollection
	{
		/// <summary>
		/// Dispatch ID 0 makes this the hidden default member. Index is marshaled as a VARIANT, so
		/// an AxisIDConstants value can be passed boxed as an Object.
		/// </summary>
		[DispId(0)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Axis get__Item([MarshalAs(UnmanagedType.Struct)] Object /* VARIANT */ Index);
	}
}
