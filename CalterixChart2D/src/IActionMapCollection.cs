namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// IActionMapCollection Interface
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("F4CC7DE2-9AE0-11CF-B9E2-00A024169263")]
    [ComImport()]
    public interface IActionMapCollection
    {
        /// <summary>
        /// Add
        ///
        /// Return Type: ActionMap*
        /// Message: short
        /// Modifier: short
        /// KeyCode: short
        /// Action: ActionConstants
        ///
        /// GUID: {F4CC7DE2-9AE0-11CF-B9E2-00A024169263}
        /// </summary>
        [DispId(3)]
        ActionMap Add
        (
            short Message,
            short Modifier,
            short KeyCode,
            CalterixChart2D.ActionConstants Action
        );
        /// <summary>
        /// Remove
        ///
        /// Return Type: Void
        /// Message: short
        /// Modifier: short
        /// KeyCode: short
        ///
        /// GUID: {F4CC7DE2-9AE0-11CF-B9E2-00A024169263}
        /// </summary>
        [DispId(4)]
        void Remove
        (
            short Message,
            short Modifier,
            short KeyCode
        );
        /// <summary>
        /// Item
        ///
        /// Return Type: ActionMap*
        /// Message: short
        /// Modifier: short
        /// KeyCode: short
        ///
        /// GUID: {F4CC7DE2-9AE0-11CF-B9E2-00A024169263}
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        ActionMap get__Item
        (
            short Message,
            short Modifier,
            short KeyCode
        );
        /// <summary>
        /// RemoveAll
        ///
        /// Return Type: Void
        ///
        /// GUID: {F4CC7DE2-9AE0-11CF-B9E2-00A024169263}
        /// </summary>
        [DispId(6)]
        void RemoveAll();
        /// <summary>
        /// Reset
        ///
        /// Return Type: Void
        ///
        /// GUID: {F4CC7DE2-9AE0-11CF-B9E2-00A024169263}
        /// </summary>
        [DispId(7)]
        void Reset();
    }
}
