' Handles the calculator form's number-format toggles and its formula mode. The DMS and e/f
' buttons rewrite the text in tbNum, and the DMS button first saves the value into the current X
' slot so that a second press can restore it. In formula mode, the operator handlers take the tail
' of tbFormula and run it through FormulaExe's stages in a fixed order: FmDFunc, then FmDmdm, then
' FmDas. They store the result in an XValues slot picked by nx1Up and ResultXnSet, then splice
' that slot's Xnn name back into the formula. _zIndex and _zValues are working state shared with
' FormulaExe, and they are set again before each evaluation.
Partial Public Class EBigCalculator
    Inherits System.Windows.Forms.Form

#Region "Memory Informations"
#End Region
#Region "================= Numeric Processes ================"
#Region "-------- Conversion between DM,DMS-------------"
    ''' <summary>
    ''' Toggles tbNum between decimal degrees and degrees-minutes-seconds. It acts only outside edit
    ''' mode, on non-empty text without the error marker. In formula mode it acts only once lbIR
    ''' shows a result. Example: "10.755" splits into 10 and 0.755. Then 0.755 × 60 = 45.3 gives 45
    ''' minutes, and 0.3 × 60 = 18 gives the seconds, so the text becomes roughly "10ﾟ_ 45'_18",
    ''' where Str$ adds the space before the minutes.
    ''' </summary>
    Private Sub cmbDMS_Click(sender As Object, e As EventArgs) Handles cmbDMS.Click
        Dim kx, i As Short
        Dim Num0 As String
        Dim nd, ns As String
        Dim nN As Double
        Dim Num, rNum, wrNum As New XGFloat(Nsize)

        If Strings.Right(cmbBack.Tag, 4) <> "Edit" Then
            Num0 = tbNum.Text
            If (lbMode.Text = "数式計算" And Strings.Left(lbIR.Text, 4) <> "計算結果") = False Then
                If Not InStr(1, Num0, "正常値でない") > 0 Then
                    If Num0 <> "" Then
                        ' A degree mark means the text is already in DMS form. The decimal value
                        ' is not parsed back from it but restored from the X slot named by the
                        ' last two characters of lbX.
                        If InStr(1, Num0, "ﾟ") Then          '[DMS]->[DM]
                            kx = Val(Strings.Right(lbX.Text, 2))
                            tbNum.Text = BaseFunc.SjToMj_X2C(XValues(kx))
                            lbIR.Text = Replace(lbIR.Text, " [DMS]", "", 1, -1, vbBinaryCompare)
                            Exit Sub
                        End If
                        ' Exponent text is first turned into fixed notation by cmbFE_Click. If
                        ' that refuses because the digits would exceed Ksize, the "e" remains and
                        ' the conversion is abandoned.
                        If InStr(1, Num0, "e") Then       '[DM]->[DMS]
                            cmbFE_Click(Nothing, Nothing)
                            Num0 = tbNum.Text
                            If InStr(1, Num0, "e") Then
                                MsgBoxBC("絶対値が範囲外のため度分秒への変換ができません", vbOKOnly, "度分秒への変換")
                                Exit Sub
                            End If
                        End If
                        ' With no point, i is set just past the end and ".0" is appended, so the
                        ' fraction is 0 and the whole text is the integer part.
                        i = InStr(1, Num0, ".")
                        If i = 0 Then
                            i = Len(Num0) + 1
                            Num0 = Num0 + ".0"
                        End If
                        ' Only the fraction goes through XGFloat arithmetic; the integer degrees
                        ' stay as text in Num0.
                        Num = BaseFunc.MjToSj_C2X("0." + Mid(Num0, i + 1))
                        Num0 = Strings.Left(Num0, i - 1)
                        wrNum.ReSet(Nsize, 1, 0, 60)
                        BaseFunc.Functs("*", Num, wrNum, Num)
                        ' Minutes are the whole part of fraction × 60, read from the first
                        ' mantissa element scaled by the exponent. Subtracting them leaves the
                        ' remainder that becomes seconds after a second multiply by 60.
                        nN = Fix(Num.Mantissa(0) * 10 ^ Num.Exponent)
                        ns = Str$(nN)
                        rNum.ReSet(Nsize, 1, 0, nN)
                        BaseFunc.Functs("-", Num, rNum, Num)
                        BaseFunc.Functs("*", Num, wrNum, Num)
                        nd = BaseFunc.SjToMj_X2C(Num)
                        i = Len(nd)
                        While Strings.Right(nd, 1) = "0"    '=> Rounded Unit Fig.
                            i = i - 1
                            nd = Strings.Left(nd, i)
                        End While

                        Num0 = Num0 + "ﾟ_" + ns + "'_" + nd
                        kx = Val(Strings.Right(lbX.Text, 2))
                        ' The value is stored into the slot before the display changes, so the
                        ' degree-mark branch above has the number to restore. NumBox also relabels
                        ' the current slot.
                        If XValues(kx).Flags = 1 Or lbIR.Text = "Input" Then XValues(kx) = NumBox()
                        tbNum.Text = Num0
                        lbIR.Text = lbIR.Text + " [DMS]"
                    End If
                End If
            End If
        End If
    End Sub
#End Region
#Region "----- Rounding Process at e,f -----"
    ''' <summary>
    ''' Toggles tbNum between fixed (f) and exponent (e) notation as text only, without XGFloat. It
    ''' refuses error text, DMS text and formula mode before a result. Spaces and line breaks are
    ''' dropped first.
    ''' </summary>
    Private Sub cmbFE_Click(sender As Object, ee As EventArgs) Handles cmbFE.Click
        Dim i, l, ssgd As Short
        Dim nFE As Long
        Dim Num0 As String
        Dim nnum As String

        Num0 = tbNum.Text
        If InStr(1, Num0, "正常値でない") Then Exit Sub
        If InStr(1, Num0, "ﾟ") Then Exit Sub
        If (lbMode.Text = "数式計算" And Strings.Left(lbIR.Text, 4) <> "計算結果") = True Then Exit Sub
        l = Len(Num0)
        nnum = Num0
        Num0 = ""
        For i = 1 To l
            Dim ns = Mid(nnum, i, 1)
            If ns <> " " And ns <> vbCr And ns <> vbLf Then Num0 = Num0 + ns
        Next i
        If Num0 = "" Then Exit Sub
        l = InStr(1, Num0, "e")
        ssgd = 1
        If Strings.Left(Num0, 1) = "-" Then ssgd = 2
        ' f to e: l ends as the count of integer characters, sign included, minus the leading
        ' zeros removed. Example "123.45": the point is at 4, the digits are "12345" and l = 3,
        ' giving "1.2345e2". For "0.012" the digits are "0012" and l = 1; two leading zeros take
        ' it to -1, giving "1.2e-2".
        If l = 0 Then                                       'f-fomat->
            i = InStr(1, Num0, ".")
            Num0 = Replace(Num0, ".", "")
            l = Len(Num0)
            If i Then l = i - 1
            While Mid(Num0, ssgd, 1) = "0"
                Num0 = Strings.Left(Num0, ssgd - 1) + Mid(Num0, ssgd + 1)
                l = l - 1
            End While
            ' Zero has no digit left to put before the point, so it stays as it is.
            If Mid(Num0, ssgd) = "" Then Exit Sub
            i = Len(Num0)
            While Strings.Right(Num0, 1) = "0"              '=> Rounded Unit Fig.
                i = i - 1
                Num0 = Strings.Left(Num0, i)
            End While
            Num0 = Strings.Left(Num0, ssgd) + "." + Mid(Num0, ssgd + 1) + "e" +
                CStr(l - ssgd)
            tbNum.Text = Num0
            Exit Sub
        End If

        '-------------< e-fomat-> f-format >------------------
        nFE = Val(Mid(Num0, l + 1))
        ' With nFE holding the exponent, Num0 keeps only the mantissa. i becomes the characters
        ' before the point, sign included, and l the character count without the point.
        Num0 = Strings.Left(Num0, l - 1)
        l = Len(Num0)
        i = InStr(1, Num0, ".")
        If i = 0 Then
            i = l
        Else
            Num0 = Replace(Num0, ".", "")
            i = i - 1
            l = l - 1
        End If


        ' Gives up and leaves the text unchanged when the integer or fractional part would be
        ' longer than Ksize + 1 characters. cmbDMS_Click relies on the remaining "e" to detect
        ' this.
        If i + nFE > Ksize + 1 Or l - i - nFE > Ksize + 1 Then Exit Sub
        ' For a positive exponent, l becomes the zeros still needed after the last digit. "1.5e3"
        ' has digits "15", i = 1 and l = 3 - 2 + 1 = 2, giving "1500.". "1.2345e2" gives l = -2,
        ' so the point moves to after i + nFE = 3 characters: "123.45".
        If nFE > 0 Then
            l = nFE - l + i
            If l >= 0 Then
                Dim smF As String = New String("0", l)
                Num0 = Num0 + smF + "."
            Else
                Num0 = Strings.Left(Num0, i + nFE) + "." + Mid(Num0, i + nFE + 1)
            End If
        Else
            ' i counts a leading "-", so l counts the zeros after "0." from the first digit. For
            ' example, "-1.25e-2" gives i = 2 and l = 1: "-0.0125". An exponent of zero gives
            ' l < 0 and takes the Else branch, which puts the point back after i characters.
            l = -nFE - i + ssgd - 1
            If l >= 0 Then
                Dim smF As String = New String("0", l)
                Num0 = Strings.Left(Num0, ssgd - 1) + "0." + smF + Mid(Num0, ssgd)
            Else
                Num0 = Strings.Left(Num0, i + nFE) + "." + Mid(Num0, i + nFE + 1)
            End If
        End If
        tbNum.Text = Num0
    End Sub
