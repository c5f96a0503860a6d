' Starts up and shuts down the calculator form and handles its context-menu commands. On load, the
' volume type and serial number of drive C are read through WMI and compared with the saved drive.
' On a match, the saved seven-character settings string is reused; otherwise an agreement dialog
' is shown, and refusing it closes the form. The string's mode letter, color digit, digit count
' and angle letter then set up the display. Lookup tables that map buttons, typed characters and
' function keys to button indices are filled before the number buffers are sized from the digit
' count. On exit, whether from the menu or by closing the window, a string of the same layout is
' rebuilt from the current labels and the settings are saved.
Imports System                          'Consoleや共通の型
Imports System.Collections              'Collection,ArrayやHashList
Imports System.Collections.Generic      'Listジェネリック型
Imports System.Drawing                  'Rectangle
Imports System.Environment              'Environment
Imports System.Globalization            'NumberFormatInfo
Imports System.IO                       'Path,StringWriter
Imports System.Management
Imports System.Media                    'SystemSounds
Imports System.Runtime.InteropServices  'GCHandle
Imports System.Text                     'StringBuilder
Imports System.Windows.Forms            'ComboBox,Timer,TrackBar他
Imports Microsoft.VisualBasic           'Val
Imports Microsoft.VisualBasic.Strings   'Split
Imports Microsoft.VisualBasic.FileIO    'FileSystem 

Partial Public Class EBigCalculator
    Inherits System.Windows.Forms.Form

    Public WithEvents cmbNum1 As System.Windows.Forms.Button
    Public WithEvents cmbMemoX As System.Windows.Forms.Button

