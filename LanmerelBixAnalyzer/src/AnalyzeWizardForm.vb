Imports System.ComponentModel
Public Class AnalyzeWizardForm
  Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

  ''' <summary>
  ''' Chains to the parameterless constructor so that InitializeComponent runs before the data is
  ''' stored.
  ''' </summary>
  Public Sub New(ByVal data As AnalyzedData)
    Me.New()
    Me._analyzedData = data
  End Sub

  Private _analyzedData As AnalyzedData
  Public Property AnalyzedData() As AnalyzedData
    Get
      Return _analyzedData
    End Get
    Set(ByVal Value As AnalyzedData)
      _analyzedData = Value
    End Set
  End Property
End Class
