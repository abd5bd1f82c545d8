Namespace Wizard
''' <summary>
''' What hosts an IWizard (WizardDialog): it shows one page at a time and refreshes its title,
''' message and buttons when the pages ask it to.
''' </summary>
Public Interface IWizardContainer
    Function GetCurrentPage() As Object
    Sub ShowPage(ByVal page As IWizardPage)
    Sub SetWizard(ByVal newWizard As IWizard)
    Function CloseWizard() As Boolean
    Sub UpdateButtons()
    Sub UpdateMessage()
    Sub UpdateTitleBar()
    Sub UpdateWindowTitle()
    Property Title() As String
    Property TitleImage() As System.Drawing.Image
End Interface
End Namespace