#End Region
#End Region
#Region "Formula Process"
#Region "----------- Top level of Formula Input ------------"
    ''' <summary>
    ''' Handles a binary operator c in formula mode and does nothing on an empty formula. ca selects
    ''' how much pending text is collapsed first. "c2a" evaluates everything after the last "("
    ''' through all three stages. "c2b" evaluates only what follows the last "(", "+" or "-", and
    ''' runs just FmDFunc and FmDmdm. Any other ca only appends c. On success the evaluated text is
    ''' replaced by the new Xnn name and c is appended.
    ''' </summary>
    Sub cmbCal2(ByVal c As String, ByVal ca As String)                'Calc2
        Dim i, k, n As Short
        Dim nTr, Formla, nFormla As String

        If tbFormula.Text <> "" Then
            _zIndex = 0
            ' The last space-separated token is classified by FormulaExe.FmPickUp; type 2 is the
            ' kind the other handlers replace with an Xnn name.
            n = UBound(Split(tbFormula.Text, " "))
            nTr = Split(tbFormula.Text, " ")(n)
            n = FormulaExe.FmPickUp(nTr)
            ' When the formula ends in another kind of token, "c2a" cuts it off along with the
            ' space before it and carries on with n = 2. The other modes replace that token with
            ' c, so a second operator key overwrites the first.
            If n <> 2 Then
                n = InStrRev(tbFormula.Text, nTr)
                If ca = "c2a" Then
                    tbFormula.Text = Strings.Left(tbFormula.Text, n - 2)
                    n = 2
                Else
                    tbFormula.Text = Strings.Left(tbFormula.Text, n - 1) + c
                    Exit Sub
                End If
            End If
            If ca = "c2a" Then
                i = InStrRev(tbFormula.Text, "(")
                Formla = Mid(tbFormula.Text, i + 1)
                If Formla = "" Then Exit Sub
                ' A tail of exactly four characters, such as " X05", is a single operand and needs
                ' no evaluation. The current slot is refreshed from tbNum if its Flags is 1, and c
                ' is appended.
                If n = 2 And Len(Formla) = 4 Then
                    If XValues(_currentXIndex).Flags = 1 Then XValues(_currentXIndex) = NumBox()
                    tbFormula.Text = tbFormula.Text + " " + c
                    lbIR.Text = "Next Input"
                    Exit Sub
                End If
                nFormla = Formla

                If XValues(_currentXIndex).Flags = 1 Then XValues(_currentXIndex) = NumBox()
                i = FormulaExe.FmDFunc(nFormla, MemoAE, XValues, _zIndex, _zValues)
                If i = 0 Then
                    i = FormulaExe.FmDmdm(nFormla, MemoAE, XValues, _zIndex, _zValues)
                    If i = 0 Then
                        i = FormulaExe.FmDas(nFormla, MemoAE, XValues, _zIndex, _zValues)
                        If i = 0 Then
                            ' nx1Up must run before ResultXnSet, which writes into the slot nx1Up
                            ' has just chosen.
                            nx1Up()
                            ResultXnSet(Formla)
                            tbFormula.Text = Replace(tbFormula.Text, Formla, " " +
                                                     lbX.Text) + " " + c
                            Exit Sub
                        End If
                    End If
                End If
            ElseIf ca = "c2b" Then
                i = InStrRev(tbFormula.Text, "(")
                k = InStrRev(tbFormula.Text, "+")
                If k > i Then i = k
                k = InStrRev(tbFormula.Text, "-")
                If k > i Then i = k
                Formla = Mid(tbFormula.Text, i + 1)
                If n = 2 And Len(Formla) = 4 Then
                    If XValues(_currentXIndex).Flags = 1 Then XValues(_currentXIndex) = NumBox()
                    tbFormula.Text = tbFormula.Text + " " + c
                    lbX.Text = "X" + Strings.Right("0" & _currentXIndex, 2)
                    lbIR.Text = "Next Input"
                    Exit Sub
                End If
                nFormla = Formla
                If XValues(_currentXIndex).Flags = 1 Then XValues(_currentXIndex) = NumBox()
                i = FormulaExe.FmDFunc(nFormla, MemoAE, XValues, _zIndex, _zValues)
                If i = 0 Then
                    i = FormulaExe.FmDmdm(nFormla, MemoAE, XValues, _zIndex, _zValues)
                    If i = 0 Then
                        nx1Up()
                        ResultXnSet(Formla)
                        tbFormula.Text = Replace(tbFormula.Text, Formla, " " + lbX.Text) + " " + c
                        Exit Sub
                    End If
                End If
            Else
                If XValues(_currentXIndex).Flags = 1 Then XValues(_currentXIndex) = NumBox()
                tbFormula.Text = tbFormula.Text + " " + c
                lbX.Text = "X" + Strings.Right("0" & _currentXIndex, 2)
                lbIR.Text = "Next Input"
                Exit Sub
            End If
            ' Reached only when a stage returned nonzero. The slot gets Flags 1, lbX.Tag marks the
            ' error and focus moves back to the number box.
            XValues(_currentXIndex).Flags = 1
            lbX.Tag = "Err."
            tbFormula.Focus()
            tbNum.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Applies the one-operand function c to the operand at the end of the formula, and acts only
    ''' if that last token is of FmPickUp type 2. "c1a" builds the text as operand then c; the other
    ''' modes build c then operand. "c1pa" with the inverse box ticked appends "-1" to c and clears
    ''' the box. Only FmDFunc is run.
    ''' </summary>
    Sub cmbCal1(ByVal c As String, ByVal ca As String)                'Calc1
        Dim i As Short
        Dim nFormula, Formla As String

        If tbFormula.Text <> "" Then
            _zIndex = 0
            i = UBound(Split(tbFormula.Text, " "))
            nFormula = Split(tbFormula.Text, " ")(i)
            i = FormulaExe.FmPickUp(nFormula)
            If i = 2 Then
                If ca = "c1a" Then
                    Formla = " " + lbX.Text + " " + c
                    nFormula = Formla
                    If XValues(_currentXIndex).Flags = 1 Then XValues(_currentXIndex) = NumBox()
                    i = FormulaExe.FmDFunc(nFormula, MemoAE, XValues, _zIndex, _zValues)
                    If i <> 0 Then GoTo ErrRtn
                    nx1Up()
                    ResultXnSet(Formla)
                Else
                    nFormula = ""
                    If ca = "c1pa" And cbInverse.Checked = True Then
                        nFormula = "-1"
                        cbInverse.Checked = False
                    End If
                    Formla = " " + c + nFormula + " " + lbX.Text
                    nFormula = Formla
                    If XValues(_currentXIndex).Flags = 1 Then XValues(_currentXIndex) = NumBox()
                    i = FormulaExe.FmDFunc(nFormula, MemoAE, XValues, _zIndex, _zValues)
                    If i <> 0 Then GoTo ErrRtn
                    nx1Up()
                    ResultXnSet(Formla)
                End If
                lbX.Text = "X" + Strings.Right("0" & _currentXIndex, 2)
                i = UBound(Split(tbFormula.Text, " "))
                nFormula = Split(tbFormula.Text, " ")(i)
                ' The result's Xnn name takes the place of the operand token, or is appended if
                ' the formula no longer ends in one.
                If FormulaExe.FmPickUp(nFormula) = 2 Then
                    tbFormula.Text = Replace(tbFormula.Text, nFormula, lbX.Text)
                Else
                    tbFormula.Text = tbFormula.Text + " " + lbX.Text
                End If
                Exit Sub
ErrRtn:
                XValues(_currentXIndex).Flags = 1
                lbX.Tag = "Err."
                tbFormula.Focus()
                tbNum.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Closes parentheses and evaluates. "cep" appends c when the last token is neither type 2 nor
    ''' 11, and otherwise does nothing. The other modes do nothing when the last token is type 3, 4
    ''' or 5. "cea" closes the innermost "(" and evaluates back to whichever comes later: the
    ''' previous "(" or the latest "+" or "-" before the innermost one. Any other mode appends one "
    ''' )" for each "(" in the text and evaluates the whole formula.
    ''' </summary>
    Sub cmbCalce(ByVal c As String, ByVal ca As String)                'Calce
        Dim k, l, n, nn As Short
        Dim nx1, nx2 As Short
        Dim Formla As String
        Dim Zs(100) As String

        If ca = "cep" Then
            l = UBound(Split(tbFormula.Text, " "))
            l = FormulaExe.FmPickUp(Split(tbFormula.Text, " ")(l))
            If l <> 2 And l <> 11 Then
                tbFormula.Text = tbFormula.Text + " " + c
                Exit Sub
            End If
        ElseIf tbFormula.Text <> "" Then
            l = UBound(Split(tbFormula.Text, " "))
            l = FormulaExe.FmPickUp(Split(tbFormula.Text, " ")(l))
            If l <> 3 And l <> 4 And l <> 5 Then
                If ca = "cea" Then
                    l = InStrRev(tbFormula.Text, "(")
                    If l = 0 Then Exit Sub
                    nx2 = InStrRev(tbFormula.Text, "+", l)
                    nx1 = InStrRev(tbFormula.Text, "-", l)
                    l = InStrRev(tbFormula.Text, "(", l - 1)
                    If nx1 > nx2 Then nx2 = nx1
                    If nx2 > l Then l = nx2
                    tbFormula.Text = tbFormula.Text + " )"
                    Formla = Mid(tbFormula.Text, l + 1)
                    ' FmCheck splits the text into sub-expressions Zs(0..nn), and _zIndex starts
                    ' at nn. After each sub-expression's stages, the value at _zValues(_zIndex -
                    ' 1) is copied down into _zValues(n).
                    FormulaExe.FmCheck(Formla, Zs, nn)
                    _zIndex = nn
                    If XValues(_currentXIndex).Flags = 1 Then XValues(_currentXIndex) = NumBox()
                    For n = 0 To nn
                        l = FormulaExe.FmDFunc(Zs(n), MemoAE, XValues, _zIndex, _zValues)
                        If l <> 0 Then GoTo ErrRtn
                        l = FormulaExe.FmDmdm(Zs(n), MemoAE, XValues, _zIndex, _zValues)
                        If l <> 0 Then GoTo ErrRtn
                        l = FormulaExe.FmDas(Zs(n), MemoAE, XValues, _zIndex, _zValues)
                        If l <> 0 Then GoTo ErrRtn
                        _zValues(n) = _zValues(_zIndex - 1)
                    Next n
                    nx1Up()
                    ResultXnSet(Formla)
                    tbFormula.Text = Replace(tbFormula.Text, Formla, " " + lbX.Text)
                    Exit Sub
                End If
                k = 0
                Do
                    k = InStr(k + 1, tbFormula.Text, "(")
                    If k <> 0 Then tbFormula.Text = tbFormula.Text + " )"
                Loop While k > 0
                Formla = tbFormula.Text
                FormulaExe.FmCheck(Formla, Zs, nn)
                _zIndex = nn
                If XValues(_currentXIndex).Flags = 1 Then XValues(_currentXIndex) = NumBox()
                For n = 0 To nn
                    l = FormulaExe.FmDFunc(Zs(n), MemoAE, XValues, _zIndex, _zValues)
                    If l <> 0 Then GoTo ErrRtn
                    l = FormulaExe.FmDmdm(Zs(n), MemoAE, XValues, _zIndex, _zValues)
                    If l <> 0 Then GoTo ErrRtn
                    l = FormulaExe.FmDas(Zs(n), MemoAE, XValues, _zIndex, _zValues)
                    If l <> 0 Then GoTo ErrRtn
                    _zValues(n) = _zValues(_zIndex - 1)
                Next n
                nx1Up()
                ResultXnSet(Formla)
                ' The whole formula collapses to the single result name.
                tbFormula.Text = " " + lbX.Text
                Exit Sub
ErrRtn:
                XValues(_currentXIndex).Flags = 1
                lbX.Tag = "Err."
                tbFormula.Focus()
                tbNum.Focus()
            End If
        End If
    End Sub
#End Region
#Region "------------------- Memory Controls ------------------"
    ''' <summary>
    ''' Stores the last stage result in the slot chosen by nx1Up, labels it from Formla and shows
    ''' it. lbX names the slot with two digits, so index 7 shows "X07".
    ''' </summary>
    Sub ResultXnSet(ByVal Formla As String)
        XValues(_currentXIndex) = _zValues(_zIndex - 1)
        XValueLabels(_currentXIndex) = CommonRoutine.XnStSet(Formla)
        lbIR.Text = "= " + Formla
        lbX.Text = "X" + Strings.Right("0" & _currentXIndex, 2)
        tbNum.Text = BaseFunc.SjToMj_X2C(XValues(_currentXIndex))
    End Sub
    ''' <summary>
    ''' Advances _currentXIndex to the next slot whose Flags is 1. On reaching 100 it sets Flags to
    ''' 1 for slots 0 to 100, then back to 0 for each Xnn named in tbFormula, so slots the formula
    ''' still uses are passed over, and it scans again from 0.
    ''' </summary>
    Sub nx1Up()
        Dim k As Short
        Dim n As String
Ret1:
        _currentXIndex += 1
        If _currentXIndex = 100 Then
            For k = 0 To 100
                XValues(k).Flags = 1
            Next
            k = 1
            n = tbFormula.Text
            Do
                k = InStr(k, n, "X")
                If k = 0 Then Exit Do
                ' Each "X" is read with the two characters after it as the index, and the search
                ' resumes three characters on. It ends only when InStr finds no further "X".
                XValues(Val(Mid(n, k + 1, 2))).Flags = 0
                k = k + 3
            Loop While k > 3
            _currentXIndex = 0
        End If
        If XValues(_currentXIndex).Flags <> 1 Then GoTo Ret1
    End Sub
    ''' <summary>
    ''' The Formla argument is overwritten by tbFormulaTag, and that text is what gets evaluated.
    ''' The result goes into the first slot from 0 whose Flags is 1, not the slot nx1Up would pick.
    ''' _xSteps records that slot at position _inputMax.
    ''' </summary>
    Private Sub ExecFormula(ByVal Formla As String)
        Dim n(100) As String
        Dim nn, nf As Short

        Formla = tbFormulaTag
        nf = FormulaExe.FmCheck(Formla, n, nn)
        If nf <> 0 Then GoTo ErrRtn
        _zIndex = nn
        For nf = 0 To nn
            ' Evaluation stops at the first stage that returns nonzero, no result is stored,
            ' and the formula is left for editing.
            If FormulaExe.FmDFunc(n(nf), MemoAE, XValues, _zIndex, _zValues) <> 0 Then GoTo ErrRtn
            If FormulaExe.FmDmdm(n(nf), MemoAE, XValues, _zIndex, _zValues) <> 0 Then GoTo ErrRtn
            If FormulaExe.FmDas(n(nf), MemoAE, XValues, _zIndex, _zValues) <> 0 Then GoTo ErrRtn
            _zValues(nf) = _zValues(_zIndex - 1)
        Next nf
        ' If the loop finds no such slot, nf ends at 101 and the result is dropped with a message.
        For nf = 0 To 100
            If XValues(nf).Flags = 1 Then Exit For
        Next
        If nf = 101 Then
            MsgBoxBC("変数の数が制限を越えています(<100)。", vbOKOnly, "数式モードの変数入力中")
            Exit Sub
        End If
        _currentXIndex = nf
        XValues(_currentXIndex) = _zValues(_zIndex - 1)
        XValueLabels(_currentXIndex) = CommonRoutine.XnStSet(tbFormula.Text)
        _inputMax += 1
        _xSteps(_inputMax) = _currentXIndex

        lbIR.Text = "計算結果（次[C]で新規、[Exec]で式を見直して繰り返し）"
        lbX.Text = "X" + Strings.Right("0" & _currentXIndex, 2)
        tbNum.Text = BaseFunc.SjToMj_X2C(XValues(_currentXIndex))
        Exit Sub
ErrRtn:
        ' On failure the display is cleared and the status returns to formula input, so tbFormula
        ' can be corrected.
        lbX.Tag = "Err."
        lbX.Text = ""
        lbIR.Text = "数式の入力中"
        tbNum.Text = ""
        tbNume.Text = ""
        tbFormula.Focus()
    End Sub
    ''' <summary>
    ''' Collects the distinct variable indices in tbFormulaTag into nxs(1..nxmax) in order of first
    ''' appearance; nxs(0) is unused. Example: "X03+X01*X03" gives nxs(1) = 3, nxs(2) = 1 and nxmax
    ''' = 2. Reaching 100 distinct indices shows a message and returns with nxmax at 100 and that
    ''' index not stored.
    ''' </summary>
    Private Sub XnnInputPrepare(ByRef nxmax As Short, ByRef nxs() As Short)
        Dim i, j, k As Short
        Dim stm As String = tbFormulaTag

        nxmax = 0
        i = 1

        Do While i > 0
            i = InStr(i, stm, "X")
            If i = 0 Then Exit Do
            i = i + 1
            k = Val(Mid(stm, i, 2))
            For j = 1 To nxmax
                ' Duplicates jump to TKB1. i already points past the "X", so the next InStr moves
                ' on.
                If k = nxs(j) Then GoTo TKB1
            Next
            nxmax += 1
            If nxmax >= 100 Then
                MsgBoxBC("数式内の変数の数が制限を越えました（<100）。", vbOKOnly,
                         "数式モードの変数入力準備")
                Exit Sub
            End If
            nxs(nxmax) = k
TKB1:
        Loop
    End Sub
#End Region
#Region "---------------- Number Box Controls -----------------"
    ''' <summary>
    ''' Parses tbNum into a value and, as a side effect, relabels the current slot from lbIR. So
    ''' XValues(_currentXIndex) = NumBox() updates the value and the label together.
    ''' </summary>
    Function NumBox() As XGFloat
        Dim NumB As XGFloat

        NumB = BaseFunc.MjToSj_C2X(tbNum.Text)
        XValueLabels(_currentXIndex) = CommonRoutine.XnStSet(lbIR.Text)
        Return NumB
    End Function
    ''' <summary>
    ''' Appends s to tbNum, starting a fresh entry first unless lbIR already reads "Input".
    ''' Sequential mode takes a new slot via TopNum; the other mode reuses the current one via
    ''' TopNum2.
    ''' </summary>
    Sub cmbNumAdd(ByVal s As String)
        If lbIR.Text <> "Input" Then
            If lbMode.Text = "逐次計算" Then
                TopNum()
            Else
                TopNum2()
            End If
        End If
        tbNum.Text = tbNum.Text + s
    End Sub
    ''' <summary>
    ''' Takes the next slot via nx1Up and drops a trailing type-2 operand token from the formula. It
    ''' then appends the new slot's Xnn name, so the typed number becomes that operand.
    ''' </summary>
    Public Sub TopNum()
        Dim i As Short
        Dim nFormula As String

        nx1Up()
        lbIR.Text = "Input"
        lbX.Text = "X" + Strings.Right("0" & _currentXIndex, 2)
        If tbFormula.Text <> "" Then
            i = UBound(Split(tbFormula.Text, " "))
            nFormula = Split(tbFormula.Text, " ")(i)
            i = FormulaExe.FmPickUp(nFormula)
            If i = 2 Then
                tbFormula.Text = Replace(tbFormula.Text, " " + nFormula, "")
            End If
        End If
        tbFormula.Text = tbFormula.Text + " " + lbX.Text
        tbNum.Text = ""
    End Sub
    Public Sub TopNum2()
        lbIR.Text = "Input"
        ' Typing over a recalled value: the slot is now held by the typed text (Flags 1).
        XValues(_currentXIndex).Flags = 1
        tbNum.Text = ""
    End Sub
#End Region
#End Region
End Class