#Region "ロード"
    ''' <summary>
    ''' Runs once when the form loads. The order matters: settings are restored first, then the
    ''' labels, tables and memory buttons are set up, and only then are the buffers allocated. Those
    ''' buffers depend on the digit count restored into lbFigures.
    ''' </summary>
    Private Sub eBigCalculator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CmdCollection As New Collection
        Dim MemoCollection As New Collection
        Dim BtnChars(40) As String
        Dim i As Short
        Try
            ' Default settings string: position 1 is the mode, 2 the color digit, 3 to 6 the digit
            ' count and 7 the angle letter. Here that is sequential mode, color 0, 200 digits and
            ' Radian; it stays in force whenever the saved drive does not match.
            BgBgCType = "O00200R"
            BCColor = "0"               ' 同意せずに閉じても7文字の設定文字列を書く
            Dim DriveInfo As String
            Dim Disk As New ManagementObject("Win32_LogicalDisk=""C:""")
            DriveInfo = "Volume Type" & CStr(Disk.Properties("DriveType").Value) & ", Serial " & CStr(Disk.Properties("VolumeSerialNumber").Value)
            ' A match means the agreement was already accepted on this drive, so the stored
            ' settings are used and no dialog appears.
            If DriveInfo = My.Settings.Drive Then
                BgBgCType = My.Settings.Type
            Else
                If MsgBox("桁数の大きな電卓_VB.NETをご利用いただきありがとうございます。" & vbLf & vbLf &
                          "ご利用に先立って、次の項目についてご了承をお願いします。　　　 DrateRia" & vbLf & vbLf & vbLf &
                          "①このソフトを利用して生じたどのような障害についても補償ができません。" & vbLf & vbLf &
                          "②このソフトに対するご意見、ご質問は作者ホームページからお願いします。" & vbLf & vbLf &
                          "③このソフト内に重大な欠陥を認めたときは、作者への連絡をお願いします。" & vbLf & vbLf & vbLf,
                          MsgBoxStyle.YesNo, "桁数の大きな電卓_VB.NETの起動") = MsgBoxResult.No Then
                    ' Close raises FormClosing, which runs the exit handler and saves settings.
                    ' Exit Sub then stops any further setup.
                    Me.Close()
                    Exit Sub
                End If
                ' The drive is only remembered here; it reaches disk when the exit handler calls
                ' My.Settings.Save.
                My.Settings.Drive = DriveInfo
            End If
        Catch ex As Exception
            ' Any failure while reading the drive or settings is reported, the form is closed, and
            ' the exception is passed on to the caller.
            MsgBox("桁数の大きな電卓_VB.NEの起動時エラーです。" & vbLf & ex.Message, MsgBoxStyle.OkOnly, "桁数の大きな電卓_VB.NETの起動")
            Me.Close()
            Throw
        End Try
        ' Only a leading "O" selects sequential mode; any other letter, including the "B" written
        ' on exit, selects formula mode.
        If Microsoft.VisualBasic.Left(BgBgCType, 1) = "O" Then
            lbMode.Text = "逐次計算"
            cmbEqual.Text = "＝"
            cmbEqual.Font = New Font("ＭＳ Ｐゴシック", 12, FontStyle.Bold)
            tbFormula.TabStop = False
        Else
            lbMode.Text = "数式計算"
            cmbEqual.Text = "Exec"
            cmbEqual.Font = New Font("ＭＳ Ｐゴシック", 10, FontStyle.Bold)
            tbFormula.TabStop = True
        End If
        ' Resets the calculation state after the mode is set. It runs again once the buffers
        ' exist.
        Call cmbClear_Click(Nothing, Nothing)
        ' Applies the color saved at position 2 through the same handlers as the color menu. A
        ' character outside 0 to 9 calls no handler.
        BCColor = Mid(BgBgCType, 2, 1)
        If BCColor = "0" Then Call 白ToolStripMenuItem_Click(Nothing, Nothing)
        If BCColor = "1" Then Call 赤ToolStripMenuItem_Click(Nothing, Nothing)
        If BCColor = "2" Then Call 黒ToolStripMenuItem_Click(Nothing, Nothing)
        If BCColor = "3" Then Call 青ToolStripMenuItem_Click(Nothing, Nothing)
        If BCColor = "4" Then Call シアンToolStripMenuItem_Click(Nothing, Nothing)
        If BCColor = "5" Then Call 浅黄ToolStripMenuItem_Click(Nothing, Nothing)
        If BCColor = "6" Then Call ピンクToolStripMenuItem_Click(Nothing, Nothing)
        If BCColor = "7" Then Call 緑ToolStripMenuItem_Click(Nothing, Nothing)
        If BCColor = "8" Then Call 黄ToolStripMenuItem_Click(Nothing, Nothing)
        If BCColor = "9" Then Call 藤ToolStripMenuItem_Click(Nothing, Nothing)
        ' Val on the four digits, for example "0200", gives 200. Text that is not a number gives
        ' 0, which the range check below turns into 200.
        lbFigures.Text = Val(Mid(BgBgCType, 3, 4))
        ' Counts outside 50 to 3000 fall back to 200, which keeps the buffer sizes and scroll
        ' range within known bounds.
        If Val(lbFigures.Text) < 50 Or Val(lbFigures.Text) > 3000 Then
            lbFigures.Text = "200"
        End If
        lbAngle.Text = "Degree"
        ' Any letter other than R or G leaves Degree, so the "D" written on exit for Degree reads
        ' back correctly.
        If Mid(BgBgCType, 7, 1) = "R" Then lbAngle.Text = "Radian"
        If Mid(BgBgCType, 7, 1) = "G" Then lbAngle.Text = "Gradian"

        _toolTip.AutoPopDelay = 5000
        _toolTip.InitialDelay = 500
        _toolTip.ReshowDelay = 500
        _toolTip.ShowAlways = True
        _toolTip.SetToolTip(tbNum, "数値表示欄")
        _toolTip.SetToolTip(tbFormula, "数式表示欄")
        _toolTip.SetToolTip(cmbClear, "入力値及びメモリを消去し計算を初期化")
        _toolTip.SetToolTip(cmbClearEntry, "入力値の消去")
        _toolTip.SetToolTip(cmbBack, "入力値の１文字消去")
        _toolTip.SetToolTip(cmbMemoAllClear, "メモリA～E全ての消去")
        _toolTip.SetToolTip(cmbMemoClear, "このボタンの後、A～Eボタンで対応メモリの消去")
        _toolTip.SetToolTip(cmbMemoPlus, "このボタンの後、A～Eで対応メモリへ加算")
        _toolTip.SetToolTip(cmbMemoReCall, "このボタンの後、A～E,Xで対応メモリの呼び出し")
        _toolTip.SetToolTip(cmbMemoX, "自動メモリ：数値の確認表示")
        _toolTip.SetToolTip(cmbDMS, "数値欄数値の度分秒への変換")
        _toolTip.SetToolTip(cmbFE, "数値欄数値の指数表示－非指数表示切り替え")
        _toolTip.SetToolTip(lbIR, "変数の内容又は現在の状況の表示")
        _toolTip.SetToolTip(lbX, "変数名の表示")
        _toolTip.SetToolTip(cbInverse, "逆関数の指定チェック")
        _toolTip.SetToolTip(lbMode, "現在の計算モード")
        _toolTip.SetToolTip(lbFigures, "現在の有効桁数")
        _toolTip.SetToolTip(lbAngle, "現在の角度の単位")
        _toolTip.SetToolTip(cmbMemoA, "0.0")
        _toolTip.SetToolTip(cmbMemoB, "0.0")
        _toolTip.SetToolTip(cmbMemoC, "0.0")
        _toolTip.SetToolTip(cmbMemoD, "0.0")
        _toolTip.SetToolTip(cmbMemoE, "0.0")

        ' Display labels indexed 0 to 38. Entries 0 to 5 also become the captions of the memory
        ' buttons A to E and X further down.
        KeyLabels(0) = "A"
        KeyLabels(1) = "B"
        KeyLabels(2) = "C"
        KeyLabels(3) = "D"
        KeyLabels(4) = "E"
        KeyLabels(5) = "X"
        KeyLabels(6) = "Pai"
        KeyLabels(7) = "+"
        KeyLabels(8) = "-"
        KeyLabels(9) = "*"
        KeyLabels(10) = "/"
        KeyLabels(11) = "Mod"
        KeyLabels(12) = "^"
        KeyLabels(13) = "^2"
        KeyLabels(14) = "^3"
        KeyLabels(15) = "!"
        KeyLabels(16) = "√"
        KeyLabels(17) = "3√"
        KeyLabels(18) = "Sin"
        KeyLabels(19) = "Cos"
        KeyLabels(20) = "Tan"
        KeyLabels(21) = "Sin-1"
        KeyLabels(22) = "Cos-1"
        KeyLabels(23) = "Tan-1"
        KeyLabels(24) = "Sinh"
        KeyLabels(25) = "Cosh"
        KeyLabels(26) = "Tanh"
        KeyLabels(27) = "Sinh-1"
        KeyLabels(28) = "Cosh-1"
        KeyLabels(29) = "Tanh-1"
        KeyLabels(30) = "Ln"
        KeyLabels(31) = "Log"
        KeyLabels(32) = "e^"
        KeyLabels(33) = "Abs"
        KeyLabels(34) = "Round"
        KeyLabels(35) = "Fix"
        KeyLabels(36) = "("
        KeyLabels(37) = ")"
        KeyLabels(38) = " "
        ' Each length is the character count of the label with the same index. Every one-character
        ' label keeps the default of 1, and multi-character ones are set below; for example
        ' "Sinh-1" at index 27 has length 6.
        For i = 0 To 38
            KeyLabelLengths(i) = 1
        Next
        KeyLabelLengths(6) = 3
        KeyLabelLengths(11) = 3
        KeyLabelLengths(13) = 2
        KeyLabelLengths(14) = 2
        KeyLabelLengths(17) = 2
        KeyLabelLengths(18) = 3
        KeyLabelLengths(19) = 3
        KeyLabelLengths(20) = 3
        KeyLabelLengths(21) = 5
        KeyLabelLengths(22) = 5
        KeyLabelLengths(23) = 5
        KeyLabelLengths(24) = 4
        KeyLabelLengths(25) = 4
        KeyLabelLengths(26) = 4
        KeyLabelLengths(27) = 6
        KeyLabelLengths(28) = 6
        KeyLabelLengths(29) = 6
        KeyLabelLengths(30) = 2
        KeyLabelLengths(31) = 3
        KeyLabelLengths(32) = 2
        KeyLabelLengths(33) = 3
        KeyLabelLengths(34) = 5
        KeyLabelLengths(35) = 3

        ' Chr(i + 48) gives the characters "0" to "9" for indices 0 to 9. The rest of BtnChars
        ' follows the same order as the buttons added to CmdCollection below.
        For i = 0 To 9
            BtnChars(i) = Chr(i + 48)
        Next
        BtnChars(10) = "."
        BtnChars(11) = "e+"
        BtnChars(12) = "Pai"
        BtnChars(13) = "+/-"
        BtnChars(14) = "1/x"
        BtnChars(15) = "+"
        BtnChars(16) = "-"
        BtnChars(17) = "*"
        BtnChars(18) = "/"
        BtnChars(19) = "Mod"
        BtnChars(20) = "^"
        BtnChars(21) = "^2"
        BtnChars(22) = "^3"
        BtnChars(23) = "√"
        BtnChars(24) = "3√"
        BtnChars(25) = "Sin"
        BtnChars(26) = "Cos"
        BtnChars(27) = "Tan"
        BtnChars(28) = "Sinh"
        BtnChars(29) = "Cosh"
        BtnChars(30) = "Tanh"
        BtnChars(31) = "e^"
        BtnChars(32) = "Ln"
        BtnChars(33) = "Log"
        BtnChars(34) = "!"
        BtnChars(35) = "Abs"
        BtnChars(36) = "Round"
        BtnChars(37) = "Fix"
        BtnChars(38) = "("
        BtnChars(39) = ")"
        BtnChars(40) = "="

        ' The add order defines the button index used throughout: index i is BtnChars(i) and
        ' element i + 1 of this 1-based Collection.
        CmdCollection.Add(cmbNum0)
        CmdCollection.Add(cmbNum1)
        CmdCollection.Add(cmbNum2)
        CmdCollection.Add(cmbNum3)
        CmdCollection.Add(cmbNum4)
        CmdCollection.Add(cmbNum5)
        CmdCollection.Add(cmbNum6)
        CmdCollection.Add(cmbNum7)
        CmdCollection.Add(cmbNum8)
        CmdCollection.Add(cmbNum9)
        CmdCollection.Add(cmbPoint)
        CmdCollection.Add(cmbExp)
        CmdCollection.Add(cmbPai)
        CmdCollection.Add(cmbPlusMinus)
        CmdCollection.Add(cmb1ByNum)
        CmdCollection.Add(cmbPlus)
        CmdCollection.Add(cmbMinus)
        CmdCollection.Add(cmbMultipl)
        CmdCollection.Add(cmbDiv)
        CmdCollection.Add(cmbMod)
        CmdCollection.Add(cmbxy)
        CmdCollection.Add(cmbx2)
        CmdCollection.Add(cmbx3)
        CmdCollection.Add(cmbRoot)
        CmdCollection.Add(cmb3Root)
        CmdCollection.Add(cmbSin)
        CmdCollection.Add(cmbCos)
        CmdCollection.Add(cmbTan)
        CmdCollection.Add(cmbSinh)
        CmdCollection.Add(cmbCosh)
        CmdCollection.Add(cmbTanh)
        CmdCollection.Add(cmbEx)
        CmdCollection.Add(cmbLn)
        CmdCollection.Add(cmbLog)
        CmdCollection.Add(cmbFactorial)
        CmdCollection.Add(cmbAbs)
        CmdCollection.Add(cmbRound)
        CmdCollection.Add(cmbFix)
        CmdCollection.Add(cmbLParenthesis)
        CmdCollection.Add(cmbRParenthesis)
        CmdCollection.Add(cmbEqual)
        ' Pairs each button control with its caption in a CBtnClass wrapper. Collection is
        ' 1-based, so element i + 1 holds button i.
        For i = 0 To 40
            CBtnCls(i) = New CBtnClass
            With CBtnCls(i)
                .m_Cmd = CmdCollection(i + 1)
                .Character = BtnChars(i)
            End With
        Next
        ' Assigns action codes by index. The digits, the point and "e+" (indices 0 to 11) share
        ' "n1".
        For i = 0 To 11
            CBtnCls(i).m_Act = "n1"
        Next
        CBtnCls(12).m_Act = "nPai"
        CBtnCls(13).m_Act = "nPM"
        CBtnCls(14).m_Act = "n1Byx"
        CBtnCls(15).m_Act = "c2a"
        CBtnCls(16).m_Act = "c2a"
        CBtnCls(17).m_Act = "c2b"
        CBtnCls(18).m_Act = "c2b"
        CBtnCls(19).m_Act = "c2b"
        CBtnCls(20).m_Act = "c2c"
        CBtnCls(21).m_Act = "c1a"
        CBtnCls(22).m_Act = "c1a"
        ' The order of these steps matters. Indices 23 to 37 first get "c1p", then 25 to 30 (Sin
        ' to Tanh) are extended to "c1pa", and then index 34 ("!") is overwritten with "c1a". So
        ' Sin ends as "c1pa", e^ (31) keeps "c1p", and "!" becomes "c1a".
        For i = 23 To 37
            CBtnCls(i).m_Act = "c1p"
        Next
        For i = 25 To 30
            CBtnCls(i).m_Act = CBtnCls(i).m_Act & "a"
        Next
        CBtnCls(34).m_Act = "c1a"
        CBtnCls(38).m_Act = "cep"
        CBtnCls(39).m_Act = "cea"
        CBtnCls(40).m_Act = "cee"

        ' Maps a character code from 0 to 96 to a button index, with -1 meaning the character has
        ' no button. Codes above 96, including lowercase letters, fall outside this table.
        For i = 0 To 96
            CharCToCBtn(i) = -1
        Next
        ' ASCII "0" to "9" (48 to 57) map to buttons 0 to 9. The entries below map letters and
        ' symbols; for example "%" (37) maps to Mod at 19, "X" (88) to e^ at 31, and "=" (61) to
        ' 40.
        For i = 48 To 57
            CharCToCBtn(i) = i - 48
        Next
        CharCToCBtn(46) = 10
        CharCToCBtn(69) = 11
        CharCToCBtn(80) = 12
        CharCToCBtn(43) = 15
        CharCToCBtn(45) = 16
        CharCToCBtn(42) = 17
        CharCToCBtn(47) = 18
        CharCToCBtn(37) = 19
        CharCToCBtn(94) = 20
        CharCToCBtn(88) = 31
        CharCToCBtn(78) = 32
        CharCToCBtn(76) = 33
        CharCToCBtn(33) = 34
        CharCToCBtn(65) = 35
        CharCToCBtn(82) = 36
        CharCToCBtn(70) = 37
        CharCToCBtn(40) = 38
        CharCToCBtn(41) = 39
        CharCToCBtn(61) = 40

        ' Row 0 holds a button index and row 1 the key that triggers it, one column per pair. For
        ' example, F2 triggers ^2 (21), F9 triggers +/- (13), and both Enter and Separator trigger
        ' "=" (40).
        KeyCTOCbtn(0, 0) = 21
        KeyCTOCbtn(1, 0) = Keys.F2
        KeyCTOCbtn(0, 1) = 22
        KeyCTOCbtn(1, 1) = Keys.F3
        KeyCTOCbtn(0, 2) = 23
        KeyCTOCbtn(1, 2) = Keys.F4
        KeyCTOCbtn(0, 3) = 24
        KeyCTOCbtn(1, 3) = Keys.F5
        KeyCTOCbtn(0, 4) = 14
        KeyCTOCbtn(1, 4) = Keys.F8
        KeyCTOCbtn(0, 5) = 13
        KeyCTOCbtn(1, 5) = Keys.F9
        KeyCTOCbtn(0, 6) = 40
        KeyCTOCbtn(1, 6) = Keys.Enter
        KeyCTOCbtn(0, 7) = 40
        KeyCTOCbtn(1, 7) = Keys.Separator
        KeyCTOCbtn(0, 10) = 25
        KeyCTOCbtn(1, 10) = Keys.S
        KeyCTOCbtn(0, 11) = 26
        KeyCTOCbtn(1, 11) = Keys.C
        KeyCTOCbtn(0, 12) = 27
        KeyCTOCbtn(1, 12) = Keys.T

        MemoCollection.Add(cmbMemoA)
        MemoCollection.Add(cmbMemoB)
        MemoCollection.Add(cmbMemoC)
        MemoCollection.Add(cmbMemoD)
        MemoCollection.Add(cmbMemoE)
        MemoCollection.Add(cmbMemoX)
        ' Wraps the memory buttons A to E and X (indices 0 to 5) with their captions taken from
        ' KeyLabels 0 to 5.
        For i = 0 To 5
            CBtnMemoCls(i) = New CBtnMemoClass
            With CBtnMemoCls(i)
                .m_Cmd = MemoCollection(i + 1)
                .m_Cap = KeyLabels(i)
            End With
        Next

        ' The buffers take their size from the restored digit count.
        Ksize = Val(lbFigures.Text)
        ' This is the digit count divided by 10 and rounded up. For example, 200 gives Fix(19.99)
        ' + 1 = 20, 205 gives Fix(20.49) + 1 = 21, and 3000 gives 300. The 0.01 stops exact
        ' multiples of 10 from getting one extra unit.
        Nsize = Fix(Ksize / 10 - 0.01) + 1
        For i = 0 To 200
            XValues(i) = New XGFloat(Nsize)
        Next
        For i = 1 To 100
            _zValues(i) = New XGFloat(Nsize)
        Next
        For i = 0 To 4
            MemoAE(i) = New XGFloat(Nsize)
        Next

        tbNum.SelectionStart = 0
        tbNum.SelectionLength = 0
        FPoint.X = 1
        FPoint.Y = 5
        vscbNumOldValue = NumberScrollBar.Minimum
        Me.Size = New Size(627, 378)
        tbNum.Height = 70
        tbNume.SetBounds(tbNume.Location.X, 52, tbNume.Width, tbNume.Height)
        NumberScrollBar.Height = 70
        ' Clears again now that the XValues, _zValues and MemoAE buffers have been created at the
        ' new size.
        Call cmbClear_Click(Nothing, Nothing)
        ' The scroll range grows with the digit count: 200 digits gives 200 / 50 + 1 = 5.
        NumberScrollBar.Maximum = Ksize / 50 + 1
        ' -1 places the current index before the first entry of the 0-based XValues array.
        _currentXIndex = -1
    End Sub

#End Region

#Region "終了"
    ''' <summary>
    ''' Rebuilds the seven-character settings string in the layout the load handler reads. For
    ''' example, sequential mode with color 3, 200 digits and Radian gives "O30200R". Any mode other
    ''' than sequential is stored as "B".
    ''' </summary>
    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Dim TypeSt As String
        If lbMode.Text = "逐次計算" Then
            TypeSt = "O"
        Else
            TypeSt = "B"
        End If
        TypeSt = TypeSt & BCColor
        ' "000" is prefixed to pad the count to four characters, so "50" becomes "0050", "200"
        ' becomes "0200" and "3000" stays "3000".
        TypeSt = TypeSt & Microsoft.VisualBasic.Right("000" & lbFigures.Text, 4)
        ' Only the first letter of the angle label is kept: D, R or G.
        TypeSt = TypeSt & Microsoft.VisualBasic.Left(lbAngle.Text, 1)
        ' Type is written only when it changed. Save still runs every time, so a newly accepted
        ' drive is persisted too.
        If TypeSt <> BgBgCType Then
            My.Settings.Type = TypeSt
        End If
        My.Settings.Save()
        Me.Dispose()
    End Sub

