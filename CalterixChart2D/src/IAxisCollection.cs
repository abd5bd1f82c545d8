namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// IAxisCollection Interface
    /// GUID: {FC2C9F2A-26A2-11CF-A641-E996DF2C9318}
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("FC2C9F2A-26A2-11CF-A641-E996DF2C9318")]
    [ComImport()]
    public interface IAxisCollection
    {
        /// <summary>
        /// Item
        ///
        /// Return Type: Axis*
        /// Index: VARIANT
        ///
        /// GUID: {FC2C9F2A-26A2-11CF-A641-E996DF2C9318}
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        Axis get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
