/*
 * Wraps the COM action-map collection, and the runtime forwards each extern member to the COM
 * object. Entries are keyed by a Message, Modifier and KeyCode triple: Add binds a triple to an
 * Action, and Remove and the item getter take the same triple.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("7DAA7406-93E3-11CF-B9E1-00A024169263"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ActionMapCollectionClass : IActionMapCollection, ActionMapCollection
    {
        /// <summary>
        /// Action is a short, so an ActionConstants value must be cast before it is passed.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ActionMap Add(short Message, short Modifier, short KeyCode, short Action);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        public virtual extern void Remove(short Message, short Modifier, short KeyCode);
        /// <summary>
        /// Hidden default member at DispId 0, so late-bound callers reach it by indexing the
        /// collection with the triple.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0), SpecialName][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ActionMap get__Item(short Message, short Modifier, short KeyCode);
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        public virtual extern void Reset();
    }
}
