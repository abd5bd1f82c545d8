Namespace Wizard
''' <summary>
''' A sequence of pages shown by an IWizardContainer, which asks it for the pages, for whether it
''' can finish, and calls PerformFinish or PerformCancel.
''' </summary>
Public Interface IWizard
    Sub AddPage(ByVal page As IWizardPage)
    Sub AddPages()
    ReadOnly Property CanFinish() As Boolean
    Sub CreatePageControls()
    Function GetNextPage(ByVal page As IWizardPage) As IWizardPage
    Function GetPage(ByVal pageName As String) As IWizardPage
    Function GetPages() As IWizardPage()
    Function GetPreviousPage(ByVal page As IWizardPage) As IWizardPage
    Function GetStartingPage() As IWizardPage
    ReadOnly Property NeedsPreviousAndNextButtons() As Object
    ReadOnly Property NeedsProgressMonitor() As Boolean
    ReadOnly Property PageCount() As Integer
    Function PerformCancel() As Boolean
    Function PerformFinish() As Boolean
    Property WindowTitle() As String
    Property DefaultPageImage() As System.Drawing.Image
    ''' <summary>The control the pages are placed in.</summary>
    Property Control() As System.Windows.Forms.Control
    Property Container() As IWizardContainer
    ''' <summary>The object handed to the pages in FlipEventArgs when they are flipped to.</summary>
    Property WizardVisitor() As WizardVisitor
End Interface
End Namespace
