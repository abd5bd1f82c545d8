' Searches, for every factor, the look-back and averaging length whose moving average best
' correlates with the target factor's records, then stores the result on each factor. Execute
' calls Relation once per factor; Relation pairs target values with AveV's windowed averages of
' the factor and gets the correlation from R2. Execute squares the matrix to pick the best cell.
' Only after the whole loop succeeds does it write the results back and raise the finished event,
' so an abort or exception leaves the factors untouched.
Option Strict On

Imports Lanmerel.Collections
Imports MWA.Progress

Namespace EODWizard
Public Class EODExecutor
    Inherits AnalyzeExecutor

    Dim parameter As AnalyzedData
    Dim output As Factor
    Dim factors As FactorCollection
    Private _owner As System.Windows.Forms.Form
    Public Sub New(ByVal parameter As AnalyzedData)
        MyBase.New(parameter, "探索処理")
    End Sub

    Protected Overrides Sub Execute(ByVal progress As MWA.Progress.IProgressCallback)

        If IsNothing(Me.AnalyzedData) Then Exit Sub

        Dim num_factors As Integer = Me.AnalyzedData.AllFactor.Count
        Dim terms As Integer = Me.AnalyzedData.AllFactor(0).Record.Count

        Dim lastReturnDaysArray() As Integer = New Integer(num_factors) {}
        Dim lastAveragePeriods() As Integer = New Integer(num_factors) {}
        Dim isPositiveCorrelationArray() As String = New String(num_factors) {}

        Me.output = Me.AnalyzedData.TargetFactor
        Me.factors = Me.AnalyzedData.AllFactor

        Dim end_term As Integer = terms
        Dim max_before_days As Integer = Me.AnalyzedData.MaxReturnDays
        Dim max_average_terms As Integer = Me.AnalyzedData.MaxAverageTerm
        Dim r2Matrix As Double(,) = New Double(max_before_days, max_average_terms - 1) {}
        ' rBank keeps each factor's signed r per lag and term, indexed like Relation's result, so
        ' the sign test and RMatrix can use it after r2Matrix holds squares.
        Dim rBank As Double(,,) = New Double(num_factors, max_before_days, max_average_terms - 1) {}
        Dim minBank As Double(,,) = New Double(num_factors, max_before_days, max_average_terms - 1) {}
        Dim maxR2(num_factors) As Double
        Dim cnt As Integer = 0

        Try
            progress.Begin(0, Me.AnalyzedData.AllFactor.Count - 1)
            For j As Short = 0 To CShort(num_factors - 1)
                progress.SetText("処理中: " + factors(j).Name)
                progress.Increment(1)
                ' Exit Sub inside Try still runs Finally, so progress ends, but no factor is
                ' updated and no finished event is raised.
                If progress.IsAborting Then
                    Exit Sub
                End If

                r2Matrix = Relation(Me.output.Record, factors(j).Record, end_term, max_before_days, max_average_terms)

                For i As Integer = 0 To max_before_days
                    For k As Integer = 0 To max_average_terms - 1
                        If Not Double.IsNaN(r2Matrix(i, k)) Then
                            rBank(cnt, i, k) = r2Matrix(i, k)
                            r2Matrix(i, k) = r2Matrix(i, k) * r2Matrix(i, k)
                        Else
                            rBank(cnt, i, k) = Double.NaN
                        End If
                        ' maxR2 starts at 0 and any comparison with NaN is false, so only a
                        ' defined r² above zero can win; a factor with no winner keeps lag 0 and
                        ' term 0.
                        If maxR2(j) < r2Matrix(i, k) Then

                            ' A current-day factor may win at any lag, even below MinReturnDays;
                            ' its lag and term are later replaced by 0 and 1, but maxR2 and the
                            ' sign still come from this search.
                            If Me.AnalyzedData.AllFactor(j).UseCurrentDay Then
                                lastReturnDaysArray(j) = i
                                lastAveragePeriods(j) = (k + 1)
                                maxR2(j) = r2Matrix(i, k)
                            ElseIf i >= Me.AnalyzedData.MinReturnDays Then
                                lastReturnDaysArray(j) = i
                                lastAveragePeriods(j) = (k + 1)
                                maxR2(j) = r2Matrix(i, k)
                            End If

                        End If
                    Next
                Next
                ' Zero r counts as positive, as does a factor where no cell won (term still 0).
                If (lastAveragePeriods(j) > 0 AndAlso rBank(cnt, lastReturnDaysArray(j), lastAveragePeriods(j) - 1) < 0.0) Then
                    isPositiveCorrelationArray(j) = "負"
                Else
                    isPositiveCorrelationArray(j) = "正"
                End If

                cnt = cnt + 1
                If progress.IsAborting Then
                    Exit Sub
                End If

            Next
        Catch ex As Exception
            Console.WriteLine(ex)
            MessageBox.Show("エラーが発生しました。")
            Exit Sub
        Finally
            If Not progress Is Nothing Then
                progress.[End]()
            End If
        End Try

        For iter As Integer = 0 To num_factors - 1
            Dim currentFactor As Factor = factors(iter)

            ' The target factor, matched by Index, and current-day factors are fixed to no shift
            ' and a one-record average.
            If currentFactor.Index = Me.AnalyzedData.TargetFactor.Index Then
                currentFactor.ReturnDays = 0
                currentFactor.AverageTerm = 1
            ElseIf currentFactor.UseCurrentDay = True Then
                currentFactor.ReturnDays = 0
                currentFactor.AverageTerm = 1
            Else
                currentFactor.ReturnDays = lastReturnDaysArray(iter)
                currentFactor.AverageTerm = lastAveragePeriods(iter)
            End If

            Dim rMatrix As Double(,) = New Double(max_before_days, max_average_terms - 1) {}

            For elem As Integer = 0 To max_before_days
                For elem1 As Integer = 0 To max_average_terms - 1
                    ' Each factor gets its own copy of its rBank slice, with NaN where no
                    ' correlation could be computed.
                    rMatrix(elem, elem1) = rBank(iter, elem, elem1)
                Next
            Next
            currentFactor.MaxR2 = maxR2(iter)

            currentFactor.RMatrix = rMatrix
            ' Like with a pattern holding no wildcard matches only that exact string, so this is
            ' true unless the sign test stored 負.
            currentFactor.IsPositiveCorrelation = isPositiveCorrelationArray(iter) Like "正"
            currentFactor.MaxR2Average = AverageCalculator.CalcurateAverage(currentFactor.Record, currentFactor.ReturnDays, currentFactor.AverageTerm)

        Next

        MyBase.OnAnalyzeFinished(New AnalyzeFinishedEventArgs(Me.AnalyzedData))
    End Sub
    '最重量的な場所。3 次元配列の量が次元をとれるので、要注意.配列の添字と数量が完全に一致.
    ' 複数の要素の相関を計算する subroutine ,調べたい,時間の範囲を示すパラメータ,を渡すだけで o.k

    Private Function Relation(ByRef a As DataArray, ByRef b As DataArray, ByVal E As Integer, ByVal MaxBefore As Integer, ByVal MaxAverageTerm As Integer) _
                                                                        As Double(,)
        ' Builds r with rows as look-back i (0 to MaxBefore) and columns as term J-1. Each target
        ' value a(date2) is paired with the mean of b over the J records ending i records earlier;
        ' for example, i = 2, J = 3, date2 = 10 pairs a(10) with the mean of b(6) to b(8). Pairs
        ' are kept only when both sides have data, and date1 counts them.
        Dim i As Integer, J As Integer, Acorr As Double
        Dim r(MaxBefore, MaxAverageTerm - 1) As Double
        ' Vary and Varx are reused for every lag and term; R2 reads only the first date1 entries,
        ' so leftovers from an earlier, longer window do no harm.
        Dim Vary(E), Varx(E) As Double
        Dim date1 As Integer, date2 As Integer


        For J = 1 To MaxAverageTerm      ' 平均期間,最小が 1 期間になるまで 
            For i = 0 To MaxBefore         ' 戻り日数,最小が 0 戻り日数になるまで

                If E >= i + J Then
                    date1 = 0
                    For date2 = i + J - 1 To E - 1
                        Acorr = AveV(b, (date2 - i) - J + 1, J)
                        If Not Double.IsNaN(Acorr) And a.DataExisted(date2) Then
                            Vary(date1) = a(date2)
                            Varx(date1) = Acorr

                            date1 = date1 + 1
                        End If
                    Next
                    '相関係数を求める.
                    r(i, J - 1) = R2(Vary, Varx, date1 - 1)
                Else
                    r(i, J - 1) = Double.NaN
                End If
            Next
        Next
        Return r
    End Function

    ' r2 を求める.

    Private Function R2(ByVal avX() As Double, ByVal avY() As Double, ByVal E As Integer) As Double
        ' Returns the signed Pearson r of the pairs at indexes 0 to E, using population means and
        ' deviations (dividing by E+1); Execute squares it. With E = 0 the spread is exactly zero,
        ' so NaN is returned.
        Dim aveX, StV, aveY, StW, aveXY, Sub_Sum, Sum_Sum As Double, i As Integer
        ' Two pairs give r = 1 or -1 by their direction, or 0 when either pair is flat.
        If E = 1 Then Return Math.Sign((avX(1) - avX(0)) * (avY(1) - avY(0)))
        Sub_Sum = 0
        Sum_Sum = 0
        aveX = 0
        StV = 0
        aveY = 0
        StW = 0
        aveXY = 0
        For i = 0 To E
            Sub_Sum = avX(i)
            aveX = aveX + Sub_Sum
            Sum_Sum = Sub_Sum * Sub_Sum + Sum_Sum
        Next

        aveX = aveX / (E + 1)
        StV = Math.Sqrt(Sum_Sum / (E + 1) - aveX * aveX)
        Sum_Sum = 0
        For i = 0 To E
            Sub_Sum = avY(i)
            aveY = aveY + Sub_Sum
            Sum_Sum = Sub_Sum * Sub_Sum + Sum_Sum
        Next


        aveY = aveY / (E + 1)
        StW = Math.Sqrt(Sum_Sum / (E + 1) - aveY * aveY)
        aveXY = 0
        Sum_Sum = 0
        For i = 0 To E
            aveXY = (avX(i) - aveX) * (avY(i) - aveY) + aveXY
        Next
        aveXY = aveXY / (E + 1)

        If StV = 0 Or StW = 0 Then Return Double.NaN

        Sub_Sum = aveXY / (StV * StW)
        Return Sub_Sum

    End Function

    ''' <summary>
    ''' Averages the records of B that exist in S to S+L-1, skipping missing ones; for example, B(4)
    ''' = 2, B(5) missing and B(6) = 5 give 3.5 for S = 4, L = 3. It returns NaN for a negative
    ''' start or an empty window.
    ''' </summary>
    Private Function AveV(ByVal B As DataArray, ByVal S As Integer, ByVal L As Integer) As Double
        Dim i, J, n As Integer, sum As Double
        J = S + (L - 1)
        n = 0
        If S < 0 Then Return Double.NaN
        For i = S To J

            If B.DataExisted(i) Then
                n = n + 1
                sum = sum + B(i)
            End If
        Next i
        If n = 0 Then Return Double.NaN
        AveV = sum / n
    End Function


End Class
End Namespace
