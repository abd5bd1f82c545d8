' Provides an abstract wizard that keeps its pages in an ordered list, places each page in a host
' control and navigates by position in that list. AddPage docks a page, adds it to Control,
' records it, links it back to this wizard and hides it, so Control must be assigned before any
' page is added. The next, previous and starting pages come from list order, CanFinish asks every
' page whether it is complete, and subclasses supply PerformFinish.
Option Explicit On
Option Strict On

Imports System.Windows.Forms

Namespace Wizard
Public MustInherit Class Wizard
    Implements IWizard
    ''' <summary>
    ''' Insertion order defines navigation, and index 0 is the starting page.
    ''' </summary>
    Private pages As IList = New ArrayList

    Public Sub AddPage(ByVal page As IWizardPage) Implements IWizard.AddPage
        ' A Nothing page is ignored without error.
        If IsNothing(page) Then Return
        If TypeOf page Is Control Then
            CType(page, Control).Dock = DockStyle.Fill
        End If

        ' Pages must be Controls: a page that is not fails this cast with InvalidCastException,
        ' and an unassigned Control property makes this line throw.
        _control.Controls.Add(CType(page, Control))

        pages.Add(page)
        page.Wizard = Me
        ' Every added page starts hidden, which leaves the choice of visible page to the caller.
        page.Visible = False
    End Sub
    Public Overridable Sub AddPages() Implements IWizard.AddPages
    End Sub
    Public ReadOnly Property CanFinish() As Boolean Implements IWizard.CanFinish
        Get
            Dim i As Integer
            ' Stops at the first incomplete page; with no pages the result is True.
            For i = 0 To pages.Count - 1
                If Not (CType(pages(i), IWizardPage)).IsPageComplete Then
                    Return False
                End If
            Next i
            Return True
        End Get
    End Property

    Public Sub CreatePageControls() Implements IWizard.CreatePageControls
        Dim i As Integer
        For i = 0 To pages.Count - 1
        Next i
    End Sub
    Public Function GetNextPage(ByVal page As IWizardPage) As IWizardPage Implements IWizard.GetNextPage
        Dim index As Integer

        ' IndexOf compares with Equals; with pages A, B and C, GetNextPage(B) is C, while C or an
        ' unknown page gives Nothing.
        index = pages.IndexOf(page)

        If index = pages.Count - 1 Or index = -1 Then
            Return Nothing 'last page or page not found
        Else
            Return CType(pages(index + 1), IWizardPage)
        End If
    End Function
    Public Function GetPage(ByVal pageName As String) As IWizardPage Implements IWizard.GetPage
        Dim i As Integer
        Dim page As IWizardPage
        For i = 0 To pages.Count - 1
            page = CType(pages(i), IWizardPage)
            ' Requires an exact, case-sensitive name match; when names repeat, the earliest added
            ' page wins.
            If page.Name.Equals(pageName) Then
                Return page
            End If
        Next i
        Return Nothing
    End Function
    Public Function GetPages() As IWizardPage() Implements IWizard.GetPages
        ' Returns a new array, so changing it does not alter the wizard's page list.
        Return CType(CType(pages, ArrayList).ToArray(GetType(IWizardPage)), IWizardPage())
    End Function
    Public Function GetPreviousPage(ByVal page As IWizardPage) As IWizardPage Implements IWizard.GetPreviousPage
        Dim index As Integer

        index = pages.IndexOf(page)

        ' With pages A, B and C, GetPreviousPage(B) is A, and A or an unknown page gives Nothing.
        If index = 0 Or index = -1 Then
            Return Nothing 'fisrt page or page not found
        Else
            Return CType(pages(index - 1), IWizardPage)
        End If
    End Function
    Public Function GetStartingPage() As IWizardPage Implements IWizard.GetStartingPage
        If pages.Count = 0 Then
            Return Nothing
        Else
            Return CType(pages(0), IWizardPage)
        End If
    End Function
    Public ReadOnly Property NeedsPreviousAndNextButtons() As Object Implements IWizard.NeedsPreviousAndNextButtons
        Get
            ' Returns a boxed Boolean that is True when the buttons are forced or there are at
            ' least two pages, so a single-page wizard gets False.
            Return forcePreviousAndNextButtons Or pages.Count > 1
        End Get
    End Property
    Public ReadOnly Property NeedsProgressMonitor() As Boolean Implements IWizard.NeedsProgressMonitor
        Get
            Return _needsProgressMonitor
        End Get
    End Property
    Public ReadOnly Property PageCount() As Integer Implements IWizard.PageCount
        Get
            Return pages.Count
        End Get
    End Property
    Public Function PerformCancel() As Boolean Implements IWizard.PerformCancel
        ' Lets cancellation proceed without any check.
        Return True
    End Function
    Public MustOverride Function PerformFinish() As Boolean Implements IWizard.PerformFinish

    Private forcePreviousAndNextButtons As Boolean = False
    Private _needsProgressMonitor As Boolean = False
    Private _windowTitle As String = Nothing

    Public Property WindowTitle() As String Implements IWizard.WindowTitle
        Get
            Return _windowTitle
        End Get
        Set(ByVal Value As String)
            _windowTitle = Value
        End Set
    End Property
#Region " IWizard member variables "
    Public Property DefaultPageImage() As System.Drawing.Image Implements IWizard.DefaultPageImage
        Get
            Return _defaultPageImage
        End Get
        Set(ByVal Value As System.Drawing.Image)
            Me._defaultPageImage = Value
        End Set
    End Property
    Public Property Control() As System.Windows.Forms.Control Implements IWizard.Control
        Get
            Return _control
        End Get
        Set(ByVal Value As System.Windows.Forms.Control)
            ' Replacing the host later does not move pages already added to the old one.
            Me._control = Value
        End Set
    End Property
    Public Property Container() As IWizardContainer Implements IWizard.Container
        Get
            Return _container
        End Get
        Set(ByVal Value As IWizardContainer)
            Me._container = Value
        End Set
    End Property
    Public Property WizardVisitor() As WizardVisitor Implements IWizard.WizardVisitor
        Get
            Return _wizardVisitor
        End Get
        Set(ByVal Value As WizardVisitor)
            Me._wizardVisitor = Value
        End Set
    End Property

    Private _control As Control
    Private _container As IWizardContainer
    Private _defaultPageImage As System.Drawing.Image
    Private _wizardVisitor As WizardVisitor

#End Region

End Class
End Namespace
