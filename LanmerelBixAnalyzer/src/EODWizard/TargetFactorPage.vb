' Lets the user pick the target variable for the search. NextFlipped runs when the page is
' entered: it builds one Factor for each data item of the stored document, binds them to the combo
' box and reselects the earlier target. Binding fires the selection handler, which stores the
' chosen factor as TargetFactor, charts its record with its unit as the axis title and completes
' the page. The focus handlers show a hint and then replace it.
Option Strict On
Imports Lanmerel.Bixpp.Schema20
Imports Lanmerel.Wizard
Namespace EODWizard
Public Class TargetFactorPage
    Inherits Lanmerel.Wizard.WizardPage
    
    ''' <summary>
    ''' Set only in NextFlipped, so a selection event before that fails and is caught in the
    ''' handler.
    ''' </summary>
    Private parameter As AnalyzedData

    Private Sub TargetFactorPage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Description = "探索の対象となる目的変数を決定"
    End Sub

    Private Sub dataItemComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataItemComboBox.SelectedIndexChanged
        Try
            Me.DataArrayChartPanel1.Visible = True
            Dim factor As Factor = CType(Me.dataItemComboBox.SelectedItem, Factor)
            ' TargetFactor is assigned before the chart is updated, so an empty selection (factor
            ' is Nothing) still overwrites it and then throws at factor.Record, leaving the page
            ' incomplete.
            Me.parameter.TargetFactor = factor
            Me.DataArrayChartPanel1.DataArray = factor.Record
            Me.DataArrayChartPanel1.VerticalAxisTitle = factor.Unit
            Me.SetPageComplete(True)
        Catch ex As Exception
            Console.WriteLine(ex)
            Me.SetPageComplete(False)
        End Try
    End Sub

    Private Sub dataItemComboBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataItemComboBox.GotFocus
        Me.SetMessage( _
            "探索の対象となる目的変数を選択します", MessageType.Info)
    End Sub

    Private Sub dataItemComboBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataItemComboBox.LostFocus
        ' A String-typed Nothing replaces the hint set on GotFocus.
        Me.SetMessage(CStr(Nothing))
    End Sub

    Private Sub TargetFactorPage_NextFlipped(ByVal sender As Object, ByVal e As Lanmerel.Wizard.FlipEventArgs) Handles Me.NextFlipped
        Me.parameter = CType(e.WizardVisitor, AnalyzedData)

        ' The factor list is built once and kept on the visitor, so later visits reuse it.
        If Me.parameter.AllFactor Is Nothing Then
            Dim bixpp As BIX_pp = parameter.BIX_pp
            Dim [dataItemDefinitionCollection] As DataItemCollection = bixpp.RecordingDefinition.DataItemCollection
            Dim factorCollection As New FactorCollection
            For Each dataItemDefinition As DataItem In [dataItemDefinitionCollection]
                factorCollection.Add(New Factor(bixpp, dataItemDefinition))
            Next
            Me.parameter.AllFactor = factorCollection
        End If

        ' Kept before binding, because binding selects the first item and the handler overwrites
        ' TargetFactor with it.
        Dim target As Factor = Me.parameter.TargetFactor
        Me.dataItemComboBox.BeginUpdate()
        Dim itemCollection As ComboBox.ObjectCollection = Me.dataItemComboBox.Items
        ' This removes the designer's placeholder item before the first binding; the items of a
        ' bound combo box cannot be cleared.
        If Me.dataItemComboBox.DataSource Is Nothing Then itemCollection.Clear()
        Me.dataItemComboBox.DataSource = Me.parameter.AllFactor

        ' The match is on Index rather than on the instance, so a target from an earlier list
        ' still maps to its entry.
        If Not target Is Nothing Then
            For Each factor As Factor In Me.parameter.AllFactor
                If factor.Index = target.Index Then
                    Me.dataItemComboBox.SelectedItem = factor
                    Exit For
                End If
            Next
        End If
        Me.dataItemComboBox.EndUpdate()
    End Sub


End Class
End Namespace
