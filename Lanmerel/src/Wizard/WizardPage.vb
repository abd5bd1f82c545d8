Namespace Wizard
	''' <summary>
	''' A wizard page whose setters refresh the host only while this page is the current one, so
	''' pages can be filled in before being attached.
	''' </summary>
	Public Class WizardPage
		Implements IWizardPage
		Implements IMessageProvider

		'UserControl はコンポーネント クラスのコンストラクタをオーバーライドして、コンポーネントの一覧をクリーンアップするのに、
		'Dispose を使用します。

		Public Sub New()
			MyBase.New()

			'この呼び出しは Windows フォーム デザイナで必要です。
			InitializeComponent()

			'InitializeComponent() 呼び出しの後で初期化を追加します。

		End Sub

		Public Event PreviousFlipped As PreviousFlippedEventHandler
		Public Event NextFlipped As NextFlippedEventHandler

		'' the wizard that we "belong to"
		Private _wizard As IWizard

		''-------------
		''Implements IWizardPage
		''-------------
		Public ReadOnly Property CanFlipToNextPage() As Boolean Implements Lanmerel.Wizard.IWizardPage.CanFlipToNextPage
			Get
				' And does not short-circuit, so NextPage, and through it the wizard's
				' GetNextPage, is evaluated even when the page is incomplete.
				Return (Me.IsPageComplete And Not Me.NextPage Is Nothing)
			End Get
		End Property

		Private _description As String
		' the description of this page
		Public Property Description() As String Implements Lanmerel.Wizard.IWizardPage.Description
			Get
				Return _description
			End Get
			Set(ByVal Value As String)
				_description = Value
				' IsCurrentPage is False when there is no wizard or container, so setting this
				' before attaching only stores the value.
				If Me.IsCurrentPage Then
					Me.WizardContainer.UpdateTitleBar()
				End If
			End Set
		End Property

		Private _errorMessage As String
		' the current error message
		Public Property ErrorMessage() As String Implements Lanmerel.Wizard.IWizardPage.ErrorMessage
			Get
				Return _errorMessage
			End Get
			Set(ByVal Value As String)
				_errorMessage = Value
				If Me.IsCurrentPage Then
					Me.WizardContainer.UpdateTitleBar()
				End If
			End Set
		End Property

		Private _image As Image
		' the icon that <b>this</b> page displays in the wizard container.
		' if image is null, nothing will be displayed.
		Public Property Image() As System.Drawing.Image Implements Lanmerel.Wizard.IWizardPage.Image
			Get
				Return _image
			End Get
			Set(ByVal Value As System.Drawing.Image)
				_image = Value
				If Me.IsCurrentPage Then
					Me.WizardContainer.UpdateTitleBar()
				End If
			End Set
		End Property

		' current completion status of this page.
		' pages should call SetPageComplete() when they want to report a status change.
		Private _isPageComplete As Boolean
		''' <summary>
		''' Changes only through SetPageComplete, which also refreshes the buttons.
		''' </summary>
		Public ReadOnly Property IsPageComplete() As Boolean Implements Lanmerel.Wizard.IWizardPage.IsPageComplete
			Get
				Return _isPageComplete
			End Get
		End Property

		Private _message As String
		'Main message for the page.
		Public ReadOnly Property Message() As String Implements Lanmerel.Wizard.IWizardPage.Message, Lanmerel.Wizard.IMessageProvider.Message
			Get
				Return _message
			End Get
		End Property

		'' the type of message currently displayed
		Private _messageType As MessageType
		Public Overridable Sub SetMessage(ByVal newMessage As String, ByVal newMessageType As MessageType)
			_message = newMessage
			_messageType = newMessageType
			' Message and type are stored together before one title bar refresh.
			If Me.IsCurrentPage Then
				Me.WizardContainer.UpdateTitleBar()
			End If
		End Sub
		Public Overridable Sub SetMessage(ByVal newMessage As String)
			' A message set without a type is shown as TYPE_NONE.
			Me.SetMessage(newMessage, Lanmerel.Wizard.MessageType.TYPE_NONE)
		End Sub

		' the unique name for this page; it is the control's Name, which the designer sets.
		Public Shadows Property Name() As String Implements Lanmerel.Wizard.IWizardPage.Name
			Get
				Return MyBase.Name
			End Get
			Set(ByVal Value As String)
				MyBase.Name = Value
			End Set
		End Property

		' the next page to display. will definitely be called after
		' recording the results of this current page, and may be called
		' at other times
		Public ReadOnly Property NextPage() As Lanmerel.Wizard.IWizardPage Implements Lanmerel.Wizard.IWizardPage.NextPage
			Get
				If Me.Wizard Is Nothing Then
					Return Nothing
				End If
				' Computed on every read, so the result follows the wizard's current state.
				Return Me.Wizard.GetNextPage(Me)
			End Get
		End Property

		Private _previousPage As IWizardPage
		' the previous page to display. won't be called unless the user asks for it.
		Public Property PreviousPage() As Lanmerel.Wizard.IWizardPage Implements Lanmerel.Wizard.IWizardPage.PreviousPage
			Get
				' An explicitly set page wins over the wizard's lookup; setting Nothing restores
				' the lookup.
				If Not _previousPage Is Nothing Then
					Return _previousPage
				End If
				If Me.Wizard Is Nothing Then
					Return Nothing
				End If
				Return Me.Wizard.GetPreviousPage(Me)
			End Get
			Set(Value As IWizardPage)
				_previousPage = Value
			End Set
		End Property

		Private _title As String
		' the main title for the page.
		Public Property Title() As String Implements Lanmerel.Wizard.IWizardPage.Title
			Get
				Return _title
			End Get
			Set(ByVal Value As String)
				_title = Value
				If Me.IsCurrentPage Then
					Me.WizardContainer.UpdateTitleBar()
				End If
			End Set
		End Property

		' The visibility of this page.
		Public Property Visible() As Boolean Implements Lanmerel.Wizard.IWizardPage.Visible
			Get
				Return MyBase.Visible
			End Get
			Set(ByVal Value As Boolean)
				If IsNothing(Value) Then
					Return
				End If
				MyBase.Visible = Value
			End Set
		End Property

		' the wizard that we "belong to"
		Public Property Wizard() As Lanmerel.Wizard.IWizard Implements Lanmerel.Wizard.IWizardPage.Wizard
			Get
				Return _wizard
			End Get
			Set(ByVal Value As Lanmerel.Wizard.IWizard)
				_wizard = Value
			End Set
		End Property

		' useful convience method
		Protected Overridable ReadOnly Property WizardContainer() As IWizardContainer
			Get
				If Me.Wizard Is Nothing Then
					Return Nothing
				End If
				Return Me.Wizard.Container
			End Get
		End Property

		' true if we are the currently active page in the wizard
		Protected Overridable ReadOnly Property [IsCurrentPage]() As Boolean
			Get
				If (Me.WizardContainer Is Nothing) Then
					Return False
				End If
				' Reference identity, not equality: only this exact instance counts as current.
				Return Me Is Me.WizardContainer.GetCurrentPage()
			End Get
		End Property

		' Sets whether this page is ok to flip. Useful to notify subclasses
		Public Overridable Sub SetPageComplete(ByVal [complete] As Boolean)
			_isPageComplete = [complete]
			' Completion affects the buttons, not the title bar, so only UpdateButtons is called.
			If Me.IsCurrentPage Then
				Me.WizardContainer.UpdateButtons()
			End If
		End Sub

		Public ReadOnly Property MessageType() As MessageType Implements Lanmerel.Wizard.IMessageProvider.MessageType
			Get
				Return _messageType
			End Get
		End Property

		Protected Overridable Sub OnNextFlipped(e As FlipEventArgs)
			RaiseEvent NextFlipped(Me, e)
		End Sub

		Protected Overridable Sub OnPreviousFlipped(e As FlipEventArgs)
			RaiseEvent PreviousFlipped(Me, e)
		End Sub

		Public Sub FlipNext() Implements Lanmerel.Wizard.IWizardPage.FlipNext
			' Wizard must be set first, or this throws a NullReferenceException.
			Me.OnNextFlipped(New FlipEventArgs(Me.Wizard.WizardVisitor))
		End Sub

		Public Sub FlipPrevious() Implements Lanmerel.Wizard.IWizardPage.FlipPrevious
			Me.OnPreviousFlipped(New FlipEventArgs(Me.Wizard.WizardVisitor))
		End Sub
	End Class
End Namespace
