''' <summary>
''' Drives the calculator's default form instance on the shared UI thread. It checks what the saved
''' settings string restores, what the menus change, and what exit writes back. Each test starts
''' from Ui.Calc, whose type string packs a mode letter, a colour digit, a four-digit figure count
''' and an angle letter, as the assertions show: B30500G comes up in 数式計算 mode, navy, 500 figures,
''' Gradian. A dialog raised by a click is answered only by a reply queued beforehand with Ui.Reply,
''' so each Reply must come before the click that opens its dialog.
''' </summary>
Public Class FormTests
    <Fact>
    Public Sub StartRestoresSettingsAndDeclinedTermsClose()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("B30500G")
                   Assert.Equal("数式計算", c.lbMode.Text)
                   Assert.Equal("500", c.lbFigures.Text)
                   Assert.Equal("Gradian", c.lbAngle.Text)
                   Assert.Equal(Color.Navy, c.BackColor)
                   c.Dispose()

                   ' このマシンで初めての起動: 同意の確認に No で窓が閉じる
                   eBigCalculator_VBNET.My.MySettings.Default.Drive = ""
                   Ui.Reply(DialogResult.No)
                   ' Reading the default instance after c.Dispose() yields a new form, since
                   ' My.Forms replaces a disposed default instance; Show then runs startup with
                   ' the emptied Drive.
                   c = eBigCalculator_VBNET.My.MyProject.Forms.EBigCalculator
                   c.Show()
                   Assert.StartsWith("桁数の大きな電卓_VB.NETの起動|", Ui.Shown(0))
                   Assert.True(c.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitSavesSettingsAndNextStartRestoresThem()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("B70850D")
                   c.RadianToolStripMenuItem1.PerformClick()
                   c.終了ToolStripMenuItem.PerformClick()
                   Assert.True(c.IsDisposed)

                   ' Reload rereads the stored settings, so the Type check proves that exit saved
                   ' them: B70850D with Radian chosen becomes B70850R.
                   eBigCalculator_VBNET.My.MySettings.Default.Reload()
                   Assert.Equal("B70850R", eBigCalculator_VBNET.My.MySettings.Default.Type)
                   c = eBigCalculator_VBNET.My.MyProject.Forms.EBigCalculator
                   c.Show()
                   Assert.Equal("数式計算", c.lbMode.Text)
                   Assert.Equal(Color.FromArgb(128, 255, 128), c.BackColor)
                   Assert.Equal("850", c.lbFigures.Text)
                   Assert.Equal("Radian", c.lbAngle.Text)

                   ' 50 桁も4文字に詰めて保存し、角度の単位が残る
                   c = Ui.Calc("O00050R")
                   ' O00050R is written back unchanged, so mode O, colour 0 and Radian survive the
                   ' round trip alongside the padded count.
                   c.終了ToolStripMenuItem.PerformClick()
                   eBigCalculator_VBNET.My.MySettings.Default.Reload()
                   Assert.Equal("O00050R", eBigCalculator_VBNET.My.MySettings.Default.Type)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModeMenuSwitchesBothWays()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("O00200R")
                   ' Switching mode asks for confirmation, and Run fails on an unused reply, so
                   ' each switch must raise exactly one dialog.
                   Ui.Reply(DialogResult.Yes)
                   c.数式計算ToolStripMenuItem.PerformClick()
                   Assert.Equal("数式計算", c.lbMode.Text)
                   ' In formula mode the equals key becomes Exec; switching back restores ＝ and
                   ' the plain status label.
                   Assert.Equal("Exec", c.cmbEqual.Text)
                   Assert.Equal("数式の入力中", c.lbIR.Text)

                   Ui.Reply(DialogResult.Yes)
                   c.逐次計算ToolStripMenuItem.PerformClick()
                   Assert.Equal("逐次計算", c.lbMode.Text)
                   Assert.Equal("＝", c.cmbEqual.Text)
                   Assert.Equal("（入力値　または　計算結果）", c.lbIR.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AngleMenuSetsUnit()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("O00200R")
                   c.DegreeToolStripMenuItem1.PerformClick()
                   Assert.Equal("Degree", c.lbAngle.Text)
                   c.GradianToolStripMenuItem1.PerformClick()
                   Assert.Equal("Gradian", c.lbAngle.Text)
                   ' Radian is checked last, so the clicks, not the starting R, produce each
                   ' label.
                   c.RadianToolStripMenuItem1.PerformClick()
                   Assert.Equal("Radian", c.lbAngle.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ColourFromMenuAndFromDialog()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("O00200R")
                   ' The red item stores colour code 1 in BCColor and paints the form (192, 0, 0).
                   c.赤ToolStripMenuItem.PerformClick()
                   Assert.Equal("1", c.BCColor)
                   Assert.Equal(Color.FromArgb(192, 0, 0), c.BackColor)

                   ' This reply runs inside the modal colour dialog: it picks green and presses
                   ' Return, after which the calculator holds code 7 with the same light green
                   ' that code 7 restores at startup.
                   Ui.Reply(Sub(f)
                                Dim d As EBCColor = f
                                d.rbColorG.PerformClick()
                                d.btnReturn.PerformClick()
                            End Sub)
                   c.色指定フォームToolStripMenuItem.PerformClick()
                   Assert.Equal("7", c.BCColor)
                   Assert.Equal(Color.FromArgb(128, 255, 128), c.BackColor)
                   ' 戻るの後も電卓は使える
                   Assert.True(c.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearsAndBackOnTypedDigits()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("O00200R")
                   c.cmbNum1.PerformClick() : c.cmbNum2.PerformClick() : c.cmbNum3.PerformClick()
                   Assert.Equal("123", Trim(c.tbNum.Text))
                   ' Back drops only the last typed digit, 123 to 12, while CE empties the whole
                   ' entry.
                   c.cmbBack.PerformClick()
                   Assert.Equal("12", Trim(c.tbNum.Text))
                   c.cmbClearEntry.PerformClick()
                   Assert.Equal("", c.tbNum.Text)
                   Assert.Equal("Input", c.lbIR.Text)

                   c.cmbNum4.PerformClick()
                   ' After CE the next digit starts a new entry, which the formula field shows as
                   ' the reference X00 rather than as digits; Clear then empties both fields and
                   ' resets the status label.
                   Assert.Equal(" X00", c.tbFormula.Text)
                   c.cmbClear.PerformClick()
                   Assert.Equal("", c.tbNum.Text)
                   Assert.Equal("", c.tbFormula.Text)
                   Assert.Equal("（入力値　または　計算結果）", c.lbIR.Text)

                   ' 短い数の後の長い数も55文字ごとに改行する
                   c = Ui.Calc("O01000R")
                   ' 250 threes give a square root far longer than one line, so every line of
                   ' tbNum must stay within 56 characters.
                   Keys(c, New String("3"c, 250) & " √")
                   Assert.All(c.tbNum.Lines, Sub(l) Assert.InRange(l.Length, 0, 56))
               End Sub)
    End Sub

    <Fact>
    Public Sub FirstHeightRestoresSize()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("O00200R")
                   ' tbNum follows the form height one for one: 600 − 375 = 225 extra pixels make
                   ' it 70 + 225 = 295.
                   c.Height = 600
                   Assert.Equal(295, c.tbNum.Height)
                   c.最初の高さに戻すToolStripMenuItem.PerformClick()
                   Assert.Equal(New Size(627, 375), c.Size)
                   Assert.Equal(70, c.tbNum.Height)
               End Sub)
    End Sub
End Class
