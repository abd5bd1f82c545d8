namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Header and footer title; nothing calls its members through this type, so none are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("7A66D611-D722-4EA2-BEDF-1994F3FB433B")]
    [ComImport()]
    public interface Title
    {
    }
}
