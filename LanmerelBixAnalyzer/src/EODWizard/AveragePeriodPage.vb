' Wizard page for three day counts kept on the shared AnalyzedData: the longest look-back, the
' longest averaging term and the shortest look-back. On each flip to the page it takes the
' AnalyzedData from the flip event, loads the stored values into the three up-down controls and
' caps each at one less than the first factor's record count. From then on, each control's
' ValueChanged handler writes its truncated value back.
Imports Lanmerel.Wizard

Namespace EODWizard
Public Class AveragePeriodPage
    Inherits WizardPage

    Dim parameter As AnalyzedData

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub AveragePeriodPage_NextFlipped(ByVal sender As Object, ByVal e As Lanmerel.Wizard.FlipEventArgs) Handles Me.NextFlipped
        Me.parameter = e.WizardVisitor
        ' The first factor's record count bounds all three controls; for example, 250 records give
        ' a maximum of 249.
        Dim count As Integer = parameter.AllFactor(0).Record.Count
        ' The stored values go in first. Lowering Maximum then clamps only a value above the
        ' limit, and ValueChanged writes the clamped value into parameter.
        Me.maxReturnUpDown.Value = parameter.MaxReturnDays
        Me.maxTermUpDown.Value = parameter.MaxAverageTerm
        Me.minReturnUpDown.Value = parameter.MinReturnDays

        Me.maxReturnUpDown.Maximum = count - 1
        Me.maxTermUpDown.Maximum = count - 1
        Me.minReturnUpDown.Maximum = count - 1

        Me.UpdateStatus(Nothing)
    End Sub

    Private Sub maxReturnUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles maxReturnUpDown.ValueChanged
        ' Until NextFlipped has stored parameter, value changes are not written anywhere.
        If IsNothing(Me.parameter) Then Exit Sub
        Me.parameter.MaxReturnDays = Int(Me.maxReturnUpDown.Value)
    End Sub

    Private Sub maxTermUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles maxTermUpDown.ValueChanged
        If IsNothing(Me.parameter) Then Exit Sub
        Me.parameter.MaxAverageTerm = Int(Me.maxTermUpDown.Value)
    End Sub

    Private Sub minReturnUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles minReturnUpDown.ValueChanged
        If IsNothing(Me.parameter) Then Exit Sub
        Me.parameter.MinReturnDays = Int(Me.minReturnUpDown.Value)
    End Sub

    Private Sub UpdateStatus(ByVal message As String)
        Me.ErrorMessage = message
        Me.SetPageComplete(message Is Nothing)
    End Sub
End Class
End Namespace
