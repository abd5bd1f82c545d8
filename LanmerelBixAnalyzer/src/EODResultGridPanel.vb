' Shows each analyzed factor as one read-only row of a five-column SourceGrid2 grid. The header
' row is created once in the constructor, and Initialize rebuilds the data rows beneath it from
' AnalyzedData.AllFactor.
Imports SourceGrid2
Imports SourceGrid2.Cells
Imports SourceGrid2.Cells.Real
Imports SourceGrid2.DataModels
Imports SourceGrid2.VisualModels
Imports SourceLibrary.Drawing


Partial Public Class EODResultGridPanel
    Inherits Lanmerel.BixAnalyzer.ResultPanel

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナーで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        Grid.ColumnsCount = 5
        ' Row 0 stays fixed as the header, so data rows start at index 1.
        Grid.FixedRows = 1

        Grid.Rows.Insert(0)

        Grid(0, 0) = New ColumnHeader("変数名")
        Grid(0, 1) = New ColumnHeader("戻り日数")
        Grid(0, 2) = New ColumnHeader("平均期間")
        Grid(0, 3) = New ColumnHeader("相関係数二乗値")
        Grid(0, 4) = New ColumnHeader("相関")
    End Sub

    Protected Overrides Sub Initialize()

        Dim allFactor As FactorCollection = AnalyzedData.AllFactor

        ' Without factors, only the header row is kept.
        If allFactor Is Nothing Then
            Grid.RowsCount = 1
            Return
        End If

        ' All data cells share this String-typed, non-editable model. The numeric columns share
        ' the right-aligned visual model, and the sign column uses the centered one.
        Dim dm As DataModelBase = New DataModelBase(GetType(String))
        dm.EnableEdit = False

        Dim visualModelRight As New VisualModels.Common()
        visualModelRight.TextAlignment = ContentAlignment.MiddleRight

        Dim visualModelCenter As VisualModels.Common = New VisualModels.Common
        visualModelCenter.TextAlignment = ContentAlignment.MiddleCenter

        ' There is one row per factor plus the header. For example, 3 factors give rows 0 to 3,
        ' with factor i in row i + 1.
        Grid.RowsCount = allFactor.Count + 1

        Dim f As Factor

        For i As Integer = 0 To allFactor.Count - 1

            f = allFactor(i)

            Grid(i + 1, 0) = New Cell(f.Name, dm)
            Grid(i + 1, 1) = New Cell(f.ReturnDays, dm, visualModelRight)
            Grid(i + 1, 2) = New Cell(f.AverageTerm, dm, visualModelRight)
            Grid(i + 1, 3) = New Cell(f.MaxR2, dm, visualModelRight)

            If f.IsPositiveCorrelation Then
                Grid(i + 1, 4) = New Cell("+", dm, visualModelCenter)
            Else
                Grid(i + 1, 4) = New Cell("-", dm, visualModelCenter)
            End If

        Next i


    End Sub

End Class
