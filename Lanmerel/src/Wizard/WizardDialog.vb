' Hosts an IWizard's pages in a form and moves between them with Back and Next, then finishes or
' cancels the wizard. Each button carries a button type in its Tag; Button_Click passes that type
' to ButtonPressed, which calls the matching Pressed handler. Every page change goes through
' ShowPage, then updateForPage, then UpdateDialog, which refreshes the window title, the title
' bar, the message line and the buttons. While an error message is set it takes over the message
' line, and the normal message is kept so it can be restored later. A page can belong to another
' wizard, so the dialog tracks a chain of nested wizards and finishes them all together.
Option Strict On
Imports System.Reflection
Namespace Wizard
    Public Class WizardDialog
        Implements IWizardContainer

        Public Sub New()
            MyBase.New()

            'この呼び出しは、Windows フォーム デザイナで必要です。
            InitializeComponent()

            'InitializeComponent() 呼び出しの後で初期化ロジックを追加します。

        End Sub

        ''' <summary>
        ''' Sets the wizard before the form loads, which Load needs because it calls
        ''' wizard.AddPages.
        ''' </summary>
        Public Sub New(ByVal newWizard As IWizard)
            Me.New()
            Me.SetWizard(newWizard)
        End Sub

        Private Sub WizardDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' Button_Click converts these Tag values back to a button type, so each handled button
            ' needs one.
            Me.backButton.Tag = Lanmerel.Dialog.IDialogConstants.ButtonType.TYPE_BACK
            Me.nextButton.Tag = Lanmerel.Dialog.IDialogConstants.ButtonType.TYPE_NEXT
            Me.finishButton.Tag = Lanmerel.Dialog.IDialogConstants.ButtonType.TYPE_FINISH
            Me.cancelButton2.Tag = Lanmerel.Dialog.IDialogConstants.ButtonType.TYPE_CANCEL

            '　イメージリソースの読み込み
            ' Loaded before the starting page is shown, so that its message gets its icon too.
            Dim resource As IO.Stream
            Dim executingAssembly As Assembly
            executingAssembly = Assembly.GetExecutingAssembly()
            resource = executingAssembly.GetManifestResourceStream("message_error.gif")
            errorMessageImage = New Bitmap(resource)
            resource = executingAssembly.GetManifestResourceStream("message_info.gif")
            informationMessageImage = New Bitmap(resource)
            resource = executingAssembly.GetManifestResourceStream("message_warning.gif")
            warningMessageImage = New Bitmap(resource)

            '  Initialize the wizard after control creation.
            wizard.AddPages()

            ' Show the starting page.
            ShowStartingPage()
        End Sub

        ''' <summary>
        ''' Tracks the wizard chain. Example: A is set, so both lists are [A]. A page of B then sets
        ''' B, giving [A,B]. Going back to a page of A finds A second from last, so B is popped and
        ''' nested becomes [A]. Moving forward to B again appends it, giving [A,B]. After every call
        ''' the active wizard is the last entry of nestedWizards.
        ''' </summary>
        Public Overridable Sub SetWizard(ByVal newWizard As IWizard) Implements IWizardContainer.SetWizard
            wizard = newWizard
            ' Gives the wizard the area to place its pages in and a way to call back into this
            ' dialog.
            wizard.Control = titledDialogArea
            wizard.Container = Me
            If (Not createdWizards.Contains(wizard)) Then
                createdWizards.Add(wizard)
                nestedWizards.Add(wizard)
            Else
                Dim count As Integer = nestedWizards.Count
                If (count >= 2 AndAlso nestedWizards.Item(count - 2) Is wizard) Then
                    nestedWizards.RemoveAt(count - 1)
                Else
                    nestedWizards.Add(wizard)
                End If
            End If
        End Sub

        ''' <summary>
        ''' With no starting page the dialog is never updated. The starting page is flipped as if
        ''' reached by moving forward, but its PreviousPage is not set here.
        ''' </summary>
        Private Sub ShowStartingPage()
            currentPage = wizard.GetStartingPage
            If currentPage Is Nothing Then Return
            currentPage.FlipNext()
            currentPage.Visible = True
            UpdateDialog()
        End Sub

        Public Function GetCurrentPage() As Object Implements IWizardContainer.GetCurrentPage
            Return currentPage
        End Function

        ''' <summary>
        ''' The direction comes from isMovingToPreviousPage, which only BackPressed sets. Moving
        ''' forward records the current page as the new page's PreviousPage, which is what Back
        ''' follows later. Moving backward leaves that link as it was.
        ''' </summary>
        Public Sub ShowPage(ByVal page As IWizardPage) Implements IWizardContainer.ShowPage
            If page Is Nothing Or page Is currentPage Then Return
            If Not isMovingToPreviousPage Then
                page.PreviousPage = currentPage
                page.FlipNext()
            Else
                isMovingToPreviousPage = False
                page.FlipPrevious()
            End If
            updateForPage(page)
        End Sub

        ''' <summary>
        ''' Switches the active wizard when the page belongs to another one. The new page is shown
        ''' before the old one is hidden.
        ''' </summary>
        Private Sub updateForPage(ByVal page As IWizardPage)
            If Not (wizard Is page.Wizard) Then Me.SetWizard(page.Wizard)
            Dim oldPage As IWizardPage = currentPage

            currentPage = page
            currentPage.Visible = True

            If (Not IsNothing(oldPage)) Then
                oldPage.Visible = False
            End If

            UpdateDialog()
        End Sub

        ''' <summary>
        ''' The title bar reads the page's message and error; the buttons read the page's and
        ''' wizard's flip and finish state.
        ''' </summary>
        Protected Overridable Sub UpdateDialog()
            UpdateWindowTitle()
            UpdateTitleBar()
            UpdateButtons()
        End Sub

        Public Sub UpdateWindowTitle() Implements IWizardContainer.UpdateWindowTitle
            Dim newTitle As String = wizard.WindowTitle
            If newTitle Is Nothing Then newTitle = ""
            Me.Text = newTitle
        End Sub

        ''' <summary>
        ''' A page without its own image falls back to the wizard's default image. The description
        ''' is stored before UpdateMessage runs, because UpdateMessage shows that description when
        ''' the page has no message.
        ''' </summary>
        Public Sub UpdateTitleBar() Implements IWizardContainer.UpdateTitleBar
            Dim newTitle As String
            If Not currentPage Is Nothing Then
                newTitle = currentPage.Title
            End If
            If newTitle Is Nothing Then newTitle = ""
            Me.SetTitle(newTitle)

            If currentPage IsNot Nothing Then
                If Not (currentPage.Image Is Nothing) Then
                    Me.TitleImage = currentPage.Image
                Else
                    Me.TitleImage = wizard.DefaultPageImage
                End If
            End If
            UpdateDescriptionMessage()
            UpdateMessage()
        End Sub

        ''' <summary>
        ''' Back is enabled only when the page has a PreviousPage. Enter triggers Next only when the
        ''' page can flip and the wizard cannot finish. Example: when canFlip is true and canFinish
        ''' is true, Finish becomes the accept button.
        ''' </summary>
        Public Sub UpdateButtons() Implements IWizardContainer.UpdateButtons
            Dim canFlipToNextPage As Boolean = False
            Dim canFinish As Boolean

            canFinish = wizard.CanFinish

            If Not backButton Is Nothing Then backButton.Enabled = (currentPage.PreviousPage IsNot Nothing)
            If Not nextButton Is Nothing Then
                canFlipToNextPage = currentPage.CanFlipToNextPage
                nextButton.Enabled = canFlipToNextPage
            End If
            finishButton.Enabled = canFinish

            If canFlipToNextPage And Not canFinish Then
                Me.AcceptButton = nextButton
            Else
                Me.AcceptButton = finishButton
            End If
        End Sub

        ''' <summary>
        ''' Updates the description label for the given page.
        ''' </summary>
        Private Sub UpdateDescriptionMessage()
            ' pageMessage here still holds the value from the previous UpdateMessage call. When it
            ' is Nothing, the description is shown straight away.
            pageDescription = currentPage.Description
            If pageMessage Is Nothing Then
                SetMessage(currentPage.Description)
            End If
        End Sub

        ''' <summary>
        ''' Updates the message label for the given page, using the current message type.
        ''' </summary>
        Public Sub UpdateMessage() Implements IWizardContainer.UpdateMessage
            ' The message type is taken only from a page that has a message and implements
            ' IMessageProvider; otherwise it is TYPE_NONE. The error message is applied last, so
            ' it can replace what was just shown.
            If currentPage Is Nothing Then
                Return
            End If
            pageMessage = currentPage.Message

            If Not (pageMessage Is Nothing) And TypeOf currentPage Is IMessageProvider Then
                pageMessageType = CType(currentPage, IMessageProvider).MessageType
            Else
                pageMessageType = MessageType.TYPE_NONE
            End If
            If pageMessage Is Nothing Then
                SetMessage(pageDescription)
            Else
                SetMessage(pageMessage, pageMessageType)
            End If

            Me.SetErrorMessage(currentPage.ErrorMessage)
        End Sub

        ''' <summary>
        ''' Cached copies of the current page's message, message type and description.
        ''' </summary>
        Private pageMessage As String
        Private pageMessageType As MessageType
        Private pageDescription As String

        ''' <summary>
        ''' Sets the error message.
        ''' </summary>
        ''' <param name="newErrorMessage">新しいエラーメッセージ</param>
        Public Overridable Sub SetErrorMessage(ByVal newErrorMessage As String)
            ' Check to see if anything has changed.
            ' Do nothing if it hasn't, show the error if there is one
            ' and it isn't already showing, or show the normal message if
            ' the error message has been cleared.
            If errorMessage Is Nothing And newErrorMessage Is Nothing Or errorMessage IsNot Nothing And errorMessage = newErrorMessage Then
                Return
            End If
            ' Clearing the error restores the stored normal message and its icon. Setting an error
            ' shows its text, and the error icon is set only when no error was already showing.
            errorMessage = newErrorMessage
            If errorMessage Is Nothing Then
                If showingError Then
                    showingError = False
                End If
                If message Is Nothing Then
                    message = ""
                End If
                UpdateMessage(message)
                Me.messageImageLabel.Image = messageImage
                Me.messageImageLabel.Visible = (Not messageImage Is Nothing)
            Else
                UpdateMessage(errorMessage)
                If (Not showingError) Then
                    showingError = True
                    Me.messageImageLabel.Image = errorMessageImage
                    Me.messageImageLabel.Visible = True
                End If
            End If
        End Sub

        ''' <summary>
        ''' message 新設のメッセージを設定する。
        ''' </summary>
        Public Overridable Sub SetMessage(ByVal newMessage As String)
            ' A message shown this way never gets an icon.
            Me.SetMessage(newMessage, MessageType.TYPE_NONE)
        End Sub


        ''' <summary>
        '''  Set the message text.
        ''' </summary>
        Public Overridable Sub SetMessage(ByVal newMessage As String, ByVal newType As MessageType)
            ' A Nothing message gets no icon whatever its type, and TYPE_NONE also gets no icon.
            Dim newImage As Image
            If newMessage Is Nothing Then
                newImage = Nothing
            Else
                Select Case (newType)
                    Case MessageType.TYPE_ERROR
                        newImage = errorMessageImage
                    Case MessageType.TYPE_INFORMATION
                        newImage = informationMessageImage
                    Case MessageType.TYPE_WARNING
                        newImage = warningMessageImage
                    Case Else
                        newImage = Nothing
                End Select
            End If
            ShowMessage(newMessage, newImage)

        End Sub

        ''' <summary>
        '''  Show the message in the message line.
        ''' </summary>
        Private Sub ShowMessage(ByVal newMessage As String, ByVal newImage As Image)
            ' Returns early when both the text and the image instance are unchanged. The message
            ' is stored even while an error is shown, but the label is updated only when no error
            ' is showing. The stored text is what SetErrorMessage restores once the error is
            ' cleared.
            If message = newMessage And messageImage Is newImage Then Return
            message = newMessage
            If message Is Nothing Then
                message = ""
            End If
            messageImage = newImage
            If showingError = False Then
                UpdateMessage(message)
                Me.messageImageLabel.Image = messageImage
                Me.messageImageLabel.Visible = (Not messageImage Is Nothing)
            End If
        End Sub

        Private Sub UpdateMessage(ByVal newMessage As String)
            ' Adds a line break to a message that has none, so "Done" becomes "Done" followed by
            ' NewLine. A message that already contains one is left unchanged.
            If Not newMessage Is Nothing And newMessage.IndexOf(System.Environment.NewLine) = -1 Then
                newMessage = newMessage + System.Environment.NewLine
            End If
            Me.messageLabel.Text = newMessage
        End Sub

        ''' <summary>
        ''' errorMessage is non-Nothing only while an error is set. message is the normal text kept
        ''' for restoring, and it is "" rather than Nothing after being shown.
        ''' </summary>
        Private errorMessage As String
        Private message As String = ""
        Private messageImage As Image
        Private errorMessageImage As Image
        Private informationMessageImage As Bitmap
        Private warningMessageImage As Bitmap
        Private showingError As Boolean = False

        ''' <summary>
        ''' Sets the title of the titleLabel.
        ''' </summary>
        Public Overridable Property Title() As String Implements IWizardContainer.Title
            Get
                Return Me.titleLabel.Text
            End Get
            Set(ByVal newTitle As String)
                ' A Nothing title is shown as an empty label.
                If newTitle Is Nothing Then newTitle = ""
                Me.titleLabel.Text = newTitle
            End Set
        End Property

        ''' <summary>
        ''' 現在のタイトルイメージを設定する。
        ''' </summary>
        Public Overridable Property TitleImage() As Image Implements IWizardContainer.TitleImage
            Get
                Return Me.titleImageLabel.Image
            End Get
            Set(ByVal newTitleImage As Image)
                ' The image label is hidden when there is no image.
                Me.titleImageLabel.Image = newTitleImage
                Me.titleImageLabel.Visible = (Not newTitleImage Is Nothing)
            End Set
        End Property

        ''' <summary>
        ''' All four buttons share this handler and are told apart only by their Tag.
        ''' </summary>
        Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backButton.Click, nextButton.Click, finishButton.Click, cancelButton2.Click
            Me.ButtonPressed(CType(CType(sender, Button).Tag, Lanmerel.Dialog.IDialogConstants.ButtonType))
        End Sub

        ''' <summary>
        ''' Any other button type does nothing.
        ''' </summary>
        Protected Overrides Sub ButtonPressed(ByVal buttonType As Lanmerel.Dialog.IDialogConstants.ButtonType)
            Select Case (buttonType)
                Case Lanmerel.Dialog.IDialogConstants.ButtonType.TYPE_BACK
                    Me.BackPressed()
                Case Lanmerel.Dialog.IDialogConstants.ButtonType.TYPE_NEXT
                    Me.NextPressed()
                Case Lanmerel.Dialog.IDialogConstants.ButtonType.TYPE_FINISH
                    Me.FinishPressed()
                Case Lanmerel.Dialog.IDialogConstants.ButtonType.TYPE_CANCEL
                    Me.CancelPressed()
            End Select
        End Sub

        ''' <summary>
        ''' Sets the flag before ShowPage so the page is flipped backward and its PreviousPage link
        ''' is kept.
        ''' </summary>
        Protected Overridable Sub BackPressed()
            If currentPage Is Nothing Then Return
            Dim backPage As IWizardPage
            backPage = currentPage.PreviousPage
            If backPage Is Nothing Then Return
            isMovingToPreviousPage = True
            ShowPage(backPage)
        End Sub

        ''' <summary>
        ''' A page without a NextPage leaves the dialog where it is.
        ''' </summary>
        Protected Overridable Sub NextPressed()
            If currentPage Is Nothing Then Return
            Dim nextPage As IWizardPage
            nextPage = currentPage.NextPage
            If nextPage Is Nothing Then Return
            ShowPage(nextPage)
        End Sub

        Protected Overrides Sub CancelPressed()
            ' CloseWizard closes the form only when the wizard's PerformCancel agrees, and only then
            ' is the result set, because setting it closes a modal form. A refused cancel keeps the
            ' wizard open.
            If CloseWizard() Then Me.DialogResult = DialogResult.Cancel
        End Sub

        Protected Overridable Sub FinishPressed()
            ' The active wizard finishes first, and only if it agrees are the others finished. The
            ' loop skips the last entry, which is the active wizard, and ignores the others'
            ' results. Example: with nested [A,B] and B active, B.PerformFinish runs, then
            ' A.PerformFinish, then the form closes with OK.
            If Not (wizard Is Nothing) Then
                If wizard.PerformFinish Then
                    Dim wizardIndex As Integer
                    For wizardIndex = 0 To nestedWizards.Count - 1 - 1
                        CType(nestedWizards.Item(wizardIndex), IWizard).PerformFinish()
                    Next wizardIndex
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Returns whether the form was closed, so CancelPressed sets the result only after a real
        ''' close.
        ''' </summary>
        Public Overridable Function CloseWizard() As Boolean Implements IWizardContainer.CloseWizard
            If OkToClose() Then
                Me.Close()
                Return True
            End If
            Return False
        End Function

        Private Function OkToClose() As Boolean
            ' With no wizard set, closing is always allowed.
            Return (wizard Is Nothing OrElse wizard.PerformCancel)
        End Function

        Public Sub SetTitle(ByVal newTitle As String)
            ' Does nothing until the title label exists.
            If Not titleLabel Is Nothing Then
                If newTitle Is Nothing Then newTitle = ""
                titleLabel.Text = newTitle
            End If
        End Sub

        ''' <summary>
        ''' The active wizard, which SetWizard replaces whenever a page of another wizard is shown.
        ''' </summary>
        Private wizard As IWizard
        ''' <summary>
        ''' createdWizards holds every wizard ever set. nestedWizards is the chain from the first
        ''' wizard to the active one, and FinishPressed finishes it.
        ''' </summary>
        Private createdWizards As ArrayList = New ArrayList
        Private nestedWizards As ArrayList = New ArrayList
        Private currentPage As IWizardPage = Nothing
        Private activeRunningOperations As Long = 0
        ''' <summary>
        ''' Set only by BackPressed and cleared by ShowPage when it flips a page backward.
        ''' </summary>
        Private isMovingToPreviousPage As Boolean = False
    End Class
End Namespace
