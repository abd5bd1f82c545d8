/*
 * Names error codes as explicit int values, contiguous from 0 through 15.
 */
namespace CalterixChart2D
{
    /// <summary>
    /// Error codes
    /// </summary>
    public enum ErrorConstants : int
    {
        /// <summary>
        /// Unlike the chart, fill and format enums, numbering starts at 0, so a default value of 0
        /// equals this member.
        /// </summary>
        ocErrorInvalidIndex = 0,
        ocErrorReadOnly = 1,
        ocErrorOutOfRange = 2,
        ocErrorInvalidEnum = 3,
        ocErrorInvalidValue = 4,
        ocErrorNoSuchProperty = 5,
        ocErrorDuplicateValue = 6,
        ocErrorNoSuchItem = 7,
        ocErrorCannotCreateObject = 8,
        ocErrorTypeMismatch = 9,
        ocErrorReadOnlyWhenBound = 10,
        ocErrorBadArrayDimensions = 11,
        ocErrorNotConnected = 12,
        ocErrorInvalidFormat = 13,
        ocErrorDllNotCompatible = 14,
        ocErrorSeriesArrayNotOne = 15,
    }
}
