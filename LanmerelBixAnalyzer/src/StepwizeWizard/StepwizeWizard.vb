' Wizard form that moves Fin and Fout between AnalyzedData and two up-down controls: into the
' controls when the form loads, and back when the user leaves FinOutPage with Next.
Imports Lanmerel.Wizard

Namespace StepwizeWizard

Partial Public Class StepwizeWizard
    Inherits AnalyzeWizardForm

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub


    Public Sub New(ByVal data As AnalyzedData)
        Me.New()
        ' The load handler reads Fin and Fout from the data assigned here.
        Me.AnalyzedData = data
    End Sub


    Private Sub FinOutPage_CloseFromNext(ByVal sender As Object, ByVal e As Gui.Wizard.PageEventArgs) Handles FinOutPage.CloseFromNext
        AnalyzedData.Fin = fInUpDown.Value
        AnalyzedData.Fout = fOutUpDown.Value
    End Sub

    Private Sub StepwizeWizard_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        fInUpDown.Value = AnalyzedData.Fin
        fOutUpDown.Value = AnalyzedData.Fout
    End Sub

End Class

End Namespace
