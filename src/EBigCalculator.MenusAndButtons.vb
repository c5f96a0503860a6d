' Handles the calculator form's menus, its clear, back and entry buttons, its memory buttons and
' form-level keys. Every handler branches on shared label text: lbMode.Text picks sequential
' (逐次計算) or formula (数式計算) mode, and lbIR.Text records the input stage ("Input", " Recalled
' Memo.", "数式の入力中", "計算結果…"). A cmbBack.Tag ending in "Edit" blocks the editing buttons, and a
' memory button's light-green background marks it as armed. Changing the digit count sets Ksize
' and lbFigures.Text first; cmbClear_Click then derives Nsize from the label, and only after that
' are memories A–E resized to Nsize. In formula mode, repeated "cee" actions walk the variable
' list in _xSteps, fill XValues and finally call ExecFormula.
Partial Public Class EBigCalculator
    Inherits Form

    '  '=============数式計算ToolStripMenuItem.Click:数式計算モードへの変更
    Public Sub 数式計算ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 数式計算ToolStripMenuItem.Click
        ' Already in formula mode, so only a notice is shown and nothing is cleared.
        If (lbMode.Text = "数式計算") Then
            Call MsgBoxBC("ただいま、数式計算実行中です。", vbOKOnly, "計算モードの変更")
            Return
        End If
        ' Only Yes continues; No leaves the mode and all contents untouched.
        If MsgBoxBC("計算モードを数式計算モードに切り替えます。" & vbCr &
                     "数式欄に数式を記入後 Execボタンをクリックします。" & vbCr &
                     "Xと２桁の数字で表示した変数が数式内にあれば入力要求があります。" & vbCr &
                     "入力すべき変数がなければ、即計算が実行され結果が表示されます。" & vbCr &
                     "変数の入力は、対応する数を数値欄へ記入後 Execボタンをクリックします。" & vbCr &
                     "全ての変数を入力し終われば計算が実行され結果が表示されます。" & vbCr &
                     "なお、A～Eのメモリ内の数値を用いる場合は、あらかじめ保存しておきます。", vbYesNo, "計算モードの変更") = MsgBoxResult.No Then Return
        cmbEqual.Text = "Exec"
        cmbEqual.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10, FontStyle.Bold)
        tbFormula.TabStop = True
        ' The mode label must change before the clear, because cmbClear_Click reads lbMode.Text to
        ' choose its labels and to focus tbFormula.
        lbMode.Text = "数式計算"
        Call cmbClear_Click(Nothing, Nothing)               'Clear()
    End Sub
    '=============桁数指定フォームToolStripMenuItem.Click:桁数の指定
    Private Sub 桁数指定フォームToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 桁数指定フォームToolStripMenuItem.Click
        Dim SigDG As New SigDigits
        ' Any result other than OK puts the label back to Ksize, so the label again matches the
        ' digit count in use.
        If (SigDG.ShowDialog(Me, lbFigures.Text) = DialogResult.OK) Then
            Call SigDigitsChange()                                    ' 2018.8.22　挿入
        Else
            lbFigures.Text = Str(Ksize)
        End If
        ' Forms shown with ShowDialog are not disposed on close, so the dialog is disposed here.
        SigDG.Dispose()
    End Sub
    '=============SigDigitsChange:桁数の変更
    Private Sub SigDigitsChange()
        Dim i, p, q As Integer
        Dim KsizeS, ks As Integer
        ' Rounds the requested count up to a multiple of 50: 230 gives 279 - 29 = 250, 250 gives
        ' 299 - 49 = 250.
        KsizeS = Val(lbFigures.Text) + 49
        KsizeS = KsizeS - KsizeS Mod 50
        ' The rounded count equals the current one, so the label is normalised and no prompt or
        ' clear happens.
        If (KsizeS = Ksize) Then
            lbFigures.Text = Ksize
            Return
        End If

        ' "ScrolledCancel" makes this call act as a silent cancel, and the tag is cleared so that
        ' only one call is suppressed.
        If lbFigures.Tag <> "ScrolledCancel" Then
            Dim S As String = "Ａ～Ｅのメモリに保存したもの以外は失われます。"
            ' Only OK applies the change. The warning grows with size: one text for 2500 and
            ' above, another for 1500 and above.
            If (Ksize < KsizeS) Then
                Dim S2 = "この有効桁数の変更を実施する場合には計算が初期化"
                If (KsizeS >= 2500) Then
                    ks = MsgBoxBC("この有効桁数では、パソコンの性能によっては極端に計算時間が" & vbLf & "かかる場合があります。" & vbLf & S2 & "され、" & vbLf & S,
                                       vbOKCancel, "桁数の大きな電卓有効桁数")
                ElseIf (KsizeS >= 1500) Then
                    ks = MsgBoxBC("この有効桁数では、パソコンの性能によっては計算に時間がかかる" & vbLf & "場合があります。" & vbLf & "また、" & S2 & "され、" & vbLf & S,
                                       vbOKCancel, "桁数の大きな電卓有効桁数")
                Else
                    ks = MsgBoxBC("この有効桁数の変更をすると計算が初期化され、" & vbLf & S, vbOKCancel, "桁数の大きな電卓有効桁数")
                End If
            Else
                ' Shrinking uses its own warning because memories A–E will be trimmed to the
                ' smaller size.
                ks = MsgBoxBC("この有効桁数の変更をすると計算が初期化され、" & vbLf & S & vbLf &
                              "Ａ～Ｅのメモリの有効桁も新たな有効桁数に合わせて削られます。", vbOKCancel, "桁数の大きな電卓有効桁数")
            End If
        Else
            ks = MsgBoxResult.Cancel
            lbFigures.Tag = ""
        End If
        ' On cancel KsizeS reverts to Ksize, so the assignments below only refresh the label. A
        ' cancelled change that came from scrolling leaves "ScrolledCancel" behind for the next
        ' call.
        If (ks = MsgBoxResult.Cancel) Then
            KsizeS = Ksize
            If lbFigures.Tag = "Scrolled" Then lbFigures.Tag = "ScrolledCancel"
        Else
            lbFigures.Tag = ""
        End If

        Ksize = KsizeS
        ' The label must hold the new count before cmbClear_Click, which reads Ksize back from it
        ' and derives Nsize for the ReSize calls.
        lbFigures.Text = Str(KsizeS)
        If (ks = MsgBoxResult.Ok) Then
            ' The old precision is read from memory A before the clear and resize, to know which
            ' mantissa words are new.
            q = MemoAE(0).Precision
            cmbClear_Click(Nothing, Nothing)
            For i = 0 To 4
                MemoAE(i) = MemoAE(i).ReSize(Nsize)
            Next

            If (Ksize > 200) Then NumberScrollBar.Tag = True ' 2018.８.28
            ' One scroll step per 50 digits plus one: 250 digits gives 250 / 50 + 1 = 6.
            NumberScrollBar.Maximum = Ksize / 50 + 1

            ' When growing, mantissa words q+1 through Nsize of all five memories are explicitly
            ' set to zero.
            If (Nsize > q) Then
                For i = 0 To 4
                    For p = q + 1 To Nsize
                        MemoAE(i).Mantissa(p) = 0.0
                    Next
                Next
            End If
        End If
        Me.Show()
    End Sub
    '=============標準200桁に戻すToolStripMenuItem.Click:標準２００桁への変更
    Private Sub 標準200桁に戻すToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 標準200桁に戻すToolStripMenuItem.Click
        ' Compares the numeric value of the label, so text such as " 200" also counts as 200.
        If (CDbl(lbFigures.Text) = 200.0) Then
            Call MsgBoxBC("ただいま、２００桁計算実行中です。", vbOKOnly, "計算桁数の変更")
            Return
        End If
        If (MsgBoxBC("有効桁数を 200桁へ変更すると計算が初期化され、" & vbLf &
                     "Ａ～Ｅのメモリに保存したもの以外は失われます。" & vbLf &
                     "有効桁数を小さくする場合、Ａ～Ｅのメモリ内の数値の" & vbLf &
                     "有効桁数も削られて小さくなります。", vbOKCancel, "桁数の大きな電卓有効桁数") <> MsgBoxResult.Ok) Then
            Return
        End If
        ' Set before the clear so cmbClear_Click derives Ksize 200 and Nsize Fix(19.99) + 1 = 20,
        ' which ReSize then uses.
        lbFigures.Text = 200
        cmbClear_Click(Nothing, Nothing)

        For i As Short = 0 To 4
            MemoAE(i) = MemoAE(i).ReSize(Nsize)
        Next

        ' 200 / 50 + 1 gives a maximum of 5.
        NumberScrollBar.Maximum = Ksize / 50 + 1
        NumberScrollBar.Tag = False
    End Sub
    '  '=============DegreeToolStripMenuItem1.Click:角度を Degree 単位にする
    Private Sub DegreeToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DegreeToolStripMenuItem1.Click
        ' Only the label text changes; nothing else in this file stores the angle unit.
        lbAngle.Text = "Degree"
    End Sub
    '  '=============RadianToolStripMenuItem1.Click:角度を Radian 単位にする
    Private Sub RadianToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadianToolStripMenuItem1.Click
        lbAngle.Text = "Radian"
    End Sub
    '  '=============GradianToolStripMenuItem1.Click:角度を Gradian 単位にする
    Private Sub GradianToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GradianToolStripMenuItem1.Click
        lbAngle.Text = "Gradian"
    End Sub
    '  '=============ヘルプファイルを開くToolStripMenuItem.Click
    Private Sub ヘルプファイルを開くToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ヘルプの表示ToolStripMenuItem.Click
        Call CommonRoutine.HelpOpen()
    End Sub
    '  '=============バージョン情報ToolStripMenuItem.Click
    Private Sub バージョン情報ToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles バージョン情報ToolStripMenuItem.Click
        Call CommonRoutine.VersionInfo()
    End Sub
    ''' <summary>
    ''' Opens this menu's drop-down from code; no handler in this file calls it.
    ''' </summary>
    Private Sub 電卓の形と色クリック() '  2018.8.30
        電卓の形と色ToolStripMenuItem.ShowDropDown()
    End Sub
    Private Sub 計算の基本クリック() '  2018.8.30
        計算の基本ToolStripMenuItem.ShowDropDown()
    End Sub
    Private Sub ヘルプクリック()  '  2018.8.30
        ヘルプToolStripMenuItem.ShowDropDown()
    End Sub
    '  '=============eBigCalculator.Resize:フレームのリサイズ対応
    Private Sub eBigCalculator_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Dim Nheight As Short
        ' Width is clamped to at least 627 pixels on every resize.
        If (Me.Width < 627) Then Me.Width = 627                 ' 2018.8.22　追加
        ' The number box gets the height left after a fixed 305 pixels, floored at 70: height 500
        ' gives 195, height 350 gives 45 and so 70.
        Nheight = Me.Height - 305
        If (Nheight < 70) Then Nheight = 70
        tbNum.Height = Nheight
        ' Keeps tbNume 20 pixels above the bottom of the resized number area.
        tbNume.SetBounds(tbNume.Location.X, Nheight - 20, tbNume.Width, tbNume.Height)
        NumberScrollBar.Height = Nheight
        Call tbTOvscNumLine()
        ' The current visibility of L1Label is passed in so the line labels keep their state after
        ' the resize.
        Call vscbNumAndldL1to35(L1Label.Visible)
    End Sub
    '  '=============cmbClear.Click:Clear処理
    Private Sub cmbClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbClear.Click
        ' -1 means no formula variable is selected for input.
        _currentXIndex = -1
        Ksize = Val(lbFigures.Text)
        ' Nsize counts ten-digit mantissa words; the -0.01 keeps exact multiples of ten from
        ' gaining a word: 200 gives 20, 201 gives Fix(20.09) + 1 = 21.
        Nsize = Fix(Ksize / 10 - 0.01) + 1
        ' All 201 X slots are zeroed at the new size. Flags 1 is the state that recall and formula
        ' input treat as holding no value.
        For i As Short = 0 To 200
            XValues(i).ReSet(Nsize, 0, 0, 0.0)
            XValues(i).Flags = 1  ' 2021.3.19　修正
        Next
        tbNum.Text = ""
        tbNume.Text = "" ' 2021.3.20　追加 数式の字間欄クリア
        tbFormula.Text = ""

        If (lbMode.Text = "逐次計算") Then
            lbIR.Text = "（入力値　または　計算結果）"
            lbX.Text = "数値"
        Else
            lbX.Text = ""
            lbIR.Text = "数式の入力中"
        End If

        ' Disarms all three memory mode buttons so no pending memory action survives the clear.
        cmbMemoClear.BackColor = Color.FromKnownColor(KnownColor.Control)
        cmbMemoPlus.BackColor = Color.FromKnownColor(KnownColor.Control)
        cmbMemoReCall.BackColor = Color.FromKnownColor(KnownColor.Control)
        cbInverse.Checked = False
        ' Clearing the tag ends any edit mode that blocks Back, CE and button input.
        cmbBack.Tag = ""
        tbNum.BackColor = Color.FromKnownColor(KnownColor.Window)
        tbFormula.BackColor = Color.FromKnownColor(KnownColor.Window)
        Call vscbNumAndldL1to35(False)
        If (lbMode.Text = "逐次計算") Then tbNum.Focus()
        If (lbMode.Text = "数式計算") Then tbFormula.Focus()
    End Sub
    '  '=============cmbClearEntry.Click:ClearEntry処理
    Private Sub cmbClearEntry_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbClearEntry.Click
        If Strings.Right(cmbBack.Tag, 4) = "Edit" Then Return
        ' And binds tighter than Or, so this asks for confirmation when tbNum has a selection
        ' during input, or tbFormula has one during formula entry, because CE erases the whole
        ' value, not just the selection.
        If _
            tbNum.SelectionLength <> 0 And Strings.Left(lbIR.Text, 5) = "Input" Or
                            tbFormula.SelectionLength <> 0 And lbIR.Text = "数式の入力中" Then
            If MsgBoxBC("CEボタン（Delキー）は入力値全体を消去します。" & vbLf &
                        "部分的に消去する場合は入力エディトモードに入ってから行って下さい。" & vbLf &
                        "入力値全体を消去していいですか。", vbOKCancel, "入力値の消去") = MsgBoxResult.Cancel Then Return
        End If
        ' In sequential mode only a value being typed ("Input") is erased; a shown result is left
        ' alone.
        If (lbMode.Text = "逐次計算") Then
            If (lbIR.Text = "Input") Then
                tbNum.Text = ""
                tbNume.Visible = False
            End If
        ElseIf (lbIR.Text = "数式の入力中") Then
            tbFormula.Text = ""
        ElseIf Strings.Left(lbIR.Text, 5) = "Input" Or Strings.Left(lbIR.Text, 15) = " Recalled Memo." Then
            ' As when typing over a recalled value, the slot is now held by the typed text.
            TopNum2()
            tbNume.Visible = False
        End If
    End Sub
    '  '=============cmbBack.Click:Back処理
    Private Sub cmbBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbBack.Click
        Dim q As String
        Dim Nchar As Short
        ' Back does nothing in edit mode.
        If Strings.Right(cmbBack.Tag, 4) = "Edit" Then Return
        If (lbIR.Text = "Input") Then
            ' The box is rebuilt from the text after its first character, minus its last
            ' character: " 123" becomes "12".
            q = Mid(tbNum.Text, 2)
            ' A cannot-display message in the number box is never trimmed.
            If (InStr(1, q, "表示できません") <> 0) Then
                Exit Sub
            End If
            Nchar = Len(q)
            If (Nchar <> 0) Then
                tbNum.Text = Strings.Left(q, Nchar - 1)
            End If
        ElseIf (lbIR.Text = "数式の入力中") Then
            q = tbFormula.Text
            Nchar = Len(q)
            ' An empty formula is left as is.
            If Nchar = 0 Then
            Else
                tbFormula.Text = Strings.Left(q, Nchar - 1)
            End If
        End If
    End Sub
    '  '=============CmdBtn_Control:数式状態での通常の追記
    Public Sub CmdBtn_Control(ByVal CtbChar As String, ByVal CtbAct As String) ' 数式状態での通常の追記
        ' Dispatches on the action code: "n1" digits, point or e+, "nPai", "nPM", "n1Byx", and
        ' prefixes "c2", "c1", "ce"; in edit mode every action is ignored.
        If Strings.Right(cmbBack.Tag, 4) = "Edit" Then Return
        If lbMode.Text = "逐次計算" Then
            If (CtbAct = "n1") Then    ' 数字 or 小数点 or e+ 入力  か
                ' A second decimal point while typing, or a second exponent, is dropped.
                If (lbIR.Text = "Input") And (CtbChar = ".") And (InStr(1, tbNum.Text, ".") <> 0) Then Return ' 小数点入力で既に小数点がある場合は入力を受け取らない。
                If (CtbChar = "e+") And (InStr(1, tbNum.Text, "e") <> 0) Then Return ' e+入力で既にe記号がある場合は入力を受け取らない。
                Call cmbNumAdd(CtbChar)
                Return
            End If
            If CtbAct = "nPai" Then                                   ' π入力　か
                Call cmbNumPai()
                Return
            End If
            ' +/- and 1/x on an empty number box fall through and do nothing.
            If CtbAct = "nPM" Then
                If tbNum.Text <> "" Then
                    Call cmbNumPM()                             ' ＋／－入力　か
                    Return
                End If
            End If
            If CtbAct = "n1Byx" Then
                If tbNum.Text <> "" Then
                    Call cmbNum1Byx()                           ' 1/xボタンか
                    Return
                End If
            End If
            If (Strings.Left(CtbAct, 2) = "c2") Then
                Call cmbCal2(CtbChar, CtbAct)                       ' ２項演算子入力か
                Return
            End If
            If (Strings.Left(CtbAct, 2) = "c1") Then
                Call cmbCal1(CtbChar, CtbAct)                       ' １項演算子入力か
                Return
            End If
            If (Strings.Left(CtbAct, 2) = "ce") Then
                Call cmbCalce(CtbChar, CtbAct)                      ' a＋bye入力か
                Return
            End If
        Else
            If (CtbAct = "n1") Then                                   ' 数字 or 小数点入力  か
                ' In formula mode digits go to tbNum only while a variable value is being entered
                ' or recalled; during formula entry they are appended to the formula text.
                If (lbIR.Text = "Input") Or (Strings.Left(lbIR.Text, 15) = " Recalled Memo.") Then
                    If (lbIR.Text = "Input") And (CtbChar = ".") And (InStr(1, tbNum.Text, ".") <> 0) Then Return ' 小数点入力で既に小数点がある場合は入力を受け取らない。
                    If (CtbChar = "e+") And (InStr(1, tbNum.Text, "e") <> 0) Then Return ' e+入力で既にe記号がある場合は入力を受け取らない。
                    Call cmbNumAdd(CtbChar)
                    Return
                ElseIf (lbIR.Text = "数式の入力中") Then
                    tbFormula.Text = tbFormula.Text & CtbChar
                    tbFormula.Focus()                                    ' 2017.7.31 変更
                    tbFormula.SelectionStart = Len(tbFormula.Text) ' 2017.7.31 変更
                    Return
                End If

            ElseIf (CtbAct = "nPM") Then                              ' ＋／－入力　か
                ' Unlike sequential mode, +/- is also accepted on an empty number box while the
                ' formula is being typed.
                If (tbNum.Text <> "") Or (lbIR.Text = "数式の入力中") Then
                    Call cmbNumPM() : Return
                End If
            ElseIf (CtbAct = "n1Byx") Then
                If (tbNum.Text <> "") Then
                    Call cmbNum1Byx() : Return                           ' 1/xボタンか
                End If
            ElseIf (CtbAct = "cee") Then
                ' After a result, Exec returns to editing the same formula and clears the number
                ' display.
                If (Strings.Left(lbIR.Text, 4) = "計算結果") Then
                    tbNum.Text = ""
                    tbNume.Text = ""
                    lbX.Text = ""
                    lbIR.Text = "数式の入力中"
                    tbFormula.Focus()
                    tbFormula.SelectionLength = 0
                    tbFormula.SelectionStart = Len(tbFormula.Text)
                ElseIf (Strings.Left(lbIR.Text, 5) <> "Input") And (Strings.Left(lbIR.Text, 15) <> " Recalled Memo.") And (tbFormula.Text <> "") Then
                    tbFormula.Text = FormulaExe.FmArrange(tbFormula.Text, XValues)
                    XnnInputPrepare(_inputMax, _xSteps)
                    tbNum.Focus()
                    ' An _inputMax of 100 or more returns without starting input; 0 means no
                    ' variables, so the formula runs at once.
                    If (_inputMax >= 100) Then Return
                    If (_inputMax = 0) Then
                        lbIR.Text = "Input Terminated"
                        Call ExecFormula(tbFormula.Text)
                        Return
                    End If
                    ' Steps are numbered from 1; slot 5 is labelled "X05" and slot 12 "X12".
                    _xStepIndex = 1 : _currentXIndex = _xSteps(_xStepIndex)
                    lbX.Text = "X" & Strings.Right("0" & _currentXIndex, 2)
                    lbIR.Text = " Recalled Memo.X"
                    ' A slot that already holds a value is offered as a recalled value that Exec
                    ' accepts unchanged; an empty slot waits for typed input.
                    If (XValues(_currentXIndex).Flags <> 1) Then
                        tbNum.Text = SjToMj_X2C(XValues(_currentXIndex))
                    Else
                        lbIR.Text = "Input"
                    End If
                ElseIf (Strings.Left(lbIR.Text, 5) = "Input") Or (Strings.Left(lbIR.Text, 15) = " Recalled Memo.") Then
                    ' Only a typed value is parsed and stored; a recalled value stays as it was.
                    ' The step then advances.
                    If (lbIR.Text = "Input") Then XValues(_currentXIndex) = NumBox()
                    _xStepIndex += 1 : _currentXIndex = _xSteps(_xStepIndex)
                    ' Passing the last step ends input and runs the formula with the filled
                    ' XValues.
                    If (_xStepIndex > _inputMax) Then
                        lbIR.Text = "Input Terminated"
                        Call ExecFormula(tbFormula.Text)
                    Else
                        lbX.Text = "X" & Strings.Right("0" & _currentXIndex, 2)
                        tbNum.Text = ""
                        lbIR.Text = " Recalled Memo.X"
                        If (XValues(_currentXIndex).Flags <> 1) Then
                            tbNum.Text = SjToMj_X2C(XValues(_currentXIndex))
                        Else
                            lbIR.Text = "Input"
                        End If
                    End If
                End If
                If (lbIR.Text = "数式の入力中") Then tbFormula.Focus() : Exit Sub ' 2017.7,31 追加
            ElseIf lbIR.Text = "数式の入力中" Then
                ' Any other action during formula entry appends its token after a space; with
                ' Inverse checked, "c1pa" also gets "-1" and Inverse is reset.
                tbFormula.Text = tbFormula.Text & " " & CtbChar
                If (CtbAct = "c1pa") And (cbInverse.Checked) Then tbFormula.Text = tbFormula.Text & "-1" : cbInverse.Checked = False
                tbFormula.Focus()                                    ' 2017.7.31 変更
                tbFormula.SelectionStart = Len(tbFormula.Text) ' 2017.7.31 変更
            End If
        End If
    End Sub
    '  '=============cmbMemoAllClear.Click:メモリの全消去ボタンがクリックされた場合の処理
    Private Sub cmbMemoAllClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbMemoAllClear.Click
        ' Disarms all memory modes, zeroes A–E at the current Nsize and refreshes their tooltips.
        cmbMemoClear.BackColor = Color.FromKnownColor(KnownColor.Control)
        cmbMemoReCall.BackColor = Color.FromKnownColor(KnownColor.Control)
        cmbMemoPlus.BackColor = Color.FromKnownColor(KnownColor.Control)
        For i As Short = 0 To 4
            MemoAE(i).ReSet(Nsize, 0, 0, 0.0)
        Next
        MemoAToE_ControlTipText() ' 2019.12.3 追加
    End Sub
    '  '=============cmbMemoClear.Click:メモリの消去ボタンがクリックされた場合の処理
    Private Sub cmbMemoClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbMemoClear.Click
        ' Toggles the armed light-green state; arming disarms Recall and Add so at most one of
        ' them is armed at a time.
        If (cmbMemoClear.BackColor = Color.FromKnownColor(KnownColor.Control)) Then
            cmbMemoClear.BackColor = Color.FromArgb(192, 255, 192)
            cmbMemoReCall.BackColor = Color.FromKnownColor(KnownColor.Control)
            cmbMemoPlus.BackColor = Color.FromKnownColor(KnownColor.Control)
        ElseIf (cmbMemoClear.BackColor = Color.FromArgb(192, 255, 192)) Then
            cmbMemoClear.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        Return
    End Sub
    '  '=============cmbMemoReCall.Click:メモリ使用ボタンがクリックされた場合の処理
    Private Sub cmbMemoReCall_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbMemoReCall.Click
        ' A second click disarms. Arming is refused during formula entry, and it sets cmbMemoX.Tag
        ' to 99 so X recall restarts from slot 99.
        If (cmbMemoReCall.BackColor = Color.FromArgb(192, 255, 192)) Then
            cmbMemoReCall.BackColor = Color.FromKnownColor(KnownColor.Control)
        ElseIf lbIR.Text <> "数式の入力中" Then
            If (cmbMemoReCall.BackColor = Color.FromKnownColor(KnownColor.Control)) Then
                cmbMemoReCall.BackColor = Color.FromArgb(192, 255, 192)
                cmbMemoClear.BackColor = Color.FromKnownColor(KnownColor.Control)
                cmbMemoPlus.BackColor = Color.FromKnownColor(KnownColor.Control)
                cmbMemoX.Tag = 99
            End If
        End If
        Return
    End Sub
    '  '=============cmbMemoPlus.Click:メモリへの追加
    Private Sub cmbMemoPlus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbMemoPlus.Click
        ' Clicking the armed add button again disarms it.
        If (cmbMemoPlus.BackColor = Color.FromArgb(192, 255, 192)) Then
            cmbMemoPlus.BackColor = Color.FromKnownColor(KnownColor.Control)
            Return
        End If
        ' Add cannot be armed while the display shows the not-a-normal-value message.
        If InStr(1, tbNum.Text, "正常値でない") <> 0 Then Return ' 2018.8.28 追加
        If (cmbMemoPlus.BackColor = Color.FromKnownColor(KnownColor.Control)) Then
            cmbMemoPlus.BackColor = Color.FromArgb(192, 255, 192)
            cmbMemoReCall.BackColor = Color.FromKnownColor(KnownColor.Control)
            cmbMemoClear.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        Return
    End Sub
    '  '=============Memo_Control:メモリＡ～Ｅ,Ｘ管理
    Public Sub Memo_Control(ByVal CtbChar As String, ByVal CtbAct As String) ' 2017.6.1　修正
        Dim i As Integer
        Dim ni As Short

        If (lbIR.Text <> "数式の入力中") Then        '数式の入力状態でないとき
            ' The letter is mapped from "A": A gives 0 and E gives 4, while "X" gives 88 - 65 =
            ' 23, handled below.
            ni = Asc(CtbChar) - Asc("A")  '  メモリの指定文字なら 0 ～ 5
            If ((ni >= 0) And (ni <= 5)) Then         '
                If (CtbAct = "MeC") Then              '  メモリの消去か
                    MemoAE(ni).ReSet(Nsize, 0, 0, 0.0)
                    MemoAToE_ControlTipText() ' 2019.12.3 追加
                ElseIf (CtbAct = "ReC") Then          '  メモリの使用か
                    If (lbMode.Text = "逐次計算") Then
                        ' In sequential mode TopNum runs first unless a value is still being
                        ' typed.
                        If (Strings.Left(lbIR.Text, 5) <> "Input") Then Call TopNum()
                    End If
                    lbIR.Text = " Recalled Memo." & CtbChar
                    tbNum.Text = SjToMj_X2C(MemoAE(ni))
                    ' The target slot comes from the last two characters of lbX, e.g. "X07" gives
                    ' 7; the recalled memory and its label are copied there.
                    i = Val(Strings.Right(lbX.Text, 2))             '使用したメモリの数字をＸに格納
                    XValues(i) = MemoAE(ni) : XValueLabels(i) = XnStSet(lbIR.Text)
                ElseIf (CtbAct = "Add") Then          '  メモリへの追加か
                    ' A display in degree-minute-second form cannot be added to memory.
                    If InStr(1, tbNum.Text, "ﾟ") <> 0 Then
                        Call MsgBoxBC(" 度分秒表示のときはメモリ加算できません", vbOKOnly, "メモリへの加算")
                        Return
                    End If '2018.11.19 追加
                    i = Val(Strings.Right(lbX.Text, 2))             ' ２桁数字メモリの番号抽出
                    Dim XGF As XGFloat
                    ' Flags 0 means the slot's full internal value is shown, so it is used instead
                    ' of the display text; otherwise the display text is parsed. Functs adds the
                    ' result into the memory in place.
                    If (XValues(i).Flags = 0) Then            ' メモリ表示中は、
                        XGF = XValues(i)                  '　　　内部の数値を用いる
                    Else                                 '　　表示中でないメモリは、
                        XGF = MjToSj_C2X(tbNum.Text) '   　表示数で加算
                    End If
                    Functs("+", MemoAE(ni), XGF, MemoAE(ni))
                    MemoAToE_ControlTipText() ' 2019.12.3 追加
                End If
            ElseIf (ni = 23) Then
                If (CtbAct = "MeC") Then
                    Call MsgBoxBC(" メモリＸを手動で消去することはできません", vbOKOnly, "メモリＸの消去")
                End If
                If (CtbAct = "Add") Then
                    Call MsgBoxBC(" メモリＸへ手動で加算・保存することはできません", vbOKOnly, "メモリＸの加算・保存")
                End If
                If (CtbAct = "ReC") Then
                    ' Walks down from cmbMemoX.Tag and shows the first slot holding a value, then
                    ' stores one below it so the next recall shows the next lower slot. If no slot
                    ' holds a value, nothing changes.
                    i = cmbMemoX.Tag
                    For ni = i To 0 Step -1
                        If (XValues(ni).Flags <> 1) Then
                            lbX.Text = "X" & Strings.Right("0" & ni, 2)
                            lbIR.Text = "= " & XValueLabels(ni) & "  : Recalled Memo.X"
                            tbNum.Text = SjToMj_X2C(XValues(ni))
                            If ni < 0 Then Exit For
                            cmbMemoX.Tag = ni - 1
                            Return
                        End If
                    Next
                    Return
                End If
            End If
        Else                           '数式の入力状態なら
            ' During formula entry the memory letter is appended to the formula as a token after a
            ' space.
            tbFormula.Text = tbFormula.Text & " " & CtbChar
            tbFormula.Focus()                 ' 2017.7.31 変更
            tbFormula.SelectionStart = Len(tbFormula.Text) ' 2017.7.31 変更
        End If
    End Sub
    Private Sub MemoAToE_ControlTipText()
        ' Each tooltip shows the MemoFloat text of its memory, so these calls must follow any
        ' change to MemoAE.
        _toolTip.SetToolTip(cmbMemoA, MemoFloat(MemoAE(0)))
        _toolTip.SetToolTip(cmbMemoB, MemoFloat(MemoAE(1)))
        _toolTip.SetToolTip(cmbMemoC, MemoFloat(MemoAE(2)))
        _toolTip.SetToolTip(cmbMemoD, MemoFloat(MemoAE(3)))
        _toolTip.SetToolTip(cmbMemoE, MemoFloat(MemoAE(4)))
    End Sub
    '  '=============eBigCalculator.KeyDown:KeyDownイベント
    Private Sub eBigCalculator_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Both boxes become read-only, and a key is passed to the box for the current stage when
        ' that box lacks focus, so typing anywhere on the form reaches it.
        tbNum.ReadOnly = True
        tbFormula.ReadOnly = True
        lbX.Tag = ""
        If lbIR.Text = "数式の入力中" Then
            If Not tbFormula.Focused Then tbFormula_KeyDown(Nothing, e)
        Else
            If Not tbNum.Focused Then tbNum_KeyDown(Nothing, e)
        End If
    End Sub
    '  '=============eBigCalculator.KeyPress:Keyboardキー状態読み取り 2019.7.10 追加
    Private Sub eBigCalculator_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Same routing as KeyDown: formula entry goes to tbFormula, every other stage to tbNum,
        ' and only when that box lacks focus.
        If lbIR.Text = "数式の入力中" Then
            If Not tbFormula.Focused Then tbFormula_KeyPress(Nothing, e)
        Else
            If Not tbNum.Focused Then tbNum_KeyPress(Nothing, e)
        End If
    End Sub
End Class
