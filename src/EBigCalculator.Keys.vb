' Routes keyboard input for the calculator form and implements the pi, sign-change and reciprocal
' keys. The form-level KeyUp handler turns keys into calls on the calculator and memory button
' objects or on the other click handlers. It passes any keys it has not used to the KeyUp handler
' of whichever text box is not focused. The number and formula boxes each have a
' KeyDown/KeyPress/KeyUp trio that share an edit-mode flag kept in cmbBack.Tag ("nEdit" or
' "fEdit"), entered and left with Shift+Ctrl+Enter; outside edit mode, typed characters are mapped
' to calculator buttons through CharCToCBtn. The key procedures read the mode from the texts of
' lbMode and lbIR, store results in XValues and XValueLabels at the index held in the last two
' characters of lbX, and extend the last token of tbFormula.
Partial Public Class EBigCalculator

    Inherits System.Windows.Forms.Form

#Region " 大域変数定義 "
#End Region

#Region " KeyDown イベントハンドラ等 "
    Private Sub eBigCalculator_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If Not e.Alt Then
            Dim i, j As Short
            If Not e.Control Then     '正常
                ' While lbX.Tag holds "Err.", Enter (or the keypad Separator) only clears the tag
                ' and is marked handled, returning before the key can be matched to a calculator
                ' button.
                If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Separator) And (lbX.Tag = "Err.") Then
                    lbX.Tag = ""
                    e.Handled = True
                    Exit Sub
                End If

                '電卓ボタンイベント呼び出し
                For i = 0 To 12
                    ' KeyCTOCbtn holds 13 key codes in row 1 and the matching CBtnCls indices in
                    ' row 0; the first entry whose key code matches wins.
                    If e.KeyCode = KeyCTOCbtn(1, i) Then
                        j = KeyCTOCbtn(0, i)
                        ' Only the last three entries (indices 10 to 12) have a shifted meaning:
                        ' with Shift the button index moves up by 3, so an entry mapped to button
                        ' j fires button j + 3 instead.
                        If i > 9 And e.Shift Then
                            j += 3
                        End If

                        CBtnCls(j).m_CmdBtn_Click(Nothing, Nothing)
                        Exit Sub
                    End If
                Next

                If e.KeyCode = Keys.Back Then
                    cmbBack_Click(Nothing, Nothing)
                End If

                If e.KeyCode = Keys.F6 Then
                    cmbFE_Click(Nothing, Nothing)
                End If

                If e.KeyCode = Keys.F7 Then
                    cmbDMS_Click(Nothing, Nothing)
                End If

                If e.KeyCode = Keys.Escape Then
                    cmbClear_Click(Nothing, Nothing)
                End If

                If e.KeyCode = Keys.Delete Then
                    cmbClearEntry_Click(Nothing, Nothing)
                End If
            Else                       'ControlキーのHOTKEY
                If e.KeyCode = Keys.F10 Then
                    cmbMemoAllClear_Click(Nothing, Nothing)
                End If

                If e.KeyCode = Keys.Delete Then
                    cmbMemoClear_Click(Nothing, Nothing)
                End If

                If e.KeyCode = Keys.P Then
                    cmbMemoPlus_Click(Nothing, Nothing)
                End If

                If e.KeyCode = Keys.R Then
                    cmbMemoReCall_Click(Nothing, Nothing)
                End If

                ' Ctrl+A to Ctrl+E select memory buttons 0 to 4 from the key code offset (Ctrl+C:
                ' 67 - 65 = 2), and Ctrl+X selects button 5.
                If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.E) Or e.KeyCode = Keys.X Then
                    j = e.KeyCode - Keys.A
                    If e.KeyCode = Keys.X Then j = 5

                    CBtnMemoCls(j).m_CmdMemoBtn_Click(Nothing, Nothing)
                End If

                If e.KeyCode = Keys.G Then
                    電卓の形と色クリック()
                End If

                If e.KeyCode = Keys.K Then
                    計算の基本クリック()
                End If

                If e.KeyCode = Keys.H Then
                    ヘルプクリック()
                    Exit Sub
                End If
                Exit Sub
            End If

            If ((lbMode.Text = "逐次計算") Or ((lbMode.Text = "数式計算") And (lbIR.Text = "数式の入力中"))) And e.KeyCode = Keys.I And e.Shift Then
                '逆数計算のフォーカス移動
                If cbInverse.Checked = Nothing Then
                    cbInverse.Checked = True
                Else
                    cbInverse.Checked = False
                End If
                e.Handled = True
                Exit Sub
            End If

            'フォーカス位置に応じtb用KeyUp処理呼出
            If lbIR.Text = "数式の入力中" Then
                ' The key goes to the box that matches the current input state, but only when that
                ' box lacks focus, since a focused box already gets its own KeyUp event and would
                ' otherwise handle the key twice.
                If Not tbFormula.Focused Then
                    tbFormula_KeyUp(Nothing, e)
                End If
            Else
                If Not tbNum.Focused Then
                    tbNum_KeyUp(Nothing, e)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' In number edit mode, Back and Delete clear ReadOnly so the deletion can take effect; outside
    ''' edit mode every non-Alt key goes to tbTOvscNumLine.
    ''' </summary>
    Private Sub tbNum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNum.KeyDown
        If Not e.Alt Then
            If cmbBack.Tag = "nEdit" Then
                If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
                    tbNum.ReadOnly = False
                    Exit Sub
                End If
            Else
                Call tbTOvscNumLine()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Outside number edit mode, printable ASCII 33 to 122 is mapped to a calculator button when
    ''' sequential mode is active, or when formula mode is taking a number or a recalled memory.
    ''' Inside edit mode it filters which characters may be typed and clears ReadOnly only for
    ''' accepted ones; every early exit leaves ReadOnly as it was.
    ''' </summary>
    Private Sub tbNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbNum.KeyPress
        Dim i As Short
        Dim k As Short = Asc(e.KeyChar)

        If Not (cmbBack.Tag = "nEdit") Then    '通常モード
            If (lbMode.Text = "逐次計算") Or (lbMode.Text = "数式計算" And (lbIR.Text = "Input" Or Strings.Left(lbIR.Text, 15) = " Recalled Memo.")) Then
                If k >= 33 And k <= 122 Then    '検査値の範囲

                    '小文字のコードを大文字のコードへ変換
                    If k >= Asc("a") Then
                        ' Codes from "a" (97) up to 122 drop by 32 to their capitals, e.g. "p" 112
                        ' becomes "P" 80; symbols below "a" keep their code.
                        k -= 32
                    End If

                    i = CharCToCBtn(k)
                    ' CharCToCBtn gives a negative value for characters that no button uses; those
                    ' fall through with no action.
                    If i >= 0 Then    '電卓ボタン指定がある場合
                        CBtnCls(i).m_CmdBtn_Click(Nothing, Nothing)
                        Exit Sub
                    End If
                End If
            End If
        Else    'ナンバーズエディットモード
            If (lbIR.Text = "Input" Or Strings.Left(lbIR.Text, 15) = " Recalled Memo.") AndAlso (k = Asc(".") Or (k >= Asc("0") And k <= Asc("9")) Or k = Asc("+") Or k = Asc("-") Or k = Asc("E") Or k = Asc("e")) Then
                '英大文字のEは小文字のeに変換
                If k = Asc("E") Then k = Asc("e")

                ' InStr returns 0 when absent, so a second point or exponent mark is refused, as
                ' is either one at the very start of the text.
                If (k = Asc(".") And (InStr(tbNum.Text, ".") <> Nothing Or tbNum.SelectionStart = 0)) Then Exit Sub
                If (k = Asc("e") And (InStr(tbNum.Text, "e") <> Nothing Or tbNum.SelectionStart = 0)) Then Exit Sub
                ' A minus at the start is the mantissa sign and is let through.
                If k = Asc("-") And tbNum.SelectionStart = 0 Then
                    tbNum.ReadOnly = False
                    Exit Sub
                End If

                ' Any other plus or minus would be an exponent sign, which this mode refuses with
                ' a message; focus then moves to tbFormula and back to tbNum.
                If k = Asc("+") Or k = Asc("-") Then
                    Call MsgBoxBC("指数の符号変更はエディトモードを抜けてから、+/-ボタンで行ってください。", vbOKOnly, "数値欄のエディトモード")
                    tbFormula.Focus()
                    tbNum.Focus()
                    Exit Sub
                End If

                tbNum.ReadOnly = False    'ReadOnlyならOFFに切り替える。
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shift+Ctrl+Enter toggles number edit mode. Any other key outside edit mode goes to
    ''' tbTOvscNumLine, and inside it only the E rule and the refocusing rule below apply.
    ''' </summary>
    Private Sub tbNum_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNum.KeyUp
        If Not e.Alt Then
            If e.Shift And e.Control And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Separator) Then   'shift or ctrl
                If cmbBack.Tag = "nEdit" Then
                    ' Leaving edit mode restores the normal color and writability, reruns
                    ' tbNum_TextChanged on the edited text, sets the scroll bar back to 1 and sets
                    ' Flags of the current register to 1.
                    cmbBack.Tag = ""
                    tbNum.BackColor = Color.FromKnownColor(KnownColor.Window)
                    tbNum.ReadOnly = False
                    Call tbNum_TextChanged(Nothing, Nothing)
                    NumberScrollBar.Value = 1
                    XValues(_currentXIndex).Flags = 1
                Else
                    If lbIR.Text = "Input" Or (Strings.Left(lbIR.Text, 15) = " Recalled Memo.") Then
                        ' Edit mode is offered only while a number is being entered or a memory
                        ' was just recalled, and only after the user answers Yes.
                        If MsgBoxBC("数値欄のエディトモードへ移行します。" & vbLf & "キー入力のみ有効です。" & vbLf & "また、電卓ボタンショートカット機能は利用できません。" & vbLf & "このモードから抜け出るには、再度Shift+Ctrl+Enterキーを押します。", vbYesNo, "数値欄エディトモード") = vbYes Then
                            Dim i As Short
                            cmbBack.Tag = "nEdit"
                            tbNum.BackColor = Color.FromArgb(176, 248, 248)
                            lbIR.Text = "Input"
                            tbNume.Visible = False

                            '整理処理
                            Dim jk As Short
                            Dim p, q As String
                            p = tbNum.Text
                            jk = Len(p)
                            q = ""
                            ' Blanks, line feeds and carriage returns are removed so the number is
                            ' one plain run of characters, e.g. " 12" & vbCrLf & "34" becomes
                            ' "1234".
                            If jk > 0 Then
                                Dim c As String
                                For i = 1 To jk
                                    c = Mid(p, i, 1)
                                    If c <> " " And c <> vbLf And c <> vbCr Then
                                        q = q + c
                                    End If
                                Next
                            End If
                            tbNum.Text = q

                            tbFormula.Focus()
                            tbNum.Focus()
                            Call vscbNumAndldL1to35(False)
                        End If
                    End If
                End If
                Exit Sub
            End If

            If Not (cmbBack.Tag = "nEdit") Then    '非エディット状態
                Call tbTOvscNumLine()
                Exit Sub
            End If

            ' An E typed in edit mode gets an explicit plus sign, e.g. "1.5e3" becomes "1.5e+3";
            ' Replace would change every "e", but KeyPress refuses a second typed one.
            If e.KeyCode = Keys.E Then
                ' A sign already there is kept.
                If InStr(tbNum.Text, "e+") + InStr(tbNum.Text, "e-") = 0 Then tbNum.Text = Replace(tbNum.Text, "e", "e+")
                tbFormula.Focus()
                tbNum.Focus()
                Exit Sub
            End If

            ' After a key in edit mode, focus goes back to tbFormula while a formula is being
            ' entered.
            If lbIR.Text = "数式の入力中" Then
                tbFormula.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches tbNum_KeyDown for formula edit mode: only Back and Delete clear ReadOnly here.
    ''' </summary>
    Private Sub tbFormula_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFormula.KeyDown
        If Not e.Alt Then
            If lbMode.Text = "数式計算" Then
                If cmbBack.Tag = "fEdit" Then
                    If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
                        tbFormula.ReadOnly = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' During formula entry, characters map to buttons as in tbNum_KeyPress outside edit mode; in
    ''' formula edit mode every character clears ReadOnly, with no filtering.
    ''' </summary>
    Private Sub tbFormula_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbFormula.KeyPress
        Dim i As Short
        Dim k As Short = Asc(e.KeyChar)   'キーコード

        If lbMode.Text = "数式計算" And (lbIR.Text = "数式の入力中") Then
            If Not (cmbBack.Tag = "fEdit") Then
                If k >= 33 And k <= 122 Then
                    'キーが英小文字のときは、全部大文字化
                    If k >= Asc("a") Then
                        k -= 32
                    End If
                    i = CharCToCBtn(k)
                    If i >= 0 Then
                        CBtnCls(i).m_CmdBtn_Click(Nothing, Nothing)
                        Exit Sub
                    End If
                End If
            Else
                tbFormula.ReadOnly = False    'ReadOnlyならOFFに切り替える。
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shift+Ctrl+Enter toggles formula edit mode, but never in sequential mode. Leaving it only
    ''' resets the tag and color; ReadOnly is not changed here.
    ''' </summary>
    Private Sub tbFormula_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFormula.KeyUp
        If Not e.Alt Then
            If lbMode.Text = "逐次計算" Then Exit Sub
            If e.Shift And e.Control And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Separator) Then     'セパレートKeyでの数式テキストエディット停止に注意

                If cmbBack.Tag = "fEdit" Then
                    cmbBack.Tag = ""
                    tbFormula.BackColor = Color.FromKnownColor(KnownColor.Window)
                Else
                    ' Edit mode can be entered only while the formula is being typed and after the
                    ' user confirms.
                    If lbIR.Text = "数式の入力中" Then
                        If MsgBoxBC("数式欄のエディトモードへ移行します。" & vbLf & "キー入力のみ有効です。" & vbLf & "また、電卓ボタンショートカット機能は利用できません。" & vbLf & "このモードから抜け出るには、再度Shift+Ctrl+Enterキーを押します。", vbYesNo, "数式欄エディトモード") = vbYes Then
                            cmbBack.Tag = "fEdit"
                            tbFormula.BackColor = Color.FromArgb(176, 248, 248)

                            tbNum.Focus()
                            tbFormula.Focus()
                        End If
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#Region " 電卓キー押下のプロシジャ " 'CharCode に応じて 電卓ボタンのイベントサブルーチン をコールする                         '注：電卓ボタンのイベントサブルーチン から CharCode を呼ぶ工程は避けること(無限ループとなる)

    ''' <summary>
    ''' Puts pi into a register: unless a number is being typed, a new register is opened first,
    ''' then the formula gets the register name and the value from Functs is stored and shown.
    ''' </summary>
    Private Sub cmbNumPai()
        Dim i As Integer
        Dim st As String
        Dim r As New XGFloat(Nsize)   '実数部の算出器

        If Strings.Left(lbIR.Text, 5) <> "Input" Then
            Call nx1Up()
            ' The register name is "X" plus the index padded to two digits: index 7 gives "07" and
            ' so "X07", index 12 gives "012" and so "X12".
            lbX.Text = "X" + Strings.Right("0" + CStr(_currentXIndex), 2)
        End If

        lbIR.Text = "=  Pai"

        '数式テキスト出力
        i = UBound(Split(tbFormula.Text))
        ' With no blank-separated token the formula starts fresh; otherwise the last token is
        ' checked, and when FmPickUp rates it 2 it is replaced by the register name, else the name
        ' is appended after a blank.
        If i = -1 Then
            tbFormula.Text = " " + lbX.Text
        Else
            st = Split(tbFormula.Text)(i)
            If FmPickUp(st) = 2 Then
                tbFormula.Text = Replace(tbFormula.Text, st, lbX.Text)
            Else
                tbFormula.Text = tbFormula.Text + " " + lbX.Text
            End If
        End If

        ' Functs reports failure as -1; by then the formula text and labels have already been
        ' changed.
        i = Functs("Pai", r, r, r)
        If i = -1 Then
            Call MsgBoxBC("πの計算が正常に行われませんでした。", vbOKOnly, "πの計算")
            Exit Sub
        End If

        ' The target index is read back from the last two characters of lbX, e.g. "X07" gives 7.
        i = Val(Strings.Right(lbX.Text, 2))

        XValues(i) = r
        XValueLabels(i) = "Pai"

        tbNum.Text = SjToMj_X2C(r)
    End Sub

    Public Sub cmbNumPM()    '+/- Key
        If InStr(1, tbNum.Text, "正常値でない") <> Nothing Then Exit Sub
        If InStr(1, tbNum.Text, "ﾟ") <> Nothing Then    '度分秒
            Call MsgBoxBC("度分秒表示の符号逆転はできません", vbOKOnly, "符号逆転")
            Exit Sub
        End If

        If Strings.Right(lbIR.Text, 17) = ": Recalled Memo.X" Then  'X付メモリ呼び出し中
            Call MsgBoxBC("呼び出したX付変数は符号を逆転して入力できません。" & vbLf & "いったん、A～Eのメモリへ入れ、それを呼び出して符号を逆転して下さい。", vbOKOnly, "符号逆転")
            Exit Sub
        End If

        ' i is the position of "e" in the shown number, 0 when there is no exponent; the checks
        ' above refuse abnormal values, degree-minute-second displays and recalled X registers.
        Dim i As Short = InStr(1, tbNum.Text, "e")

        If lbMode.Text = "逐次計算" Then
            If lbIR.Text <> "Next Input" Then
                ' While a number is typed in sequential mode, an existing exponent has its sign
                ' flipped in place: in "1.5e+3" the "e" is at 4, the character at 5 is "+", giving
                ' "1.5e-3".
                If i <> Nothing And lbIR.Text = "Input" Then   '指数部の符号変換
                    '数値欄のKeyイベントでは表示更新されないので追加
                    If Mid(tbNum.Text, i + 1, 1) = "-" Then
                        tbNum.Text = Strings.Left(tbNum.Text, i) & "+" & Mid(tbNum.Text, i + 2)
                    Else
                        tbNum.Text = Strings.Left(tbNum.Text, i) & "-" & Mid(tbNum.Text, i + 2)
                    End If
                    Exit Sub
                End If

                ' During a calculation the sign change becomes a new register, and its label names
                ' the previous register because lbIR is built before lbX is moved to the new
                ' index.
                If Strings.Left(lbIR.Text, 5) <> "Input" Then    '直接入力中フォーカスでなければ(演算中は全て)
                    i = Val(Strings.Right(lbX.Text, 2))
                    '引数が入力バッファだった場合、符号が通常表示中の値に対して逆転しているので、
                    '入力バッファがXValuesのコピーならXValuesへ反映させることで符号が逆転しない問題を解決する。
                    If XValues(i).Flags = 1 Then
                        XValues(i) = MjToSj_C2X(tbNum.Text)
                        XValueLabels(i) = XnStSet(lbIR.Text)
                    End If

                    Call nx1Up()
                    lbIR.Text = "= - " + lbX.Text
                    lbX.Text = "X" + Strings.Right("0" + CStr(_currentXIndex), 2)

                    '数式テキスト出力
                    i = UBound(Split(tbFormula.Text))
                    Dim st As String = Split(tbFormula.Text)(i)

                    If FmPickUp(st) = 2 Then
                        tbFormula.Text = Replace(tbFormula.Text, st, lbX.Text)
                    Else
                        tbFormula.Text = tbFormula.Text + " " + lbX.Text
                    End If
                End If

                ' In this mode the text keeps a leading blank, so " 12" becomes " -12" and back. At
                ' 100 digits or less an empty line comes first, so it is passed over.
                If Strings.Left(Replace(tbNum.Text, vbCrLf, ""), 2) = " -" Then
                    tbNum.Text = " " + Mid(Replace(tbNum.Text, vbCrLf, ""), 3)
                Else
                    tbNum.Text = " -" + Mid(tbNum.Text, 2)
                End If

                i = Val(Strings.Right(lbX.Text, 2))

                ' Only a register value (Flags 0) has its stored sign negated; with Flags 1 only
                ' the text is changed here.
                If XValues(i).Flags = 0 Then    'XValues()変数の場合
                    XValues(i).Sign = -XValues(i).Sign
                End If

                XValueLabels(i) = XnStSet(lbIR.Text)
            End If
        Else    'lbMode.Text = "数式計算"
            If Strings.Left(lbIR.Text, 5) = "Input" Or Strings.Left(lbIR.Text, 15) = " Recalled Memo." Then   '指数部の符号変換
                ' In formula mode the mantissa sign is toggled when there is no exponent or a
                ' memory was recalled: " -12" loses both characters and becomes "12", while adding
                ' puts "-" before the existing text.
                If i = Nothing Or Strings.Left(lbIR.Text, 15) = " Recalled Memo." Then      '指数表示がないか、呼出メモリの場合
                    ' The empty line before a number of 100 digits or less is passed over.
                    If Strings.Left(Replace(tbNum.Text, vbCrLf, ""), 2) = " -" Then
                        tbNum.Text = Mid(Replace(tbNum.Text, vbCrLf, ""), 3)
                    Else
                        tbNum.Text = "-" + tbNum.Text
                    End If

                    i = Val(Strings.Right(lbX.Text, 2))

                    If XValues(i).Flags = 0 Then
                        XValues(i).Sign = -XValues(i).Sign
                        ' After a recall rather than typing, "(+/-)" is added to lbIR so the
                        ' stored label records the sign change.
                        If Strings.Left(lbIR.Text, 5) <> "Input" Then
                            lbIR.Text += "(+/-)"
                        End If
                        XValueLabels(i) = XnStSet(lbIR.Text)
                    End If
                Else
                    If Mid(tbNum.Text, i + 1, 1) = "-" Then    '指数部はあるが意味は変わらない
                        tbNum.Text = Strings.Left(tbNum.Text, i) & "+" & Mid(tbNum.Text, i + 2)
                    Else
                        tbNum.Text = Strings.Left(tbNum.Text, i) & "-" & Mid(tbNum.Text, i + 2)
                    End If
                End If
            Else
                ' While the formula is typed, only a trailing exponent sign is swapped: with "3e+"
                ' the length is 3, j is 2, Mid keeps "3e" and "-" is added; any other ending is
                ' left alone.
                If lbIR.Text = "数式の入力中" Then       '指数部の符号変換
                    Dim j As Short = Len(tbFormula.Text) - 1   'テキスト文字数

                    If Strings.Right(tbFormula.Text, 2) = "e+" Then
                        tbFormula.Text = Mid(tbFormula.Text, 1, j) + "-"
                    Else
                        If Strings.Right(tbFormula.Text, 2) = "e-" Then
                            tbFormula.Text = Mid(tbFormula.Text, 1, j) + "+"
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the reciprocal of the shown value. Nothing happens in "Next Input" state, for an
    ''' abnormal value or with an empty formula; degree-minute-second displays, recalled X registers
    ''' and zero are refused with a message.
    ''' </summary>
    Public Sub cmbNum1Byx()    '1/x Key
        Dim i, j As Short

        Dim r As New XGFloat(Nsize)     '計算変数
        Dim p As New XGFloat(Nsize)     '演算元数値

        If lbIR.Text <> "Next Input" Then
            If InStr(1, tbNum.Text, "正常値でない") <> Nothing Then Exit Sub
            If tbFormula.Text <> "" Then
                If InStr(1, tbNum.Text, "ﾟ") <> Nothing Then    '度分秒
                    Call MsgBoxBC("度分秒表示のときは逆数をとれません", vbOKOnly, "逆数")
                    Exit Sub
                End If

                If Strings.Right(lbIR.Text, 17) = ": Recalled Memo.X" Then  'X付メモリ呼び出し中
                    Call MsgBoxBC("呼び出したX付変数は逆数をとって入力できません。" & vbLf & "いったん、A～Eのメモリへ入れ、それを呼び出して逆数をとって下さい。", vbOKOnly, "逆数")
                    Exit Sub
                End If

                p = MjToSj_C2X(tbNum.Text)
                j = Val(Strings.Right(lbX.Text, 2))

                ' The operand is the stored register when Flags is 0, otherwise the number parsed
                ' from tbNum.
                If XValues(j).Flags = 0 Then    'XValues()変数なら
                    p = XValues(j)
                Else                   'XValues()変数でないなら
                    p = MjToSj_C2X(tbNum.Text)
                End If

                If p.Sign = 0 Then
                    Call MsgBoxBC("ゼロの逆数はとれません。", vbOKOnly, "逆数の計算")
                    Exit Sub
                End If

                If lbMode.Text = "逐次計算" Then
                    ' r is set up as the dividend 1 at the operand's precision, and Functs divides
                    ' it by p into r, so it ends up holding 1/x; -1 means failure.
                    r.ReSet(p.Precision, 1, 0, 1.0)
                    i = Functs("/", r, p, r)
                    If i = -1 Then
                        Call MsgBoxBC("逆数の計算が正常に行われませんでした。", vbOKOnly, "逆数の計算")
                        Exit Sub
                    End If

                    ' As with +/-, a calculation opens a new register whose label names the
                    ' previous one, after first copying a buffer value (Flags 1) into the old
                    ' register; while typing, "(1/x)" is only added to lbIR.
                    If Strings.Left(lbIR.Text, 5) <> "Input" Then
                        If XValues(j).Flags = 1 Then
                            XValues(j) = p
                            XValueLabels(j) = XnStSet(lbIR.Text)
                        End If
                        Call nx1Up()
                        lbIR.Text = "= 1 / " + lbX.Text
                        lbX.Text = "X" + Strings.Right("0" + CStr(_currentXIndex), 2)
                    Else
                        lbIR.Text = lbIR.Text + "(1/x)"
                    End If

                    '数式テキストの出力
                    i = UBound(Split(tbFormula.Text))
                    Dim st As String = Split(tbFormula.Text)(i)

                    If FmPickUp(st) = 2 Then
                        tbFormula.Text = Replace(tbFormula.Text, st, lbX.Text)
                    Else
                        tbFormula.Text = tbFormula.Text + " " + lbX.Text
                    End If

                    ' The index is reread from lbX because a new register may have just been
                    ' opened.
                    j = Val(Strings.Right(lbX.Text, 2))
                    XValues(j) = r

                    XValueLabels(j) = XnStSet(lbIR.Text)

                Else
                    ' In formula mode the reciprocal applies only to a number being typed or a
                    ' recalled memory, and it overwrites the same register instead of opening a
                    ' new one.
                    If Strings.Left(lbIR.Text, 5) = "Input" Or Strings.Left(lbIR.Text, 15) = " Recalled Memo." Then
                        r.ReSet(p.Precision, 1, 0, 1.0)

                        i = Functs("/", r, p, r)
                        If i = -1 Then
                            Call MsgBoxBC("逆数の計算が正常に行われませんでした。", vbOKOnly, "逆数の計算")
                            Exit Sub
                        End If

                        lbIR.Text += "(1/x)"

                        XValues(j) = r
                        XValueLabels(j) = XnStSet(lbIR.Text)
                    Else
                        Exit Sub
                    End If
                End If

                ' Both modes end by showing the result converted to display text.
                tbNum.Text = SjToMj_X2C(r)
            End If
        Else
            Exit Sub
        End If
    End Sub
#End Region

#Region " フォーム変数 "
#End Region

End Class
