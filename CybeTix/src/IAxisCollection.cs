/*
 * Declares the dispatch interface for a set of Axis objects. Its sole member is the hidden default
 * item getter at DispId 0, which takes its Index as a VARIANT.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden), Guid("10E35F21-4F81-11CF-80BC-0020AF19EE14")]
    public interface IAxisCollection
    {
        [SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Axis get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
