' Runs a wizard for an index search: the user picks a target factor, sets the lag and
' averaging-term limits, and then chooses which other factors use the current day. Each choice is
' written back into the shared AnalyzedData. The load handler builds the factor list once and
' seeds the controls. Each page's show handler redraws the chart markers from the up-down values,
' and each close handler copies that page's state into AnalyzedData. AnalyzedData must be set
' before Load runs, because the handler reads it without checking.
Imports Gui.Wizard

Imports Lanmerel.BixAnalyzer.DataArrayChartPanel

Imports Lanmerel.Bixpp.Schema20

Namespace EODWizard2

  ''' <summary>
  '''      Wizard を使用して Index 探索を行うためのフォーム
  ''' </summary>
  ''' <remarks></remarks>
  Public Class EODWizard

    Public Sub New()
      MyBase.New()

      'この呼び出しは Windows フォーム デザイナで必要です。
      InitializeComponent()

      'InitializeComponent() 呼び出しの後で初期化処理を追加します。
    End Sub

#Region " 初期化処理 "

    Public Sub New(ByVal data As AnalyzedData)
      Me.New()

      ' The data instance is used directly, so the wizard's choices end up in the caller's object.
      Me.AnalyzedData = data

    End Sub

    Private Sub Wizard_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Wizard.Load

      ' The factors are built only when AllFactor is still Nothing, so a later run over the same
      ' data keeps each factor's UseCurrentDay flag.
      If Me.AnalyzedData.AllFactor Is Nothing Then
        '  全てのフィールドから数字に読み込み可能なものを選択
        Dim bixpp As BIX_pp = Me.AnalyzedData.BIX_pp

        Dim itemCollection As DataItemCollection = bixpp.RecordingDefinition.DataItemCollection
        Dim factorCollection As New FactorCollection
        Dim item As DataItem
        For Each item In itemCollection
          ' Every data item in the recording definition becomes one Factor, with no filtering
          ' here.
          factorCollection.Add(New Factor(bixpp, item))
        Next

        Me.AnalyzedData.AllFactor = factorCollection

      End If

      ' コンボボックスの更新
      With Me.FactorComboBox
        .BeginUpdate()
        .DataSource = Me.AnalyzedData.AllFactor
        If Not Me.AnalyzedData.TargetFactor Is Nothing Then
          ' The previous target is matched by Index, so an earlier choice is reselected when the
          ' wizard is reopened.
          .SelectedItem = Me.AnalyzedData.AllFactor.GetFactorByIndex(Me.AnalyzedData.TargetFactor.Index)
        End If
        .EndUpdate()
      End With

      ' The maximum lag goes first, because each change sets the minimum's Maximum to it.
      Me.maxReturnUpDown.Value = Me.AnalyzedData.MaxReturnDays
      Me.minReturnUpDown.Value = Me.AnalyzedData.MinReturnDays
      ' Each of these assignments raises ValueChanged and so calls UpdateAverageChart, even before
      ' a target factor exists.
      Me.maxTermUpDown.Value = Me.AnalyzedData.MaxAverageTerm

      ' Both limits come from the first factor's record count, so with 100 records the maximum lag
      ' and term can each go up to 99. An empty factor list fails here.
      Me.maxReturnUpDown.Maximum = Me.AnalyzedData.AllFactor(0).Record.Count - 1
      Me.maxTermUpDown.Maximum = Me.AnalyzedData.AllFactor(0).Record.Count - 1

    End Sub

#End Region

#Region " Step 1 : 目的変数の決定 "

    Private Sub FactorComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FactorComboBox.SelectedValueChanged
      Try
        Dim factor As Factor = CType(Me.FactorComboBox.SelectedItem, Factor)

        ' A missing selection hides the chart and blocks Next until a factor is chosen.
        If factor Is Nothing Then
          Me.FactorChartPanel.Visible = False
          Me.Wizard.NextEnabled = False
          Me.errorProvider.SetError(Me.FactorComboBox, "目的変数を選択してください。")
        Else
          Me.FactorChartPanel.Visible = True
          Me.FactorChartPanel.DataArray = factor.Record
          Me.FactorChartPanel.VerticalAxisTitle = factor.Unit
          Me.Wizard.NextEnabled = True
          Me.errorProvider.SetError(Me.FactorComboBox, "")
        End If

      Catch ex As Exception
        ' Any failure while charting the factor blocks Next but leaves no error message.
        Console.WriteLine(ex)
        Me.Wizard.NextEnabled = False
        Me.errorProvider.SetError(Me.FactorComboBox, "")
      End Try
    End Sub

    Private Sub TargetFactorPage_CloseFromNext(ByVal sender As Object, ByVal e As PageEventArgs) Handles TargetFactorPage.CloseFromNext
      '  目的変数を保持する
      Me.AnalyzedData.TargetFactor = CType(Me.FactorComboBox.SelectedItem, Factor)

    End Sub

#End Region