#End Region

#Region "フォームクロージング"
    Private Sub eBigCalculator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Routes a window close through the same save path as the exit menu item.
        Call 終了ToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

#End Region

#Region "コンテキストメニュー"

    Public Sub 最初の高さに戻すToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最初の高さに戻すToolStripMenuItem.Click
        ' Leaves the maximized state first so the fixed size applies to the normal window.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
        Me.Size = New Size(627, 375)
    End Sub

    Private Sub 最大化ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最大化ToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub 色指定フォームToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 色指定フォームToolStripMenuItem.Click
        ' Shows the color form modally and disposes it once the dialog returns.
        Dim EBC_Color As New EBCColor
        EBC_Color.ShowDialog()
        EBC_Color.Dispose()
    End Sub

    ''' <summary>
    ''' Each color menu item delegates to the matching handler of EBCColor, so the menu, the
    ''' load-time restore and the color form share one code path.
    ''' </summary>
    Private Sub 白ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 白ToolStripMenuItem.Click
        EBCColor.rbColorW_Click(Nothing, Nothing)
    End Sub
    Private Sub 黒ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 黒ToolStripMenuItem.Click
        EBCColor.rbColorD_Click(Nothing, Nothing)
    End Sub
    Private Sub 赤ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 赤ToolStripMenuItem.Click
        EBCColor.rbColorR_Click(Nothing, Nothing)
    End Sub
    Private Sub 青ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 青ToolStripMenuItem.Click
        EBCColor.rbColorN_Click(Nothing, Nothing)
    End Sub
    Private Sub シアンToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles シアンToolStripMenuItem.Click
        EBCColor.rbColorI_Click(Nothing, Nothing)
    End Sub
    Private Sub 浅黄ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 浅黄ToolStripMenuItem.Click
        EBCColor.rbColorJ_Click(Nothing, Nothing)
    End Sub
    Private Sub ピンクToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ピンクToolStripMenuItem.Click
        EBCColor.rbColorP_Click(Nothing, Nothing)
    End Sub
    Private Sub 緑ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 緑ToolStripMenuItem.Click
        EBCColor.rbColorG_Click(Nothing, Nothing)
    End Sub
    Private Sub 黄ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 黄ToolStripMenuItem.Click
        EBCColor.rbColorY_Click(Nothing, Nothing)
    End Sub
    Private Sub 藤ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 藤ToolStripMenuItem.Click
        EBCColor.rbColorZ_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' If sequential mode is already active, it only says so. Otherwise, after a Yes confirmation,
    ''' it sets the "=" button, font, tab stop and mode label the same way the load handler does,
    ''' then clears the calculation; a No leaves everything unchanged.
    ''' </summary>
    Public Sub 逐次計算ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 逐次計算ToolStripMenuItem.Click
        If lbMode.Text = "逐次計算" Then
            Call MsgBoxBC("ただいま、逐次計算実行中です。", vbOKOnly, "計算モードの変更")
        Else
            If MsgBoxBC("計算モードを逐次計算モードに切り替えます。" & vbCr &
                        "一般的な電卓と同様に、演算子や関数が入力される毎に計算をします。" & vbCr &
                        "関数計算は数値入力が先行し関数指定は後からとなります。" & vbCr &
                        "入力数値には、Xと２桁の数字で表した変数名が自動的に付けられます。" & vbCr &
                        "計算結果にも変数名が付けられ、その内容を示す数式も表示されます。" & vbCr &
                        "また、現在の数式は数式欄へ表示されるので確認ができます。", vbYesNo, "計算モードの変更") = MsgBoxResult.No Then
            Else
                cmbEqual.Text = "＝"
                cmbEqual.Font = New Font("ＭＳ Ｐゴシック", 12, FontStyle.Bold)
                tbFormula.TabStop = False
                lbMode.Text = "逐次計算"
                Call cmbClear_Click(Nothing, Nothing)
            End If
        End If
    End Sub

#End Region

End Class
