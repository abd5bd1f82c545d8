''' <summary>
''' Lists the selected factors in a read-only SourceGrid2 table. The constructor builds a
''' five-column grid with one fixed header row. Initialize runs each time the base class receives
''' non-Nothing data. It resizes the grid to one row per factor below the header and fills in the
''' name, return days, average term, MaxR2 and a correlation sign.
''' </summary>
Public Class SelectedFactorsPanel

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

        Me.Grid.ColumnsCount = 5
        Me.Grid.FixedRows = 1

        ' Row 0 must exist before header cells can be put into it.
        Me.Grid.Rows.Insert(0)

        Me.Grid(0, 0) = New SourceGrid2.Cells.Real.ColumnHeader("変数名")
        Me.Grid(0, 1) = New SourceGrid2.Cells.Real.ColumnHeader("戻り日数")
        Me.Grid(0, 2) = New SourceGrid2.Cells.Real.ColumnHeader("平均期間")
        Me.Grid(0, 3) = New SourceGrid2.Cells.Real.ColumnHeader("相関係数二乗値")
        Me.Grid(0, 4) = New SourceGrid2.Cells.Real.ColumnHeader("相関")
    End Sub


    Protected Overrides Sub Initialize()
        Dim factorCollection As FactorCollection = Me.AnalyzedData.SelectedFactor
        If factorCollection Is Nothing Then '選択されている要素がなければ空白
            ' Keeps only the header row and drops rows left from earlier data.
            Grid.RowsCount = 1
            Return
        End If

        ' One shared string model with editing turned off makes every data cell read-only.
        Dim dataModel As New SourceGrid2.DataModels.DataModelBase(GetType(String))
        dataModel.EnableEdit = False

        Dim visualModelRight As New SourceGrid2.VisualModels.Common
        visualModelRight.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleRight

        Dim visualModelCenter As New SourceGrid2.VisualModels.Common
        visualModelCenter.TextAlignment = SourceLibrary.Drawing.ContentAlignment.MiddleCenter

        'Grid に行追加
        Grid.RowsCount = factorCollection.Count + 1

        'データ設定
        Dim i As Integer
        ' Grid row i + 1 holds factor i, so with two factors the grid has 3 rows and the second
        ' factor (i = 1) fills row 2.
        For i = 0 To factorCollection.Count - 1
            Grid(i + 1, 0) = New SourceGrid2.Cells.Real.Cell(factorCollection(i).Name, dataModel)
            Grid(i + 1, 1) = New SourceGrid2.Cells.Real.Cell(factorCollection(i).ReturnDays, dataModel, visualModelRight)
            Grid(i + 1, 2) = New SourceGrid2.Cells.Real.Cell(factorCollection(i).AverageTerm, dataModel, visualModelRight)
            Grid(i + 1, 3) = New SourceGrid2.Cells.Real.Cell(factorCollection(i).MaxR2, dataModel, visualModelRight)
            If factorCollection(i).IsPositiveCorrelation = True Then 'プラス相関
                Grid(i + 1, 4) = New SourceGrid2.Cells.Real.Cell("+", dataModel, visualModelCenter)
            Else 'マイナス相関
                Grid(i + 1, 4) = New SourceGrid2.Cells.Real.Cell("-", dataModel, visualModelCenter)
            End If
        Next
    End Sub

End Class
