Imports Lanmerel.BixAnalyzer.TCBM
Imports Lanmerel.Wizard

Namespace TCBM

Public Class TCBMWizard
    Inherits AnalyzeWizardForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

    Private Sub TCBMWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub outputErrorPage_CloseFromNext(ByVal sender As Object, ByVal e As Gui.Wizard.PageEventArgs) Handles outputErrorPage.CloseFromNext
        ' Reads SelectedFactor and MaxDays, so AllFactor and a selection must already be set.
        Dim ndat As Integer = AnalyzedData.SelectedFactor.Count
        Dim nti As Integer = AnalyzedData.MaxDays
        Dim maxDataIndex As Integer = ndat - 1
        Dim maxtiIndex As Integer = nti - 1
        ' Row width is maxDataIndex + 2, which is ndat + 1: one day column plus the factor
        ' columns.
        Dim pData((maxtiIndex * (maxDataIndex + 2)) + 0) As Single
        Dim maxVal((maxDataIndex)) As Single
        Dim minVal((maxDataIndex)) As Single
        Dim fixmesh((maxDataIndex)) As Integer
        Dim chkrst((maxDataIndex)) As Single
        Dim opmesh((maxDataIndex)) As Single
        Dim cnt As Short = 0
        Dim cnt_f As Short = 0
        Dim cnt_t As Short = 1
        Dim cnt_d As Integer
        For cnt_d = 0 To maxDataIndex
            ' Starting at the infinities lets the first real value replace both bounds.
            maxVal(cnt_d) = Single.NegativeInfinity
            minVal(cnt_d) = Single.PositiveInfinity
            fixmesh(cnt_d) = 0
        Next
        ' With ndat 2 the rows are 3 wide. The loop writes 1, then factor 0 and factor 1 of record
        ' 1, then 2 and record 2's values, and so on.
        For cnt = 0 To (maxtiIndex * (maxDataIndex + 2)) - 1
            If ((cnt Mod (maxDataIndex + 2))) = 0 Then
                pData(cnt) = cnt_t
            Else
                pData(cnt) = AnalyzedData.SelectedFactor(cnt_f).Record.Item(cnt_t)
                cnt_f = cnt_f + 1
            End If
            ' After ndat factor values cnt_f wraps to 0 and the day advances. Records are read
            ' from index 1, so record 0 is never packed.
            If cnt_f <> 0 AndAlso cnt_f Mod ndat = 0 Then
                cnt_t = cnt_t + 1
                cnt_f = 0
            End If
        Next
        For cnt = 0 To maxDataIndex

            ' The added maxDataIndex + 1 plus the Next step of 1 moves one whole row each pass, so
            ' the scan visits only column cnt + 1, the values of factor cnt.
            For cnt_f = cnt + 1 To (maxtiIndex * (maxDataIndex + 2)) - 1
                If (maxVal(cnt) < pData(cnt_f)) Then
                    maxVal(cnt) = pData(cnt_f)
                End If
                If (minVal(cnt) > pData(cnt_f)) Then
                    minVal(cnt) = pData(cnt_f)
                End If
                cnt_f = cnt_f + maxDataIndex + 1
            Next
        Next
    End Sub

End Class

End Namespace
