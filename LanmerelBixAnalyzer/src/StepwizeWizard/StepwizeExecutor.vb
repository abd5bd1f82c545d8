' Performs stepwise variable selection for multiple regression: it picks which non-target factors
' predict the target factor and stores that choice in SelectedFactor. Execute copies the factor
' values into a 1-based matrix, BSTATM turns it into means, variances and a correlation matrix,
' and FULLMODEL makes the target the last variable. ASTEP and RSTEP then call each other
' recursively. They enter the candidate with the largest F while it reaches Fin and remove the
' selected variable with the smallest F while it is at most Fout, and a Beaton sweep applies each
' change to the correlation matrix in place. All working state, including loop counters and the
' pivot IP chosen by FMAX or FMIN, lives in shared fields, so the call order set up in Execute
' matters.
Option Explicit On

Imports MWA.Progress

Namespace StepwizeWizard

    Public Class StepwizeExecutor
        Inherits AnalyzeExecutor

        Dim For1 As Short
        Dim For2 As Short
        Dim Yoko As Integer
        Dim Tate As Integer

        Dim output() As Double

        Dim x(,) As Double
        Dim NC, NV As Integer
        Dim F As Double
        Dim AVERAGE(), VARIANCE() As Double
        ''' <summary>
        ''' Starts as the correlation matrix and is swept in place, so after each step RHO(IY, IY)
        ''' is the share of target variance left unexplained by the selected variables.
        ''' </summary>
        Dim RHO(,) As Double
        Dim XLARGE(), XSMALL(), SD() As Double
        Dim COV(,) As Double
        ''' <summary>
        ''' IX lists every variable with the target in slot 0; MX holds the same indices reordered
        ''' so slots 1 to MXX are the variables in the model and slots after MXX are candidates.
        ''' </summary>
        Dim IX(), MX(), NR() As Double
        Dim BETA(), RHOS() As Double
        Dim WM() As Double
        Dim RHOY, VY, SSY, RSQUARE, R, AIC, W1, W2 As Double
        Dim W, SES, SEB, SEB0, K, kk, WA, WV, TLEVEL As Double
        ''' <summary>
        ''' MXX counts the variables in the model; CPSTAT turns nonzero once every candidate has
        ''' been entered, which enables Mallows' Cp in STEPPRN.
        ''' </summary>
        Dim Fin, Fout, MXX, NSTEP, CPSTAT As Double
        Dim IENTER As Short
        Dim AP As Double
        Dim ABSS(10000) As Double
        Dim ii, jj, IP, JP As Short
        Dim JP1, JP2, CPDEN As Double
        Dim Cp, LD, IIP As Double
        Dim IC As Short
        Dim WX, WI, NPAGE As Double
        Dim LP, IE, ISS As Short
        Dim IY As Short
        Dim YVAR, YSD As Double
        Dim NOXTX, METHOD, FLAGFULL, MODE As Double
        Dim FF, NX, SWAP As Double
        Dim i, j As Integer
        ''' <summary>
        ''' Holds, as strings, the 1-based column numbers of the selected variables in MX order;
        ''' STEPPRN rewrites slots 0 to MXX-1 after each step, and Execute reads only those slots.
        ''' </summary>
        Dim NumberX() As String
        Dim Z As Short
        Dim ENTRY As String
        Public Sub New(ByVal data As AnalyzedData)
            MyBase.New(data, "変数選択重回帰分析")
        End Sub

        Protected Overrides Sub Execute(ByVal progress As MWA.Progress.IProgressCallback)
            progress.Begin(0, 0)
            progress.End()
            Dim allFact As FactorCollection = Me.AnalyzedData.AllFactor
            Yoko = 0
            Tate = 0
            For1 = 0
            For2 = 0

            Yoko = Me.AnalyzedData.AllFactor.Count
            ' Tate is the observation count taken from the first factor, and every factor is
            ' indexed up to it below.
            Tate = Me.AnalyzedData.AllFactor.Item(0).MaxR2Average.Count
            Dim idx As Integer
            For idx = 0 To allFact.Count - 1
                allFact(idx).MaxR2Average.MissingDataValue = 0
            Next
            ReDim output(Tate - 1)

            Dim j As Integer
            For j = 0 To Tate - 1
                output(j) = Me.AnalyzedData.TargetFactor.MaxR2Average.Item(j)
            Next j
            ' Indices run from 1, so row 0 and column 0 of x are left unused; each row is one
            ' observation, each column one non-target factor and the last column the target.
            ReDim x(Tate, Yoko)

            Dim targets As New System.Collections.ArrayList
            ' Collects every factor whose Index differs from the target's, so targets ends up
            ' holding only the explanatory factors.
            Dim VL As Object = Me.AnalyzedData.TargetFactor.Index
            Dim n As Integer
            For n = 0 To allFact.Count - 1
                If VL <> allFact.Item(n).Index Then
                    targets.Add(allFact.Item(n))
                End If
            Next n
            Dim fctrs(targets.Count - 1) As Factor
            For n = 0 To fctrs.Length - 1
                fctrs(n) = CType(targets.Item(n), Factor)
            Next

            ' Yoko is narrowed to the explanatory count, which makes column Yoko + 1 of x the
            ' target.
            Yoko = fctrs.Length
            For idx = 0 To Tate - 1
                For j = 0 To Yoko - 1
                    x(idx + 1, j + 1) = fctrs(j).MaxR2Average.Item(idx)
                Next
                x(idx + 1, Yoko + 1) = output(idx)
            Next idx


            ' NV counts explanatory columns plus the target and NC counts observations; arrays
            ' below are sized NV so indices 1 to NV are usable.
            NV = Yoko + 1
            NC = Tate
            ReDim AVERAGE(NV)
            ReDim VARIANCE(NV)
            ReDim RHO(NV, NV)
            ReDim XLARGE(NV)
            ReDim XSMALL(NV)
            ReDim SD(NV)
            ReDim COV(NV, NV)
            ReDim IX(NV)
            ReDim MX(NV)
            ReDim NR(NV)
            ReDim BETA(NV)
            ' Sized for the packed upper triangle of RHO without its diagonal, filled from index 1
            ' by RHOPUSH.
            ReDim RHOS((NV * (NV - 1) / 2))
            ReDim WM(NV)
            ReDim ABSS(10000)
            ReDim NumberX(NV)
            BSTATM()
            BSTATPRM()
            RHOPUSH()
            ' Defaults for the entry and removal thresholds and the sweep tolerance; FIO replaces
            ' Fin and Fout with the values from AnalyzedData.
            Fin = 2
            Fout = 2
            TLEVEL = 0.001
            CPSTAT = 0
            MXX = 0
            NSTEP = 0
            ' FULLMODEL reads VARIANCE, so it must follow BSTATM, and it must precede SMODE
            ' because the selection uses IY, IX, MX and NX.
            FULLMODEL()
            FIO()
            MODELPR()
            NOXTX = -1
            Cp1()
            ' METHOD 1 makes every entry in ASTEP followed by a removal check in RSTEP.
            METHOD = 1

            SMODE()

            Dim fctrscol As New FactorCollection
            Dim tmp As Object
            ' Subtracting 1 turns a 1-based column number back into an index into fctrs; with
            ' nothing selected MXX is 0 and the loop does not run.
            For For1 = 0 To CShort(MXX - 1)
                If NumberX(For1) <> "" Then
                    tmp = Int(NumberX(For1)) - 1
                    fctrscol.Add(fctrs(CInt(tmp)))
                End If
            Next
            Me.AnalyzedData.SelectedFactor = fctrscol

            MyBase.OnAnalyzeFinished(New AnalyzeFinishedEventArgs(Me.AnalyzedData))
        End Sub

        ''' <summary>
        ''' Accumulates deviations from the first row rather than raw values, which keeps sums small
        ''' and limits rounding error.
        ''' </summary>
        Private Sub BSTATM()
            For IP = 1 To NV
                WM(IP) = x(1, IP)
                AVERAGE(IP) = 0
                XLARGE(IP) = x(1, IP)
                XSMALL(IP) = x(1, IP)
                For JP = IP To NV
                    COV(IP, JP) = 0

                Next
            Next
            ' Starts at row 2 because row 1's deviations from WM are all zero.
            For IC = 2 To NC
                For IP = 1 To NV
                    WX = x(IC, IP)
                    WI = WX - WM(IP)
                    AVERAGE(IP) = AVERAGE(IP) + WI
                    If XLARGE(IP) < WX Then XLARGE(IP) = WX
                    If XSMALL(IP) > WX Then XSMALL(IP) = WX
                    For JP = IP To NV
                        COV(IP, JP) = COV(IP, JP) + WI * (x(IC, JP) - WM(JP))
                    Next
                Next
            Next
            For IP = 1 To NV
                AVERAGE(IP) = AVERAGE(IP) / CDbl(NC) + WM(IP)
            Next
            For IP = 1 To NV
                WI = WM(IP) - AVERAGE(IP)
                For JP = IP To NV
                    ' Corrects the shifted cross-products to deviations from the mean; for values
                    ' 10, 12 and 14, deviations 0, 2 and 4 give mean 6/3 + 10 = 12, squares 20,
                    ' correction 3 * (10 - 12)^2 = 12, variance (20 - 12) / 2 = 4.
                    COV(IP, JP) = (COV(IP, JP) - WI * (WM(JP) - AVERAGE(JP)) * NC) / (NC - 1)
                    COV(JP, IP) = COV(IP, JP)
                Next
                VARIANCE(IP) = COV(IP, IP)
                SD(IP) = System.Math.Sqrt(VARIANCE(IP))
            Next
            For IP = 1 To NV
                For JP = IP To NV
                    RHO(IP, JP) = COV(IP, JP) / (SD(IP) * SD(JP))
                    RHO(JP, IP) = RHO(IP, JP)
                Next
            Next
        End Sub

        Private Sub BSTATPRM()
            For IP = 1 To NV
            Next
            NPAGE = 0
            LP = 8
            For ISS = 1 To NV Step LP
                NPAGE = NPAGE + 1
                IE = CShort(ISS + LP - 1)
                If IE > NV Then IE = CShort(NV)
                If NV > LP Then
                End If
                For IP = ISS To IE
                Next
                For JP = 1 To NV
                    For IP = ISS To IE
                        If IP <= JP Then
                        End If
                    Next
                Next
            Next
        End Sub

        ''' <summary>
        ''' Packs the upper triangle row by row; for NV = 3 it stores RHO(1,2), RHO(1,3), RHO(2,3)
        ''' in RHOS(1) to RHOS(3).
        ''' </summary>
        Private Sub RHOPUSH()
            K = 0
            For i = 1 To NV - 1
                For j = i + 1 To NV
                    K = K + 1
                    RHOS(CInt(K)) = RHO(i, j)
                Next
            Next
        End Sub

        Private Sub FULLMODEL()
            '// FORMATION OF FULL CASE //
            IY = CShort(NV)
            If IY > 0 Then
                MX(0) = CDbl(IY)
                IX(0) = CDbl(IY)
            End If
            ' Fills slots 1 to NX with every other column in order, so NX ends as NV - 1.
            NX = 0
            For i = 1 To NV
                If i <> IY Then
                    NX = NX + 1
                    IX(CInt(NX)) = i
                    MX(CInt(NX)) = i
                End If
            Next
            YVAR = VARIANCE(CInt(IY))
            YSD = System.Math.Sqrt(YVAR)
        End Sub
        Private Sub FIO()
            ' Overrides the defaults set in Execute; SMODE compares them to decide whether
            ' selection runs.
            Fin = CDbl(Me.AnalyzedData.Fin)
            Fout = CDbl(Me.AnalyzedData.Fout)
        End Sub

        Private Sub MODELPR()
            LP = 8

            For i = 1 To CInt(NX) Step LP
                IE = CShort(i + LP - 1)
                If IE > NX Then IE = CShort(NX)
                For j = i To IE

                Next
            Next
        End Sub

        Private Sub Cp1()
            ' CPSTAT is set only by ENTER once every candidate is in, so here it is still 0 and
            ' FLAGFULL is cleared.
            If CPSTAT <> 0 Then
                Exit Sub
            End If
            FLAGFULL = 0
        End Sub

        Private Sub SMODE()
            ' Selection runs only when Fin is at least Fout; otherwise nothing is entered and MXX
            ' stays 0.
            If Fin < Fout Then
            Else
                ASTEP()
            End If
            Beep()
        End Sub

        ''' <summary>
        ''' Forward step: FMAX leaves the best candidate in IP, and if its F is below Fin the
        ''' recursion unwinds; ASTEP and RSTEP call each other, so call depth grows with the number
        ''' of steps.
        ''' </summary>
        Private Sub ASTEP()
            MODE = 1
            FMAX()
            If FF < Fin Then
                Exit Sub
            End If
            ENTER()
            STEPPRN()
            If METHOD = 1 Then
                RSTEP()
            ElseIf METHOD = 2 Then
                ASTEP()
            Else
                GoTo Label21000
            End If
            If MXX = NX Then
                Exit Sub
            End If
Label21000:
        End Sub

        ''' <summary>
        ''' Backward step: removes the selected variable with the smallest F while that F is at most
        ''' Fout, recursing for further removals, then tries another entry through ASTEP.
        ''' </summary>
        Private Sub RSTEP()
            MODE = 2
            FMIN()
            If FF > Fout Then
            Else
                [remove]()
                STEPPRN()
                RSTEP()
            End If
            If MXX = 0 Then
                Exit Sub
            End If
            If METHOD = 1 Then
                ASTEP()
            End If
            If METHOD = 3 And MXX = NX Then
            End If

        End Sub

        ''' <summary>
        ''' Moves IP to the last selected slot and shrinks MXX so it becomes a candidate; sweeping
        ''' on IP a second time reverses the sweep that entered it.
        ''' </summary>
        Private Sub [remove]()
            CHANGEMXREMOVE()
            MXX = MXX - 1
            BEATON()
            NSTEP = NSTEP + 1
        End Sub

        Private Sub CHANGEMXREMOVE()
            If MX(CInt(MXX)) = IP Then
                Exit Sub
            End If
            For i = 1 To CInt(MXX - 1)
                If MX(i) = IP Then
                    GoTo Found
                End If

            Next
            Debugger.Break()
Found:
            ' Shifts IP to slot MXX by adjacent swaps, keeping the others' order; selected [2, 5,
            ' 7] with IP 2 become [5, 2, 7], then [5, 7, 2].
            For j = i To MXX - 1
                SWAP = MX(j)
                MX(j) = MX(j + 1)
                MX(j + 1) = SWAP
            Next
        End Sub

        Private Sub FMAX()
            ' The very low sentinel makes ASTEP stop when no candidates remain.
            FF = -0.1 * 10 ^ 21
            If MXX = NX Then
                Exit Sub
            End If
            For i = CInt(MXX) + 1 To CInt(NX)
                ii = CShort(MX(i))
                ' Computes r² / (1 - r²), r² being the squared partial correlation with the
                ' target; with all diagonals 1 and r = 0.6 this is 1 / 0.36 - 1 = 1.778, inverted
                ' to 0.5625.
                F = RHO(ii, ii) * RHO(IY, IY) / System.Math.Pow(RHO(IY, ii), 2.0) - 1.0
                F = 1 / F
                If F > FF Then
                    FF = F
                    IP = ii
                End If
            Next
            ' Scales by the residual degrees of freedom after entry; with NC = 20 and MXX = 0 the
            ' 0.5625 above gives FF = 18 * 0.5625 = 10.125.
            FF = (NC - MXX - 2) * FF
        End Sub

        Private Sub FMIN()
            FF = 0.1 * 10 ^ 21
            If MXX = 0 Then
                Exit Sub
            End If
            For i = 1 To CInt(MXX)
                ii = CShort(MX(i))
                ' After entering that single variable the sweep gives RHO(ii, ii) = 1, RHO(IY, IY)
                ' = 0.64 and RHO(ii, IY) = 0.6, so F = 0.36 / 0.64 = 0.5625, and (20 - 1 - 1) *
                ' 0.5625 = 10.125 matches its F to enter.
                F = (System.Math.Pow(RHO(ii, IY), 2)) / (RHO(ii, ii) * RHO(IY, IY))
                If F < FF Then
                    FF = F
                    IP = ii
                End If
            Next
            FF = (NC - MXX - 1) * FF
        End Sub

        Private Sub ENTER()
            ' MXX is raised first so CHENGEMXENTER moves IP into the new last selected slot.
            MXX = MXX + 1
            CHENGEMXENTER()
            BEATON()
            If MXX = NX Then
                ' With every candidate in, RHO(IY, IY) over the residual degrees of freedom is the
                ' full model's error mean square in correlation units, which STEPPRN divides by
                ' for Cp.
                CPDEN = RHO(IY, IY) / (CDbl(NC) - NX - 1)
                CPSTAT = -1
            End If
            NSTEP = NSTEP + 1
        End Sub

        Private Sub CHENGEMXENTER()
            If MX(CInt(MXX)) = IP Then
                Exit Sub
            End If
            For i = CInt(MXX + 1) To CInt(NX)
                If MX(i) = IP Then
                    GoTo Found
                End If
            Next
            Debugger.Break()
Found:
            ' Bubbles IP down to slot MXX; with MX = [1, 2, 3, 4], MXX = 1 and IP = 3, the swaps
            ' give [1, 3, 2, 4] then [3, 1, 2, 4].
            For j = i To CInt(MXX + 1) Step -1
                SWAP = MX(j)
                MX(j) = MX(j - 1)
                MX(j - 1) = SWAP
            Next
        End Sub

        ''' <summary>
        ''' Sweeps RHO on pivot IP over every index in IX, target included, so the selected
        ''' variables' rows hold standardized regression coefficients and RHO(IY, IY) the
        ''' unexplained share.
        ''' </summary>
        Private Sub BEATON()
            AP = RHO(IP, IP)
            If Math.Abs(AP) < TLEVEL Then
            End If
            ' All non-pivot cells are updated first because this formula reads the pivot row and
            ' column before they are rescaled.
            For i = 0 To CInt(NX)
                ii = CShort(IX(i))
                If ii <> IP Then
                    For j = 0 To CInt(NX)
                        jj = CShort(IX(j))
                        If jj <> IP Then
                            RHO(ii, jj) = RHO(ii, jj) - RHO(ii, IP) * RHO(IP, jj) / AP
                        End If

                    Next
                End If
            Next
            For i = 0 To CInt(NX)
                ii = CShort(IX(i))
                RHO(IP, ii) = RHO(IP, ii) / AP
                RHO(ii, IP) = (-RHO(ii, IP)) / AP
            Next
            ' The second loop also passed the pivot cell, so its diagonal is overwritten here with
            ' the inverse of the old pivot.
            RHO(IP, IP) = 1.0 / AP
        End Sub

        Private Sub STEPPRN()
            If MXX > 0 Then
                If NOXTX = 0 Then
                    NPAGE = 0
                    LP = 7
                    For ISS = 1 To CShort(NX + 1) Step LP
                        NPAGE = NPAGE + 1

                        IE = CShort(ISS + LP - 1)
                        If IE > NX + 1 Then
                            IE = CShort(NX + 1)
                        End If
                        LD = (IE - ISS + 1) * 9 + 4
                        If ISS <= MXX And MXX <= IE Then
                            LD = LD + 3
                        End If
                        If ISS <= MXX + 1 And MXX + 1 <= IE Then
                            LD = LD + 3
                        End If
                        If NX + 1 <= LP Then

                        End If

                        For IP = ISS To IE
                            If IP <= MXX Then
                                IIP = IP
                            ElseIf IP = MXX + 1 Then
                                IIP = 0.0
                            Else
                                IIP = CDbl(IP - 1)
                            End If
                            If IP = MXX Or IP = MXX + 1 Then
                            End If
                        Next
                        JP1 = 1
                        JP2 = MXX
                        Label26090()
                        JP1 = 0
                        JP2 = 0
                        Label26090()
                        JP1 = MXX + 1
                        JP2 = NX
                        Label26090()
                    Next
                End If
                ' Because the matrix is standardized, RHOY times the total sum of squares SSY
                ' gives the residual sum of squares used below.
                RHOY = RHO(IY, IY)
                VY = VARIANCE(IY)
                SSY = VY * (NC - 1)
                RSQUARE = 1.0 - RHOY
                R = System.Math.Sqrt(RSQUARE)
                ' Gaussian log-likelihood AIC; the penalty counts MXX slopes plus the intercept
                ' and error variance.
                AIC = NC * (System.Math.Log(6.283185307) + 1.0 + System.Math.Log(RHOY * SSY / NC)) + 2.0 * (MXX + 2)
                If CPSTAT <> 0 Then
                    ' Both residual terms are in correlation units, so Cp needs no rescaling by
                    ' SSY.
                    Cp = RHOY / CPDEN + 2.0 * (MXX + 1) - CDbl(NC)
                End If
                W1 = RSQUARE * SSY
                W2 = RSQUARE * (NC - MXX - 1) / (MXX * RHOY)
                W1 = RHOY * SSY
                W = 0
                SEB0 = 0
                Z = 0
                For i = 1 To CInt(MXX)
                    ii = CShort(MX(i))
                    NumberX(Z) = CStr(ii)
                    Z += CShort(1)
                    ' Converts the standardized coefficient to raw units by multiplying by SD of
                    ' the target over SD of the variable.
                    BETA(i) = RHO(ii, IY) / System.Math.Sqrt(VARIANCE(ii) / VY)
                    W = W + AVERAGE(ii) * BETA(i)
                    ' RHO(ii, ii) is now the inverse-matrix diagonal, so this times the residual
                    ' mean square gives the standardized coefficient's variance, rescaled to raw
                    ' units on the next line.
                    SES = RHO(ii, ii) * RHOY / (NC - MXX - 1)
                    SEB = SES * VY / VARIANCE(ii)
                    SEB0 = SEB0 + AVERAGE(ii) ^ 2 * SEB
                Next
                ' Intercept: target mean minus the sum of each variable's mean times its
                ' coefficient.
                BETA(0) = AVERAGE(IY) - W
                SEB = 0.0#
                ' Adds the cross terms for each pair of selected variables once, with k before j,
                ' doubled for the symmetric pair.
                For K = 1.0# To MXX - 1
                    kk = MX(CInt(K))
                    WA = AVERAGE(CInt(kk))
                    WV = VARIANCE(CInt(kk))
                    For j = CInt(K + 1) To CInt(MXX)
                        jj = CShort(MX(j))
                        SEB = SEB + 2.0 * RHO(jj, CInt(kk)) * WA * AVERAGE(jj) / System.Math.Sqrt(WV * VARIANCE(jj))
                    Next
                Next
                SEB0 = System.Math.Sqrt(SEB0 + (SEB + CDbl(NC - 1) / CDbl(NC)) * VY * RHOY / (NC - MXX - 1))
            End If
        End Sub


        ''' <summary>
        ''' Maps display position IP to a model slot: positions up to MXX are selected variables,
        ''' MXX + 1 is slot 0 (the target), and later positions shift back by one; W is then clamped
        ''' to the range -10000 to 99999.999.
        ''' </summary>
        Private Sub Label26090()
            For JP = CShort(JP1) To CShort(JP2)
                For IP = ISS To IE
                    If IP <= MXX Then
                        IIP = IP
                    ElseIf IP = MXX + 1 Then
                        IIP = 0.0
                    Else
                        IIP = CDbl(IP - 1)
                    End If
                    W = RHO(CInt(MX(CInt(IIP))), CInt(MX(JP)))
                    If W >= 0.1 * 10 ^ 6 Then W = 0.99999999 * 10 ^ 5
                    If W <= -10000 Then W = -10000
                    If IP = MXX Or IP = MXX + 1 Then
                    End If
                Next
            Next
        End Sub

    End Class
End Namespace
