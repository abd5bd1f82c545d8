' Shows the correlation matrices of the selected analysed factor as a 3D surface, with a side grid
' that summarises that factor. The factor list and the surface size are filled by Initialize from
' AnalyzedData. Picking a factor, or changing the chart type or axis mode, stores the choice in
' fields and calls UpdateChart, which redraws from selectedFactor.RMatrix. Toolbar buttons swap
' the chart's mouse action maps, and the chart's mouse events are passed back to the control
' through CallAction.
Imports Microsoft.VisualBasic
Imports System


Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Drawing2D


Public Class R2ChartPanel
    Inherits ResultPanel
    ''' <summary>
    ''' Chart styles that UpdateChart dispatches on; POSITIVE_NEGATIVE is also the fallback for any
    ''' value not matched by the other cases.
    ''' </summary>
    Private Enum ChartType
        POSITIVE_NEGATIVE
        R
        R2
    End Enum
    ''' <summary>
    ''' Mouse mode picked on the toolbar; each mode installs its own set of chart action maps.
    ''' </summary>
    Private Enum MouseType
        ROTATE
        MOVE
        ZOOM
        INFORMATION
    End Enum

    Private _chartType As ChartType
    Private _mouseType As MouseType

    ''' <summary>
    ''' When True, the top of axis 3 is left to the chart's automatic scaling; when False, it is
    ''' fixed at 1.0 in the R and R2 charts.
    ''' </summary>
    Private maxValueChangeable As Boolean
    ''' <summary>
    ''' Factor whose RMatrix is drawn; Nothing until a list item is chosen, and UpdateChart does
    ''' nothing while it is Nothing.
    ''' </summary>
    Private selectedFactor As Factor

    ''' <summary>
    ''' Windows mouse and keyboard message codes and MK_ key-state flags, passed as the message and
    ''' modifier arguments of the chart's ActionMaps.Add.
    ''' </summary>
    Private Const WM_MOUSEFIRST As Integer = &H200
    Private Const WM_MOUSEMOVE As Integer = &H200
    Private Const WM_LBUTTONDOWN As Integer = &H201
    Private Const WM_LBUTTONUP As Integer = &H202
    Private Const WM_LBUTTONDBLCLK As Integer = &H203
    Private Const WM_RBUTTONDOWN As Integer = &H204
    Private Const WM_RBUTTONUP As Integer = &H205
    Private Const WM_RBUTTONDBLCLK As Integer = &H206
    Private Const WM_MBUTTONDOWN As Integer = &H207
    Private Const WM_MBUTTONUP As Integer = &H208
    Private Const WM_MBUTTONDBLCLK As Integer = &H209
    Private Const WM_MOUSELAST As Integer = &H209
    Private Const MK_LBUTTON As Integer = &H1
    Private Const MK_MBUTTON As Integer = &H10
    Private Const MK_RBUTTON As Integer = &H2
    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_KEYUP As Integer = &H101
    Private Const MK_ALT As Integer = &H20
    Private Const MK_CONTROL As Integer = &H8
    Private Const MK_SHIFT As Integer = &H4
    Private Const VK_ESCAPE As Integer = &H1B

    Public Sub New()
        InitializeComponent()
        ' Eight rows in one column: even rows hold captions and the odd row below each holds its
        ' value, which the list-box handler fills.
        Grid.Redim(8, 1)
        Dim valueModel As New SourceGrid2.DataModels.DataModelBase(GetType(String))
        valueModel.EnableEdit = False
        Dim captionModel As New SourceGrid2.VisualModels.Common
        captionModel.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleLeft
        captionModel.BackColor = System.Drawing.Color.FromName("Control")
        Dim valueCellModel As SourceGrid2.VisualModels.IVisualModel = New SourceGrid2.VisualModels.Common()
        valueCellModel.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleRight
        Dim digitModel As New SourceGrid2.VisualModels.Common
        digitModel.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleCenter
        Grid(0, 0) = New SourceGrid2.Cells.Real.Cell("戻り日数", valueModel, captionModel)
        Grid(2, 0) = New SourceGrid2.Cells.Real.Cell("平均期間", valueModel, captionModel)
        Grid(4, 0) = New SourceGrid2.Cells.Real.Cell("相関係数二乗値", valueModel, captionModel)
        Grid(6, 0) = New SourceGrid2.Cells.Real.Cell("相関の正負", valueModel, captionModel)
        Grid(1, 0) = New SourceGrid2.Cells.Real.Cell(" ", valueModel, valueCellModel)
        Grid(3, 0) = New SourceGrid2.Cells.Real.Cell(" ", valueModel, valueCellModel)
        ' Row 5 starts as a number rather than a space because it later receives MaxR2, a numeric
        ' value.
        Grid(5, 0) = New SourceGrid2.Cells.Real.Cell(0.0, valueModel, valueCellModel)
        Grid(7, 0) = New SourceGrid2.Cells.Real.Cell(" ", valueModel, valueCellModel)

        Grid.AutoSize()
    End Sub

    Private Sub R2ChartPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears the chart's default mouse bindings, so the mouse does nothing until a toolbar
        ' mode is chosen.
        Me.Chart3D.ActionMaps.RemoveAll()
        ' Setting the index raises SelectedIndexChanged, which selects the R2 type; UpdateChart
        ' then exits because no factor is selected yet.
        Me.ChartTypeComboBox.SelectedIndex = 0
    End Sub

    Protected Overrides Sub Initialize()

        Me.dataItemListBox.BeginUpdate()
        Me.dataItemListBox.Items.Clear()

        Dim item As Factor
        For Each item In Me.AnalyzedData.AllFactor

            Me.dataItemListBox.Items.Add(item)

        Next
        Me.dataItemListBox.EndUpdate()
        ' Batching holds the redraws while the surface is resized. Rows cover return days 0
        ' through MaxReturnDays, hence the +1, and columns cover MaxAverageTerm entries.
        Me.Chart3D.IsBatched = True
        Me.Chart3D.ChartGroups(1).ElevationData.RowCount = Me.AnalyzedData.MaxReturnDays + 1
        Me.Chart3D.ChartGroups(1).ElevationData.ColumnCount = Me.AnalyzedData.MaxAverageTerm

        Me.Chart3D.IsBatched = False

    End Sub

    Private Sub dataItemListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataItemListBox.SelectedIndexChanged
        Try
            ' The selected item is assigned straight to a Factor field; an empty selection gives
            ' Nothing, which UpdateChart and the If below both skip.
            selectedFactor = dataItemListBox.SelectedItem
            ' The chart is redrawn before the grid cells are filled.
            Me.UpdateChart()
            If selectedFactor IsNot Nothing Then
                Grid(1, 0).Value = selectedFactor.ReturnDays.ToString() + "日"
                Grid(3, 0).Value = selectedFactor.AverageTerm.ToString() + "日間"
                Grid(5, 0).Value = selectedFactor.MaxR2
                ' The row is the return-day count and the column is the average term minus one;
                ' for example, AverageTerm 5 reads column 4. A value of exactly 0 is shown as "+".
                Dim r As Double = selectedFactor.RMatrix(selectedFactor.ReturnDays, selectedFactor.AverageTerm - 1)
                If r < 0.0 Then
                    Grid(7, 0).Value = "-"
                Else
                    Grid(7, 0).Value = "+"
                End If
            End If
        Catch ex As Exception
            ' Any failure is written to the console and swallowed, so the grid may be left partly
            ' updated.
            Console.WriteLine(ex)
        End Try

    End Sub

    Private Sub chart3D_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub changeableMaxValueRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles changeableMaxValueRadioButton.CheckedChanged

        maxValueChangeable = changeableMaxValueRadioButton.Checked()
        UpdateChart()

    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons. WinForms raises CheckedChanged on the button
    ''' being cleared as well as the one being set, so one switch can redraw twice.
    ''' </summary>
    Private Sub r2RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rRadioButton.CheckedChanged, r2RadioButton.CheckedChanged, positiveAndNegativeRadioButton.CheckedChanged
        If r2RadioButton.Checked Then
            _chartType = ChartType.R2
        ElseIf rRadioButton.Checked Then
            _chartType = ChartType.R
        Else
            _chartType = ChartType.POSITIVE_NEGATIVE
        End If
        UpdateChart()
    End Sub

    '与えられた相関係数行列に基づいてチャートを書き直す
    Private Sub UpdateChart()
        If IsNothing(selectedFactor) Then
            Exit Sub
        End If

        ' Both checks let the handlers call UpdateChart before a factor or its matrix exists.
        Dim rMatrix(,) As Double = selectedFactor.RMatrix
        If (IsNothing(rMatrix)) Then
            Exit Sub
        End If

        Select Case _chartType
            Case ChartType.R2
                DrawR2Chart(rMatrix)
            Case ChartType.R
                DrawRChart(rMatrix)
            Case Else
                DrawPositiveOrNegativeChart(rMatrix)
        End Select
    End Sub

    ''' <summary>
    ''' The chart's elevation cells are 1-based, so matrix entry (i, j) goes to cell (i + 1, j + 1).
    ''' RMatrix must have at least MaxReturnDays + 1 rows and MaxAverageTerm columns, or the loop
    ''' throws.
    ''' </summary>
    Private Sub DrawR2Chart(ByVal rMatrix(,) As Double)
        Me.Chart3D.IsBatched = True
        If maxValueChangeable Then
            ' Either the axis maximum goes back to automatic or it is pinned at 1.0. The minimum
            ' is always automatic here, which also undoes the -2.0 set by the positive/negative
            ' chart.
            Me.Chart3D.ChartArea.Axes(3).Max.IsDefault = True
        Else
            Me.Chart3D.ChartArea.Axes(3).Max.Value = 1.0
        End If
        Me.Chart3D.ChartArea.Axes(3).Min.IsDefault = True

        For i As Integer = 0 To Me.AnalyzedData.MaxReturnDays
            For j As Integer = 0 To Me.AnalyzedData.MaxAverageTerm - 1
                ' Squaring removes the sign; for example, r = -0.5 is plotted as 0.25, the same
                ' height as r = 0.5.
                Me.Chart3D.ChartGroups(1).ElevationData.Value(i + 1, j + 1) = rMatrix(i, j) * rMatrix(i, j)
            Next
        Next
        Me.Chart3D.ChartArea.Axes(3).Title.Text = "correlation(R2)"
        Me.Chart3D.IsBatched = False
    End Sub

    Private Sub DrawRChart(ByVal rMatrix(,) As Double)
        Me.Chart3D.IsBatched = True
        If maxValueChangeable Then
            Me.Chart3D.ChartArea.Axes(3).Max.IsDefault = True
        Else
            Me.Chart3D.ChartArea.Axes(3).Max.Value = 1.0
        End If
        Me.Chart3D.ChartArea.Axes(3).Min.IsDefault = True

        For i As Integer = 0 To Me.AnalyzedData.MaxReturnDays
            For j As Integer = 0 To Me.AnalyzedData.MaxAverageTerm - 1
                ' Raw r values can be negative, and the automatic minimum lets the surface drop
                ' below zero.
                Me.Chart3D.ChartGroups(1).ElevationData.Value(i + 1, j + 1) = rMatrix(i, j)
            Next
        Next
        Me.Chart3D.ChartArea.Axes(3).Title.Text = "correlation(R)"
        Me.Chart3D.IsBatched = False
    End Sub

    Private Sub DrawPositiveOrNegativeChart(ByVal rMatrix(,) As Double)
        Me.Chart3D.IsBatched = True
        ' Fixed limits of -2 and 2 leave the flat +1 and -1 levels inside the axis range. The axis
        ' mode option is ignored in this chart.
        Me.Chart3D.ChartArea.Axes(3).Max.Value = 2.0
        Me.Chart3D.ChartArea.Axes(3).Min.Value = -2.0
        For i As Integer = 0 To Me.AnalyzedData.MaxReturnDays
            For j As Integer = 0 To Me.AnalyzedData.MaxAverageTerm - 1
                ' Only strictly negative correlations become -1; zero counts as positive, matching
                ' the sign shown in the grid.
                If rMatrix(i, j) < 0 Then
                    Me.Chart3D.ChartGroups(1).ElevationData.Value(i + 1, j + 1) = -1.0
                Else
                    Me.Chart3D.ChartGroups(1).ElevationData.Value(i + 1, j + 1) = 1.0
                End If
            Next
        Next
        Me.Chart3D.ChartArea.Axes(3).Title.Text = "positive and negative"
        Me.Chart3D.IsBatched = False
    End Sub

    Private Sub maxValueUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.UpdateChart()

    End Sub

    Private Sub Chart3D_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxCybeTix._DChart3DEvents_MouseMoveEvent) Handles Chart3D.MouseMoveEvent

    End Sub

    Private Sub ChartControlToolBar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ChartControlToolBar.ButtonClick
        ' Buttons are told apart by their Tag string; a tag not listed here does nothing.
        Select Case (e.Button.Tag)
            Case "ChartSave"
                If ChartSaveBmpDialog.ShowDialog() = DialogResult.OK Then
                    Chart3D.DrawToFile(ChartSaveBmpDialog.FileName, CybeTix.FormatConstants.oc3dFormatBitmap)
                End If
            Case "ChartCopy"
                Chart3D.CopyToClipboard(CybeTix.FormatConstants.oc3dFormatBitmap)
            Case "ChartRotate"

                Me._mouseType = MouseType.ROTATE
                Me.Chart3D.ActionMaps.RemoveAll()
                ' In rotate mode, pressing the left button maps to the Z-axis rotate action,
                ' dragging with the left button rotates, and releasing the right button resets the
                ' view.
                Me.Chart3D.ActionMaps.Add(WM_LBUTTONDOWN, 0, 0, CybeTix.ActionConstants.oc3dActionRotateZAxis)
                Me.Chart3D.ActionMaps.Add(WM_MOUSEMOVE, MK_LBUTTON, 0, CybeTix.ActionConstants.oc3dActionRotate)
                Me.Chart3D.ActionMaps.Add(WM_RBUTTONUP, MK_RBUTTON, 0, CybeTix.ActionConstants.oc3dActionReset)
                ' The four mode buttons act as a group: the clicked one is shown pushed and the
                ' others are released.
                e.Button.Pushed = True
                Me.ChartMoveButton.Pushed = False
                Me.ChartZoomButton.Pushed = False
                Me.ChartInformationButton.Pushed = False

            Case "ChartMove"
                Me._mouseType = MouseType.MOVE
                Me.Chart3D.ActionMaps.RemoveAll()
                Me.Chart3D.ActionMaps.Add(WM_MOUSEMOVE, MK_LBUTTON, 0, CybeTix.ActionConstants.oc3dActionTranslate)
                Me.Chart3D.ActionMaps.Add(WM_RBUTTONUP, MK_RBUTTON, 0, CybeTix.ActionConstants.oc3dActionReset)
                e.Button.Pushed = True
                Me.ChartRotateButton.Pushed = False
                Me.ChartZoomButton.Pushed = False
                Me.ChartInformationButton.Pushed = False
            Case "ChartZoom"
                Me._mouseType = MouseType.ZOOM
                Me.Chart3D.ActionMaps.RemoveAll()
                Me.Chart3D.ActionMaps.Add(WM_MOUSEMOVE, MK_LBUTTON, 0, CybeTix.ActionConstants.oc3dActionScale)
                Me.Chart3D.ActionMaps.Add(WM_RBUTTONUP, MK_RBUTTON, 0, CybeTix.ActionConstants.oc3dActionReset)
                e.Button.Pushed = True
                Me.ChartMoveButton.Pushed = False
                Me.ChartRotateButton.Pushed = False
                Me.ChartInformationButton.Pushed = False
            Case "ChartInformation"
                Me._mouseType = MouseType.INFORMATION
                ' Information mode installs no mappings, so dragging over the chart leaves the
                ' view unchanged.
                Me.Chart3D.ActionMaps.RemoveAll()
                e.Button.Pushed = True
                Me.ChartZoomButton.Pushed = False
                Me.ChartMoveButton.Pushed = False
                Me.ChartRotateButton.Pushed = False
        End Select
    End Sub

    Private Sub ChartSaveItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartSaveItem1.Click
        ' Saves the chart as a bitmap; cancelling the dialog writes nothing.
        If ChartSaveBmpDialog.ShowDialog() = DialogResult.OK Then
            Chart3D.DrawToFile(ChartSaveBmpDialog.FileName, CybeTix.FormatConstants.oc3dFormatBitmap)
        End If
    End Sub

    Private Sub ChartSaveItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartSaveItem2.Click
        ' Same as the bitmap save, but writes an enhanced metafile.
        If ChartSaveEmfDialog.ShowDialog() = DialogResult.OK Then
            Chart3D.DrawToFile(ChartSaveEmfDialog.FileName, CybeTix.FormatConstants.oc3dFormatEnhMetafile)
        End If
    End Sub

    Private Sub ChartCopyItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartCopyItem1.Click
        Chart3D.CopyToClipboard(CybeTix.FormatConstants.oc3dFormatBitmap)
    End Sub

    Private Sub ChartCopyItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartCopyItem2.Click
        Chart3D.CopyToClipboard(CybeTix.FormatConstants.oc3dFormatEnhMetafile)
    End Sub

    Private Sub Chart3D_MouseDownEvent(ByVal sender As System.Object, ByVal e As AxCybeTix._DChart3DEvents_MouseDownEvent) Handles Chart3D.MouseDownEvent
        ' Passes the press position to the chart so that the installed action maps can respond to
        ' it.
        Chart3D.CallAction(CybeTix.ActionConstants.CHART3DACTION_MOUSEDOWN, e.x, e.y)
    End Sub

    Private Sub Chart3D_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxCybeTix._DChart3DEvents_MouseUpEvent) Handles Chart3D.MouseUpEvent
        ' On release the control gets both the button-up and a move at the same point.
        Chart3D.CallAction(CybeTix.ActionConstants.CHART3DACTION_MOUSEUP, e.x, e.y)
        Chart3D.CallAction(CybeTix.ActionConstants.CHART3DACTION_MOUSEMOVE, e.x, e.y)
    End Sub

    Private Sub ChartTypeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartTypeComboBox.SelectedIndexChanged
        ' Index 0 selects R2 and index 1 selects R; any other index, including -1, falls to
        ' positive/negative. The combo box and the radio buttons both write _chartType, so
        ' whichever changed last decides the chart.
        Select Case ChartTypeComboBox.SelectedIndex
            Case 0
                _chartType = ChartType.R2
            Case 1
                _chartType = ChartType.R
            Case Else
                _chartType = ChartType.POSITIVE_NEGATIVE
        End Select
        UpdateChart()
    End Sub
End Class
