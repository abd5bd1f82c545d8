' Runs a subclass's analysis on a thread-pool thread while a modal progress window blocks the
' caller, handing that window to the worker as its progress callback. Subclasses report results
' through OnAnalyzeFinished, which raises AnalyzeFinished.
Imports System.Threading

Public MustInherit Class AnalyzeExecutor
  Public Event AnalyzeFinished(ByVal sender As Object, ByVal e As AnalyzeFinishedEventArgs)

  Private title As String

  Public Sub New(ByVal data As AnalyzedData, ByVal title As String)
    Me.title = title
    Me.AnalyzedData = data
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

  Public Sub Execute()
    Dim w As MWA.Progress.ProgressWindow = New MWA.Progress.ProgressWindow
    w.Text = title

    ' Queued before ShowDialog, which blocks until the window closes; the window itself is the
    ' work item's state.
    ThreadPool.QueueUserWorkItem(AddressOf ExecuteRelay, w)

    w.ShowDialog()
  End Sub

  Private Sub ExecuteRelay(ByVal status As Object)
    ' Casts the state, always the window queued by Execute, to the callback interface.
    Me.Execute(CType(status, MWA.Progress.IProgressCallback))
  End Sub

  Protected MustOverride Sub Execute(ByVal progress As MWA.Progress.IProgressCallback)

  Protected Overridable Sub OnAnalyzeFinished(ByVal e As AnalyzeFinishedEventArgs)
    RaiseEvent AnalyzeFinished(Me, e)
  End Sub
End Class

Public Class AnalyzeFinishedEventArgs
  Inherits System.EventArgs
  Public Sub New(ByVal data As AnalyzedData)
    _analyzedData = data
  End Sub

  Private _analyzedData As AnalyzedData
  Public ReadOnly Property AnalyzedData() As AnalyzedData
    Get
      Return _analyzedData
    End Get
  End Property
End Class
