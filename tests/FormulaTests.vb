''' <summary>
''' 数式の計算（FormulaExe）を、フォームの既定のインスタンスをボタンと同じ呼び出しで操作して確かめる。
''' </summary>
Public Class FormulaTests
    ' 数式計算モードで、数式欄に f を書いて Exec（結果の表示中なら先に Exec で数式へ戻る）。
    Private Shared Function Exec(ByVal c As EBigCalculator, ByVal f As String) As String
        ' A displayed result is left with one = before the formula is replaced, so the second =
        ' evaluates from the editing state.
        If Left(c.lbIR.Text, 4) = "計算結果" Then c.CmdBtn_Control("=", "cee")
        c.tbFormula.Text = f
        c.CmdBtn_Control("=", "cee")
        ' Num strips grouping spaces and line breaks, so results compare as plain strings such as
        ' 7.
        Return Num(c)
    End Function

    <Fact>
    Public Sub StepModeCalculatesWithPrecedenceAndParentheses()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("O00200R")
                   ' Keys are evaluated with precedence, not left to right: 1 + 2 * 3 gives 7, not
                   ' 9.
                   Keys(c, "1 + 2 * 3 =")
                   Assert.Equal("7.", Num(c))
                   Keys(c, "2 * ( 3 + 4 ) =")
                   Assert.Equal("14.", Num(c))
                   Assert.Equal(" X08", c.tbFormula.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FormulaModeAsksVariablesAndRepeats()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("O00200R")
                   Keys(c, "3")
                   ' Memory A gets 3 while still in step mode, before the switch to formula mode.
                   c.Memo_Control("A", "Add")
                   Ui.Reply(DialogResult.Yes)
                   c.数式計算ToolStripMenuItem_Click(Nothing, Nothing)
                   ' Memo X inserts the variable prefix and the typed 01 completes it as X01.
                   c.Memo_Control("X", "Memo")
                   Keys(c, "01 *")
                   c.Memo_Control("A", "Memo")
                   Keys(c, "+ 2 =")
                   Assert.Equal(" X01 * A + 2", c.tbFormula.Text)
                   Assert.Equal("X01", c.lbX.Text)
                   ' Executing stops to ask for X01; with 5 typed the formula gives 5 × 3 + 2 =
                   ' 17, since A holds 3.
                   Assert.Equal("Input", c.lbIR.Text)
                   Keys(c, "5 =")
                   Assert.Equal("17.", Num(c))
                   ' Further = presses cycle: back to editing, then the recalled earlier X01 value
                   ' 5, then the recomputed 17.
                   Keys(c, "=")
                   Assert.Equal("数式の入力中", c.lbIR.Text)
                   Keys(c, "=")
                   Assert.Equal(" Recalled Memo.X", c.lbIR.Text)
                   Assert.Equal("5.", Num(c))
                   Keys(c, "=")
                   Assert.Equal("17.", Num(c))
               End Sub)
    End Sub

    <Fact>
    Public Sub RetypedVariableIsUsedBy1ByxAndMemoryAdd()
        Ui.Run(Sub()
                   ' 呼び出された X01 = 3 の上に 6 を打つ。CE で消してから打っても同じ
                   For Each ce In {False, True}
                       Dim c = Ui.Calc("B00200R")
                       Exec(c, "X01 * 2")
                       Keys(c, "3 =")
                       Assert.Equal("6.", Num(c))
                       Keys(c, "= =")
                       ' The first = after the result returns to editing and the second recalls
                       ' X01, showing the 3 typed earlier.
                       Assert.Equal("3.", Num(c))
                       If ce Then c.cmbClearEntry.PerformClick()
                       ' The 6 replaces the recalled 3 everywhere: 1/x gives 1/6, rerunning gives
                       ' 1/6 × 2 = 0.333…, and recalling A shows 6 was the value added to memory.
                       Keys(c, "6")
                       c.Memo_Control("A", "Add")
                       Keys(c, "1/x")
                       Assert.StartsWith("0.16666666666", Num(c))
                       Keys(c, "=")
                       Assert.StartsWith("0.33333333333", Num(c))
                       c.Memo_Control("A", "ReC")
                       Assert.Equal("6.", Num(c))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub MemoryXRecallsEarlierResults()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("O00200R")
                   ' 1 + 2 = gives 3 and ^2 squares it to 9, leaving two results to recall.
                   Keys(c, "1 + 2 = ^2")
                   c.cmbMemoReCall.PerformClick()
                   ' Recall X first shows the latest result, 9; pressing it again moves to X02 and
                   ' the earlier 3.
                   c.Memo_Control("X", "ReC")
                   Assert.Equal("9.", Num(c))
                   c.Memo_Control("X", "ReC")
                   Assert.Equal("X02", c.lbX.Text)
                   Assert.Equal("3.", Num(c))
               End Sub)
    End Sub

    <Fact>
    Public Sub PrecedenceAndAssociativity()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("O00200D")
                   ' 2 ^ 3 ^ 2 is 512, that is 2 ^ 9, so powers group from the right.
                   Keys(c, "2 ^ 3 ^ 2 =")
                   Assert.Equal("512.", Num(c))
                   Ui.Reply(DialogResult.Yes)
                   c.数式計算ToolStripMenuItem_Click(Nothing, Nothing)
                   ' Unary minus applies after the power, giving −(2²) = −4 and 2 × −(3²) = −18,
                   ' while / and − group from the left: 12 / 3 / 2 − 1 − 2 = 2 − 1 − 2 = −1.
                   Assert.Equal("-4.", Exec(c, "-2 ^ 2"))
                   Assert.Equal("-18.", Exec(c, "2 * -3 ^ 2"))
                   Assert.Equal("-1.", Exec(c, "12 / 3 / 2 - 1 - 2"))
                   ' Sin はべき乗の後、後置の ^2 は前置の関数より先
                   Assert.StartsWith("0.98768834059513772619", Exec(c, "Sin 3 ^ 4"))
                   ' 2.5 is squared first to 6.25, then truncated to 6, and the formula text is
                   ' kept as typed.
                   Assert.Equal("6.", Exec(c, "Fix 2.5 ^2"))
                   Assert.Equal(" Fix 2.5 ^2", c.tbFormula.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ArrangeReadsUnspacedLowerCaseText()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("B00200D")
                   ' Unspaced lower-case text is split into tokens and rewritten with canonical
                   ' names and spacing, and x5 becomes the variable X05.
                   Exec(c, "x5^2+2^10mod1000-abs-1.5E+2*3√8^2")
                   Assert.Equal(" X05 ^2 + 2 ^ 10 Mod 1000 - Abs - 1.5e+2 * 3√ 8 ^2", c.tbFormula.Text)
                   Assert.Equal("X05", c.lbX.Text)
                   Keys(c, "3 =")
                   ' With X05 = 3: 3^2 = 9 plus 1024 Mod 1000 = 24 gives 33, and Abs takes only
                   ' −150 before × (3√8)² = 4, so 33 − 600 = −567.
                   Assert.Equal("-567.", Num(c))
                   Assert.StartsWith("183.14159265358979323846", Exec(c, "SIN-1(e^0)*2+pai-e"))
                   Assert.Equal(" Sin-1 ( e^ 0 ) * 2 + Pai - E", c.tbFormula.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ErrorsShowMessageAndLeaveFormulaForEditing()
        Ui.Run(Sub()
                   Dim c = Ui.Calc("B00200R")
                   ' Each case holds the typed text, the rearranged text left in the formula
                   ' field, and the message body shown under the title 数式の計算.
                   Dim cases = {({"(1+2", " ( 1 + 2", "括弧の対応がとれていません。"}),
                                ({"2*", " 2 *", "* の後に数値がありません。"}),
                                ({"2+foo", " 2 + foo", "数式に不明な記号「foo」があります。"}),
                                ({"1/(2-2)", " 1 / ( 2 - 2 )", "/ の計算が正常に行われませんでした。"})}
                   For Each t In cases
                       ' Each error raises one message box, so each case queues one OK before
                       ' executing.
                       Ui.Reply(DialogResult.OK)
                       Exec(c, t(0))
                       Assert.Equal("数式の計算|" & t(2), Ui.Shown(Ui.Shown.Count - 1))
                       ' lbX.Tag is marked Err. and the form stays in editing, so the formula can
                       ' be corrected.
                       Assert.Equal("Err.", c.lbX.Tag)
                       Assert.Equal("数式の入力中", c.lbIR.Text)
                       Assert.Equal(t(1), c.tbFormula.Text)
                   Next
                   ' 逐次計算でも数式はそのまま残る
                   c = Ui.Calc("O00200R")
                   Ui.Reply(DialogResult.OK)
                   Keys(c, "1 / 0 =")
                   Assert.Equal("数式の計算|/ の計算が正常に行われませんでした。", Ui.Shown(Ui.Shown.Count - 1))
                   ' Keyed numbers appear in the formula as X00 and X01, and the failing division
                   ' leaves them in place.
                   Assert.Equal(" X00 / X01", c.tbFormula.Text)
               End Sub)
    End Sub
End Class
