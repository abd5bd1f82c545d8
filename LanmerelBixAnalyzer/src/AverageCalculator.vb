' Computes a moving average over a DataArray, each output point averaging averageTerm values that
' end returnDays points earlier, with points lacking data skipped.
Imports Lanmerel.Collections
''' <summary>
''' DataArrayの移動平均計算を行い、移動平均を計算するクラス
''' </summary>
Public MustInherit Class AverageCalculator
  Public Shared Function CalcurateAverage(ByVal datas As DataArray, _
      ByVal returnDays As Integer, ByVal averageTerm As Integer) As DataArray
    Dim rtn As New DataArray(datas.Count)

    ' Earlier indices stay unset; e.g. returnDays 2 and averageTerm 5 start at i = 6, averaging
    ' indices 0 to 4.
    For i As Integer = (returnDays + averageTerm - 1) To rtn.Count - 1
      rtn(i) = GetAve2(datas, i - returnDays - averageTerm + 1, averageTerm)
    Next

    Return rtn
  End Function

  Private Shared Function GetAve2(ByVal b As DataArray, _
      ByVal S As Integer, ByVal L As Integer) As Double

    Dim E As Integer
    Dim Total As Double = 0
    Dim k As Integer
    Dim counter As Integer = 0

    E = S + (L - 1)

    If S < 0 Then
      Return Double.NaN
    End If

    For k = S To E
      If b.DataExisted(k) Then
        counter += 1
        Total += b(k)
      End If
    Next

    ' A window with no data gives NaN instead of dividing by zero.
    If counter = 0 Then
      Return Double.NaN
    End If

    Return Total / counter
  End Function

End Class
