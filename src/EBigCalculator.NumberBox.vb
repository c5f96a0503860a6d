' Reformats the big-number text box tbNum on every change and keeps its line-number labels, scroll
' bar and exponent box in step with it. A change strips spaces and line breaks, normalizes the
' exponent, groups digits in tens and breaks the text into 58-character display lines before
' writing it back. tbNum.Tag lets the handler skip the event raised by that write, and a
' cmbBack.Tag of "nEdit" suspends reformatting entirely. Mouse, wheel and scroll-bar handlers move
' by whole 58-character lines, relabel through NumLineChange and keep vscbNumOldValue as the base
' for the next scroll delta.
Option Explicit On
Imports System.ComponentModel
Imports System.Int64
Imports Microsoft.VisualBasic.Strings

Partial Public Class EBigCalculator
    Inherits System.Windows.Forms.Form

    Private Sub tbNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNum.TextChanged
        If cmbBack.Tag = "nEdit" Then Exit Sub

        ' A False Tag marks a pending echo: the write-back below clears Tag just before setting
        ' Text, so the nested TextChanged only sets it True and returns.
        If tbNum.Tag = False Then
            tbNum.Tag = True
        Else
            ' Any edit ends a highlighted recall mode unless lbIR's text ends with "Recalled
            ' Memo.X".
            If cmbMemoReCall.BackColor = Color.FromArgb(192, 255, 192) _
            And Strings.Right(lbIR.Text, 15) <> "Recalled Memo.X" Then
                cmbMemoReCall.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If

            '◇入力修正
            ' 「空白」と「改行」を取り除き　途中の「E」は「e」に
            Dim s1 As String = tbNum.Text
            Dim i As Int16, le As Int16, j As Int16
            Dim Rs As String, Ist As String, st As String
            Dim Sst As String, Est As String
            'コピペ等に対応
            st = s1
            le = Len(st)
            If le Then
                Ist = ""
                ' Drops every space, LF and CR so that pasted or already formatted text collapses
                ' into one run; for example "123 45", CRLF and " 6" become "123456".
                For i = 1 To le
                    Sst = Mid(st, i, 1)
                    If Sst <> " " And Sst <> vbLf And Sst <> vbCr Then
                        Ist = Ist & Sst
                    End If
                Next i
                '数値と指数部を分ける
                j = InStr(1, Ist, "E")
                ' Only the first "E" is lower-cased; the exponent then begins at the first "e".
                If j <> 0 Then Ist = Strings.Left(Ist, j - 1) & "e" & Mid(Ist, j + 1)
                j = InStr(1, Ist, "e")
                ' A leading exponent mark leaves no mantissa, so the box is emptied; Tag goes
                ' False only when Text really changes, because an unchanged assignment raises no
                ' echo event.
                If j = 1 Then
                    If tbNum.Text <> "" Then tbNum.Tag = False
                    tbNum.Text = "" : Exit Sub
                End If
                Est = ""
                ' Splits off the exponent and gives it an explicit sign: "1.5e6" becomes Ist "1.5"
                ' and Est "e+6", while a bare "e" is left as it is.
                If j Then
                    Est = Mid(Ist, j)
                    Ist = Strings.Left(Ist, j - 1)
                    'e6 -> e+6
                    j = Len(Est)
                    If j > 1 Then
                        Sst = Mid(Est, 2, 1)
                        If Sst <> "-" And Sst <> "+" Then Est = "e+" & Mid(Est, 2)
                    End If
                    j = Len(Est)
                    ' While typing, an exponent longer than 11 characters whose digits exceed
                    ' 2000000000 loses its last character, so "e+3000000000" becomes
                    ' "e+300000000".
                    If lbIR.Text = "Input" And j > 11 Then
                        If Val(Mid(Est, 3)) > 2000000000 Then Est = Strings.Left(Est, j - 1)
                    End If
                End If

                '　数値部
                le = Len(Ist)
                ' Too many digits only trigger a warning; formatting continues, and MsgBoxBC marks
                ' lbX.Tag as an error.
                If le > Ksize + 10 Then MsgBoxBC("入力数値が有効桁数を越えています。", vbOKOnly, "数値欄表示")

                ' 小数点位置判定
                j = InStr(1, Ist, ".")
                ' Without a dot the whole text is the integer part and Ist becomes empty; with a
                ' dot, Ist keeps it as its first character.
                If j = 0 Then j = le + 1
                st = Strings.Left(Ist, j - 1)
                Ist = Mid(Ist, j)
                '位取り
                ' A DMS text (with "ﾟ") keeps its degrees whole: no grouping, no leading zero dropped.
                If j = 1 Then
                    st = "0"
                ElseIf j = 2 Then
                    If Strings.Left(st, 1) = "-" Then st = "-0"
                ElseIf j > 10 And InStr(1, st, "ﾟ") = 0 Then
                    ' Inserts a space before each group of ten digits counted back from the dot; a
                    ' 12-digit integer (j = 13) starts at i = 2 and becomes "12 3456789012".
                    For i = j - 11 To 0 Step -10
                        st = Strings.Left(st, i) & " " & Mid(st, i + 1)
                    Next i
                End If
                '先頭の0を削除
                If j > 2 And Strings.Left(st, 1) = "0" And InStr(1, st, "ﾟ") = 0 Then st = Mid(st, 2)
                '小数点以下（10桁ごとに空白挿入）
                le = Len(Ist)
                Sst = Strings.Left(Ist, 11)
                If le > 10 Then
                    For i = 11 To le Step 10
                        Sst = Sst & " " & Mid(Ist, i + 1, 10)
                    Next i
                End If
                '「入力」中以外は末尾の0を削除、「入力」中はそのまま
                If lbIR.Text <> "Input" Then
                    le = Len(Sst)
                    Do
                        Rs = Strings.Right(Sst, 1)
                        If Rs = "0" Or Rs = " " Then
                            le = le - 1 : Sst = Strings.Left(Sst, le)
                        End If
                    Loop While Rs = "0" Or Rs = " "
                End If

                'VB.NETのTexBox.TextChangedイベント中では「Textプロパティの値を変更する処理」を記述しないほうが良い
                'TextChangedイベントをチェーンさせるような書き方はしないほうが良い

                'TexBox.Textの型はStringなので「途中でコンマなどが入った数値」などは「Text値」は「文字列」として扱われる。
                '   「０」と「０.」は等しくない
                '   「　 １　」と「１」は等しくない
                '   「０．１（小数点以下 0 が 1個）」と「０．０１（小数点以下 0 が 2個）」は等しくない

                Ist = st
                If Sst <> "" Then Ist = Ist & Sst
                If Est <> "" Then Ist = Ist & " " & Est

                le = Len(Ist)
                i = -2 : Dim Lpos As Int16 = 0
                '小数点の位置を求める
                j = InStr(1, Ist, ".")
                If j = 0 Then j = le + 1
                ' 行番号を求めるために先頭に一文字追加
                Ist = " " & Ist
                ' Each pass puts a CRLF and a space after 56 characters. Every display line is
                ' therefore a space, 55 characters and CRLF, 58 characters in all, and the /58
                ' arithmetic in tbNum_Scroll and at the Maximum setting relies on this. At most
                ' Ksize / 50 + 1 breaks are made, leaving any rest on the last line.
                Do While Lpos < CInt(Ksize / 50 + 1)
                    i = i + 58
                    Rs = Mid(Ist, i + 1)
                    If Rs = "" Then Exit Do
                    Ist = Strings.Left(Ist, i) & vbCrLf & " " & Rs
                    Lpos = Lpos + 1
                Loop
                ' When Ksize is at most 100, a leading CRLF puts the number on the second display
                ' line.
                If Ksize <= 100 Then
                    Ist = vbCrLf & Ist
                End If

                ' Text is written back only when formatting has changed it.
                If Ist <> s1 Then
                    '数値表示欄  入力値セット

                    'VB.NETのTexBox.TextChangedイベント中では「Textプロパティの値を変更する処理」を記述しないほうが良い
                    'TextChangedイベントをチェーンさせるような書き方はしないほうが良い

                    'TexBox.Textの型はStringなので「途中でコンマなどが入った数値」などは「Text値」は「文字列」として扱われる。
                    '   「０」と「０.」は等しくない
                    '   「　 １　」と「１」は等しくない
                    '   「０．１（小数点以下 0 が 1個）」と「０．０１（小数点以下 0 が 2個）」は等しくない

                    '改行と位取りした文字列でTextプロパティの値を戻ると　TextChanged 再実行される。
                    '   TextChangedイベント中でTextプロパティの値を変しても　TextChanged 再実行される。
                    'TextChanged 再実行は　MyClass.Text != value で実行される。
                    '   「０」と「０.」は等しくない
                    '   「　 １　」と「１」は等しくない
                    '   「０．１（小数点以下 0 が 1個）」と「０．０１（小数点以下 0 が 2個）」は等しくない

                    If tbNum.Text <> Ist Then tbNum.Tag = False

                    tbNum.Text = Ist

                    '指数部表示
                    If Est = "" Or Len(tbNum.Text) < 232 Then
                        tbNume.Visible = False
                    Else
                        tbNume.Visible = True
                        j = 10 * Len(Est)
                        If j > 120 Then j = 120
                        tbNume.Left = 513 - j
                        tbNume.Width = j
                        tbNume.Text = Est
                    End If
                End If

                ' Outside input the caret goes to the start; while typing it goes to the end and
                ' is scrolled into view.
                If lbIR.Text <> "Input" Then
                    tbNum.Focus()
                    tbNum.SelectionStart = 0
                    tbNum.SelectionLength = 0
                Else
                    tbNum.Focus()
                    tbNum.SelectionStart = Len(tbNum.Text)  '末尾には改行コード
                    tbNum.ScrollToCaret()
                End If

                ' Texts under 240 characters hide the line labels. Longer texts get one scroll
                ' step per 58-character line, so 600 characters give Maximum = Fix(10.34) + 1 =
                ' 11, starting at value 1.
                If Len(tbNum.Text) < 240 Then
                    vscbNumAndldL1to35(False)   ' 行番号等表示
                Else
                    vscbNumAndldL1to35(True)   ' 行番号等表示
                    NumberScrollBar.Maximum = Fix(Len(tbNum.Text) / 58) + 1
                    NumberScrollBar.Value = 1
                    vscbNumOldValue = NumberScrollBar.Value
                    NumLineChange()
                End If
            End If
        End If

    End Sub

    Private Sub tbNum_MouseUp(sender As Object, e As EventArgs) Handles tbNum.MouseUp
        tbTOvscNumLine()
    End Sub
    Private Sub tbnum_Mousemove(sender As Object, e As EventArgs) Handles tbNum.MouseMove
        If cmbBack.Tag = "nEdit" Then Exit Sub
        tbTOvscNumLine()
    End Sub
    ''' <summary>
    ''' Passes the scroll-bar change since the last event on as a line count.
    ''' </summary>
    Private Sub vscbNum_Scroll(sender As Object, e As ScrollEventArgs) Handles NumberScrollBar.Scroll
        If tbNum.Text <> "" Then
            Dim kLine As Int16 = NumberScrollBar.Value - vscbNumOldValue
            tbNum_Scroll(kLine)
            vscbNumOldValue = NumberScrollBar.Value
        End If
    End Sub
    ''' <summary>
    ''' Sets the scroll bar to the caret's 1-based line; a caret beyond Maximum clamps the bar and
    ''' moves the caret to the start of that line. Labels refresh only when NumberScrollBar.Tag is
    ''' True.
    ''' </summary>
    Private Sub tbTOvscNumLine()
        Dim i As Int16
        i = tbNum.GetLineFromCharIndex(tbNum.SelectionStart) + 1
        If i <= NumberScrollBar.Maximum Then
            NumberScrollBar.Value = i
        Else
            ' "行番号" <= "最終行より後の位置"
            NumberScrollBar.Value = NumberScrollBar.Maximum
            tbNum.SelectionStart = tbNum.GetFirstCharIndexFromLine(NumberScrollBar.Value - 1)
            tbNum.Focus()
            tbNum.ScrollToCaret()
        End If
        If NumberScrollBar.Tag = True Then NumLineChange()
        vscbNumOldValue = NumberScrollBar.Value
    End Sub

    ''' <summary>
    ''' Labels from L5Label on stay hidden when tbNum is under 75 px high.
    ''' </summary>
    Private Sub vscbNumAndldL1to35(ByVal TorF As Boolean)
        L1Label.Visible = TorF
        L2Label.Visible = TorF
        L3Label.Visible = TorF
        L4Label.Visible = TorF
        If tbNum.Height < 75 Then TorF = False
        L5Label.Visible = TorF
        L10Label.Visible = TorF
        L15Label.Visible = TorF
        L20Label.Visible = TorF
        L25Label.Visible = TorF
        L30Label.Visible = TorF
        L35Label.Visible = TorF
        lbL40.Visible = TorF
        lbL45.Visible = TorF
        lbL50.Visible = TorF
        lbL55.Visible = TorF
        lbL60.Visible = TorF
    End Sub
    Private Sub NumLineChange()
        Dim i As Int16 = tbNum.GetLineFromCharIndex(tbNum.GetCharIndexFromPosition(FPoint)) + 1

        L1Label.Text = i
        L2Label.Text = i + 1
        L3Label.Text = i + 2
        L4Label.Text = i + 3
        L5Label.Text = i + 4
        L10Label.Text = i + 9
        L15Label.Text = i + 14
        L20Label.Text = i + 19
        L25Label.Text = i + 24
        L30Label.Text = i + 29
        L35Label.Text = i + 34
        lbL40.Text = i + 39
        lbL45.Text = i + 44
        lbL50.Text = i + 49
        lbL55.Text = i + 54
        lbL60.Text = i + 59
    End Sub
    Private Sub tbNum_MouseWheel(sender As Object, e As MouseEventArgs) Handles tbNum.MouseWheel
        ' A 120-unit wheel notch gives two lines, and the sign flip makes scrolling down (negative
        ' Delta) move forward.
        Dim kLine As Int16 = -e.Delta / 60
        If tbNum.Text <> "" Then
            tbNum_Scroll(kLine)
            vscbNumOldValue = NumberScrollBar.Value
            tbTOvscNumLine()
        End If
    End Sub
    Private Sub tbNum_Scroll(ByVal kLine As Int16)
        '行数差kLine  マウス スクロール時呼び出し
        '   kLine > 0 より後方移動   kLine < 0 より前方移動
        Dim FP2 As Point
        Dim Lpos1 As Int16, Lpos2 As Int16
        FP2.X = 1
        FP2.Y = tbNum.Height - 18
        Lpos1 = Fix(tbNum.GetCharIndexFromPosition(FPoint) / 58) + 1
        Lpos2 = Fix(tbNum.GetCharIndexFromPosition(FP2) / 58) + 1

        If kLine > 0 Then
            Lpos2 = Lpos2 + kLine
            If Lpos2 > NumberScrollBar.Maximum Then Lpos2 = NumberScrollBar.Maximum
            tbNum.SelectionStart = (Lpos2 - 1) * 58
        ElseIf kLine < 0 Then
            Lpos1 = Lpos1 + kLine
            If Lpos1 < NumberScrollBar.Minimum Then Lpos1 = NumberScrollBar.Minimum
            tbNum.SelectionStart = (Lpos1 - 1) * 58
        Else : Exit Sub
        End If
        tbNum.Focus()
        tbNum.ScrollToCaret()
        NumLineChange()
        Exit Sub
    End Sub
    Private Sub tbNum_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tbNum.MouseDown
        ' Right-click unlocks the box for editing only during input; otherwise a notice is shown.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If lbIR.Text = "Input" Then
                Me.tbNum.ReadOnly = False
            Else
                MsgBoxBC("「Input」時以外では右クリック無効です。", vbOKOnly, "数値欄操作")
            End If
        End If
    End Sub
    Private Sub tbFormula_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tbFormula.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If lbIR.Text = "数式の入力中" Then
                Me.tbFormula.ReadOnly = False
            Else
                MsgBoxBC("「数式の入力中」以外では右クリック無効です。", vbOKOnly, "数式欄操作")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies background BCColorH and text color FColor, and keeps FColor in Me.Tag. A (224, 224,
    ''' 224) background overrides the main labels with fixed colors. GroupBox1 takes FColor only
    ''' when FColor itself is (224, 224, 224), and maroon otherwise.
    ''' </summary>
    Public Sub BigCal_Color(ByVal BCColorH As Color, ByVal FColor As Color)
        '  基本のカラー持ち主

        Me.BackColor = BCColorH : Me.Tag = FColor

        lbX.ForeColor = FColor
        lbIR.ForeColor = FColor
        lbFormula.ForeColor = FColor
        lbMode.ForeColor = FColor
        cbInverse.ForeColor = FColor

        lbAngle.ForeColor = FColor
        lbKETA.ForeColor = FColor

        lbFigures.ForeColor = FColor
        GroupBox2.ForeColor = FColor
        lbBusy.ForeColor = FColor
        L1Label.ForeColor = FColor : L2Label.ForeColor = FColor : L3Label.ForeColor = FColor : L4Label.ForeColor = FColor : L5Label.ForeColor = FColor
        L10Label.ForeColor = FColor : L15Label.ForeColor = FColor : L20Label.ForeColor = FColor : L25Label.ForeColor = FColor : L30Label.ForeColor = FColor
        L35Label.ForeColor = FColor : lbL40.ForeColor = FColor : lbL45.ForeColor = FColor : lbL50.ForeColor = FColor : lbL55.ForeColor = FColor : lbL60.ForeColor = FColor

        lbMaker.ForeColor = FColor
        ' カラーリバーサルの色調整
        If BCColorH = Color.FromArgb(224, 224, 224) Then
            lbX.ForeColor = Color.Green
            lbIR.ForeColor = Color.Green
            lbFormula.ForeColor = Color.Green

            lbMode.ForeColor = Color.SteelBlue
            lbAngle.ForeColor = Color.SteelBlue
            lbKETA.ForeColor = Color.SteelBlue

            lbFigures.ForeColor = Color.SteelBlue
            GroupBox2.ForeColor = Color.Blue
            lbBusy.ForeColor = Color.Maroon
        End If
        If FColor = Color.FromArgb(224, 224, 224) Then
            GroupBox1.ForeColor = FColor
        Else
            GroupBox1.ForeColor = Color.Maroon
        End If
    End Sub
    ''' <summary>
    ''' Returns the button the user pressed and marks lbX.Tag as "Err." for every message shown
    ''' through it.
    ''' </summary>
    Private Function MsgBoxBC(ByVal MsgSt As String, ByVal Buttons As Integer, ByVal Title As String) As Integer
        Dim Result As Integer
        Result = MsgBox(MsgSt, Buttons, Title)
        lbX.Tag = "Err."
        Return Result
    End Function
    Private Sub 電卓の形と色ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 電卓の形と色ToolStripMenuItem.Click

    End Sub

End Class