#Region " Step 2 : 平均期間の決定 "

    Private Sub maxReturnUpDown_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles maxReturnUpDown.ValueChanged, _
        maxTermUpDown.ValueChanged, _
        minReturnUpDown.ValueChanged

      ' チャートの更新
      UpdateAverageChart()

    End Sub

    ''' <summary>
    ''' This handler runs on both Next and Back, so the edited values are kept whichever way the
    ''' user leaves the page.
    ''' </summary>
    Private Sub AveragePeriodPage_Close(ByVal sender As Object, ByVal e As PageEventArgs) Handles AveragePeriodPage.CloseFromNext, AveragePeriodPage.CloseFromBack
      '  計算結果を保持する
      Me.AnalyzedData.MaxReturnDays = CInt(Me.maxReturnUpDown.Value)
      Me.AnalyzedData.MinReturnDays = CInt(Me.minReturnUpDown.Value)
      Me.AnalyzedData.MaxAverageTerm = CInt(Me.maxTermUpDown.Value)

    End Sub

    Private Sub AveragePeriodPage_Show(ByVal sender As Object, ByVal e As System.EventArgs) Handles AveragePeriodPage.ShowFromNext, AveragePeriodPage.ShowFromBack
      UpdateAverageChart()
    End Sub

    Private Sub UpdateAverageChart()
      ' This keeps the minimum lag from exceeding the maximum lag.
      Me.minReturnUpDown.Maximum = Me.maxReturnUpDown.Value

      Try
        '  チャート表示の更新
        Me.Chart2D.ChartGroups(1).Data.x(2, 1) = Decimal.ToDouble(-Me.minReturnUpDown.Value)
        Me.Chart2D.ChartGroups(1).Data.x(2, 2) = Decimal.ToDouble(-Me.maxReturnUpDown.Value)
        Me.Chart2D.ChartGroups(1).Data.x(1, 1) = Decimal.ToDouble(-Me.minReturnUpDown.Value)

        Dim MaxTermAddReturn As Integer
        ' This is where the averaging window ends. With 100 records, max lag 10 and max term 20,
        ' it ends at -30. With only 25 records, it is clamped to -24.
        If Me.AnalyzedData.TargetFactor.Record.Count > Me.maxReturnUpDown.Value + Me.maxTermUpDown.Value Then
          MaxTermAddReturn = Decimal.ToInt32(-Me.maxReturnUpDown.Value - Me.maxTermUpDown.Value)
        Else
          ' This clamps the end to the oldest record instead of letting it run past the data.
          MaxTermAddReturn = -(Me.AnalyzedData.TargetFactor.Record.Count - 1)
        End If
        ' The exception handler below swallows errors such as a missing target factor, leaving the
        ' chart as it was.
        Me.Chart2D.ChartGroups(1).Data.x(1, 2) = MaxTermAddReturn

      Catch ex As Exception

      End Try

    End Sub

#End Region

#Region " Current Day Page "

    Private Sub CurrentDayPage_ShowFromNext(ByVal sender As Object, ByVal e As System.EventArgs) Handles CurrentDayPage.ShowFromBack, CurrentDayPage.ShowFromNext
      Me.currentDayListBox.BeginUpdate()
      Me.currentDayListBox.Items.Clear()

      Dim index As Integer

      Dim targetIndex As Object = Me.AnalyzedData.TargetFactor.Index

      Dim factor As Factor

      For Each factor In Me.AnalyzedData.AllFactor
        ' Comparing by Index leaves the target factor out of the list.
        If targetIndex <> factor.Index Then
          index = Me.currentDayListBox.Items.Add(factor)
          ' Each check mark shows the flag saved on the factor.
          Me.currentDayListBox.SetItemChecked(index, factor.UseCurrentDay)
        End If
      Next

      Me.currentDayListBox.EndUpdate()

      ' チャートの表示
      '  チャート表示の更新
      Me.Chart2D.ChartGroups(1).Data.x(1, 2) = Decimal.ToDouble(-Me.maxReturnUpDown.Value)
      Me.Chart2D.ChartGroups(1).Data.x(2, 1) = Decimal.ToDouble(-Me.maxReturnUpDown.Value)
      ' On this page, row 2 starts at the maximum lag and is not clamped. With a maximum lag of 10
      ' and a term of 20 it spans -10 to -30.
      Me.Chart2D.ChartGroups(1).Data.x(2, 2) = Decimal.ToDouble(-Me.maxReturnUpDown.Value - Me.maxTermUpDown.Value)
      Me.Chart2D.ChartGroups(1).Data.x(1, 1) = Decimal.ToDouble(-Me.minReturnUpDown.Value)

    End Sub

    ''' <summary>
    ''' This handler runs on both Next and Back, so the check marks are saved in either direction.
    ''' </summary>
    Private Sub CurrentDayPage_CloseFromNext(ByVal sender As Object, ByVal e As PageEventArgs) Handles CurrentDayPage.CloseFromNext, CurrentDayPage.CloseFromBack
      Dim factor As Factor

      ' Every listed factor is cleared first, so that only the checked ones end up True.
      For Each factor In Me.currentDayListBox.Items
        factor.UseCurrentDay = False
      Next
      For Each factor In Me.currentDayListBox.CheckedItems
        factor.UseCurrentDay = True
      Next

    End Sub

#End Region

  End Class

End Namespace
