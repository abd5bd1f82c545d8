Namespace Wizard
''' <summary>
''' A page whose message comes with a type, which chooses the icon shown beside it.
''' </summary>
Public Interface IMessageProvider
    ReadOnly Property Message() As String
    ReadOnly Property MessageType() As MessageType
End Interface
End Namespace
