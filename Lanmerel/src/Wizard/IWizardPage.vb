Namespace Wizard
''' <summary>
''' One page of an IWizard.
''' </summary>
Public Interface IWizardPage
    ReadOnly Property CanFlipToNextPage() As Boolean
    Property Description() As String
    ''' <summary>Shown in place of the message while it is not Nothing.</summary>
    Property ErrorMessage() As String
    Property Image() As System.Drawing.Image
    ReadOnly Property IsPageComplete() As Boolean
    ReadOnly Property Message() As String
    ''' <summary>The name IWizard.GetPage looks the page up by.</summary>
    Property Name() As String
    ReadOnly Property NextPage() As IWizardPage
    Property PreviousPage() As IWizardPage
    Property Title() As String
    Property Visible() As Boolean
    Property Wizard() As IWizard
    ''' <summary>Called when the page is reached by a forward move (or first shown).</summary>
    Sub FlipNext()
    ''' <summary>Called when the page is reached by Back.</summary>
    Sub FlipPrevious()
End Interface
End Namespace
