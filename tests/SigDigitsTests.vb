''' <summary>
''' Checks the significant-digits dialog and the standard-200 menu item through the figure count
''' Ksize, the word count Nsize, the number scrollbar range and the precision of memory A, whose
''' value must survive resizing. Choose builds a reply that moves the dialog's scrollbar and presses
''' OK or Cancel. MemoA reads the private MemoAE array by reflection to inspect memory A directly.
''' The numbers tie together at ten digits per word: 300 figures give Nsize and a precision of 30,
''' 200 give 20.
''' </summary>
Public Class SigDigitsTests
    ''' <summary>ダイアログでスクロールバーを桁数 n へ動かし、ボタン b を押す答え。</summary>
    Private Function Choose(ByVal n As Integer, ByVal b As DialogResult) As Action(Of Form)
        Return Sub(f)
                   Dim d As SigDigits = f
                   d.hsbSigDigits.Value = n
                   ' Setting Value from code does not raise Scroll, so the handler is called by
                   ' hand with the same position a user drag would send.
                   d.hsbSigDigits_Scroll(d.hsbSigDigits, New ScrollEventArgs(ScrollEventType.ThumbPosition, n))
                   If b = DialogResult.OK Then d.btnOK.PerformClick() Else d.btnCancel.PerformClick()
               End Sub
    End Function

    Private Function MemoA(ByVal c As EBigCalculator) As XGFloat
        Dim fi = GetType(EBigCalculator).GetField("MemoAE", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return CType(fi.GetValue(c), XGFloat())(0)
    End Function

    <Fact>
    Public Sub DialogAppliesChosenDigitsAndCancelKeepsThem()
        Ui.Run(Sub()
                   Dim c = Ui.Calc()
                   ' 123 をメモリＡへ加える
                   c.cmbNum1.PerformClick() : c.cmbNum2.PerformClick() : c.cmbNum3.PerformClick()
                   c.cmbMemoPlus.PerformClick() : c.cmbMemoA.PerformClick()
                   Dim a As String = SjToMj_X2C(MemoA(c))
                   Assert.StartsWith("123", a)

                   Ui.Reply(Choose(300, DialogResult.Cancel))
                   c.桁数指定フォームToolStripMenuItem.PerformClick()
                   Assert.Equal(200, c.Ksize)
                   Assert.Equal("200", Trim(c.lbFigures.Text))

                   Ui.Reply(Choose(300, DialogResult.OK))
                   ' Applying 300 digits also shows a message box titled 桁数の大きな電卓有効桁数, answered by
                   ' this second reply; it is the third dialog recorded, after both digit dialogs.
                   Ui.Reply(DialogResult.OK)
                   c.桁数指定フォームToolStripMenuItem.PerformClick()
                   Assert.Equal("桁数の大きな電卓有効桁数", Split(Ui.Shown(2), "|")(0))
                   Assert.Equal(300, c.Ksize)
                   Assert.Equal(30, c.Nsize)
                   Assert.Equal("300", Trim(c.lbFigures.Text))
                   Assert.Equal(30, MemoA(c).Precision)
                   Assert.Equal(a, SjToMj_X2C(MemoA(c)))
                   Assert.Equal(7, c.NumberScrollBar.Maximum)
               End Sub)
    End Sub

    <Fact>
    Public Sub Standard200BringsDigitsBack()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("O00300R")
                   ' 起動時のメモリも保存した桁数の大きさ
                   Assert.Equal(30, MemoA(c).Precision)
                   Ui.Reply(DialogResult.OK)
                   c.標準200桁に戻すToolStripMenuItem.PerformClick()
                   Assert.Equal(200, c.Ksize)
                   Assert.Equal(20, c.Nsize)
                   Assert.Equal("200", c.lbFigures.Text)
                   Assert.Equal(20, MemoA(c).Precision)
                   Assert.Equal(5, c.NumberScrollBar.Maximum)
               End Sub)
    End Sub
End Class
