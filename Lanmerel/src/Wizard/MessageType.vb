Namespace Wizard
''' <summary>
''' Kind of a page message: none shows no icon, the others their own icon.
''' </summary>
Public Enum MessageType
    TYPE_NONE = 0
    TYPE_INFORMATION = 1
    TYPE_WARNING = 2
    TYPE_ERROR = 3
    ''' <summary>Same as TYPE_INFORMATION.</summary>
    Info = TYPE_INFORMATION
End Enum
End Namespace
