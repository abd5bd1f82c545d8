Namespace Dialog
''' <summary>
''' Constants shared by dialogs.
''' </summary>
Public Interface IDialogConstants
    ''' <summary>The buttons a dialog reports to ButtonPressed.</summary>
    Enum ButtonType
        TYPE_BACK
        TYPE_NEXT
        TYPE_FINISH
        TYPE_CANCEL
    End Enum
End Interface
End Namespace
