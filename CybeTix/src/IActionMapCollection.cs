/*
 * Declares the dispatch interface for a collection of ActionMap entries, each added from a
 * message, modifier, key code and action. Calls match members by DispId, not by their order here.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Dispatch-only interface (InterfaceIsIDispatch), so every call goes through IDispatch by DispId.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("7DAA7405-93E3-11CF-B9E1-00A024169263")]
    public interface IActionMapCollection
    {
        /// <summary>
        /// All four arguments are 16-bit shorts. Remove and the default item getter take only
        /// Message, Modifier and KeyCode as their lookup arguments, while Action is passed only
        /// when adding.
        /// </summary>
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        ActionMap Add(short Message, short Modifier, short KeyCode, short Action);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        void Remove(short Message, short Modifier, short KeyCode);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [SpecialName]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        ActionMap get__Item(short Message, short Modifier, short KeyCode);
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveAll();
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Reset();
    }
}
