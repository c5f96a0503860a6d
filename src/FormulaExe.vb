''' <summary>
''' 数式の解析と計算。数式は空白で区切った字句の並び（" X00 + X01 * ( X02"）。
''' 括弧の中や計算済みの部分は zValues(k) を指す字句 "Zk" に置き換える。
''' FmArrange は Z のような不明な文字と数字を1つの字句にしないので、"Zk" はほかの字句と重ならない。
''' </summary>
Module FormulaExe
    ''' <summary>
    ''' Title shown on every error message box raised through FmErr.
    ''' </summary>
    Const FmTitle As String = "数式の計算"

    ''' <summary>
    ''' 字句の種類。2:数値 3:+ - 4:* / Mod 5:^ 6:前置関数 7:後置の ^2 ^3 ! 10:( 11:) 0:その他（空も）
    ''' </summary>
    Function FmPickUp(ByVal token As String) As Short
        Dim i As Short
        If token = "" Then Return 0
        ' Compares the token with the 38 key labels; the first exact, case-sensitive match decides
        ' the type from that label's index.
        For i = 0 To 37
            If token = EBigCalculator.KeyLabels(i) Then
                Select Case i
                    Case 0 To 4, 6 : Return 2       ' A～E, Pai
                    Case 7, 8 : Return 3
                    Case 9 To 11 : Return 4
                    Case 12 : Return 5
                    Case 13 To 15 : Return 7
                    Case 16 To 35 : Return 6
                    Case 36 : Return 10
                    Case 37 : Return 11
                End Select
                ' Index 5 is the one label not listed above, so only it falls through to type 0.
                Return 0                            ' 数字の付かない X
            End If
        Next
        ' Tokens outside the labels are values when they are "X" with two digits, "Z" followed
        ' only by digits (a bare "Z" is not a value), or a numeric literal.
        If token Like "X##" Then Return 2
        If Left(token, 1) = "Z" And Len(token) > 1 And Not Mid(token, 2) Like "*[!0-9]*" Then Return 2
        If FmIsNumber(token) Then Return 2
        Return 0
    End Function

    ''' <summary>
    ''' 数値の字句か。数字と小数点1つまで、後に e+ e- と数字が付いてもよい。
    ''' </summary>
    Private Function FmIsNumber(ByVal s As String) As Boolean
        Dim m, ex As String
        ' Only a lowercase e splits the mantissa from the exponent, which is the form FmArrange
        ' writes; "1.5e+10" gives m="1.5" and ex="+10".
        Dim k As Integer = InStr(s, "e")
        m = s : ex = ""
        If k > 0 Then m = Left(s, k - 1) : ex = Mid(s, k + 1)
        ' The mantissa must contain a digit, hold only digits and dots, and have at most one dot,
        ' so "." and "1.2.3" are rejected.
        If Not m Like "*#*" Or m Like "*[!0-9.]*" Or m Like "*.*.*" Then Return False
        ' When there is an exponent, it must start with + or - and the rest may hold only digits.
        If k > 0 And Not (ex Like "[+-]*" And Not Mid(ex, 2) Like "*[!0-9]*") Then Return False
        Return True
    End Function

    ''' <summary>
    ''' 括弧を外して数式を部分式に分ける。内側の括弧から順に pieces(0)… に入れ、親の式では "Zi" で指す。
    ''' pieces(nn) が一番外の式。formula は変えない。
    ''' </summary>
    Function FmCheck(ByVal formula As String, ByVal pieces() As String, ByRef nn As Short) As Short
        ' Index lv is the current nesting depth and st(0) is the outer level, so depths 1 to 100
        ' can be open at once.
        Dim st(100) As String       ' 括弧の深さごとの組み立て中の式
        Dim lv As Integer = 0
        Dim k As Short = 0

        nn = 0
        st(0) = ""
        ' Splitting on single spaces relies on the FmArrange form; the empty strings left by
        ' leading or doubled spaces are skipped below.
        For Each s As String In Split(formula, " ")
            If s = "(" Then
                lv += 1
                If lv > 100 Then Return FmErr("括弧の数が制限を越えています（<101）。")
                st(lv) = ""
            ElseIf s = ")" Then
                If lv = 0 Then Return FmErr("括弧の対応がとれていません。")
                ' At most 100 bracket pairs (k from 0 to 99) are accepted, which leaves
                ' pieces(100) as the highest slot for the outer expression.
                If k > 99 Then Return FmErr("括弧の数が制限を越えています（<101）。")
                ' Pieces are numbered in the order their brackets close; "( X00 + ( X01 ) )" gives
                ' pieces(0)=" X01", pieces(1)=" X00 + Z0", pieces(2)=" Z1" and nn=2.
                pieces(k) = st(lv)
                lv -= 1
                st(lv) = st(lv) & " Z" & k
                k += 1
            ElseIf s <> "" Then
                st(lv) = st(lv) & " " & s
            End If
        Next
        If lv <> 0 Then Return FmErr("括弧の対応がとれていません。")
        ' Every Zk inside a piece names a lower index, so evaluating pieces(0) through pieces(nn)
        ' in order always meets inner results first.
        pieces(k) = st(0)
        nn = k
        Return 0
    End Function

    ''' <summary>
    ''' 後置の ^2 ^3 ! を計算し、次に ^ と前置関数を右から計算する（Sin 2 ^ 3 は Sin(8)、2 ^ 3 ^ 2 は 2^9）。
    ''' </summary>
    Function FmDFunc(ByRef piece As String, ByVal MemoAE() As XGFloat, ByVal XValues() As XGFloat, ByRef zIndex As Short, ByVal zValues() As XGFloat) As Short
        Dim i, n As Integer
        Dim a As XGFloat
        Dim tk As List(Of String) = FmTokens(piece)

        ' FmTokens has already shown its message when it returns Nothing, so only -1 is passed
        ' back.
        If tk Is Nothing Then Return -1
        i = 0
        Do While i < tk.Count
            ' The operator and the value before it become one Z token at i-1 and i is not
            ' advanced, so the token now at i is checked next; "X00 ^2 !" becomes "Z0 !" and then
            ' "Z1".
            If FmPickUp(tk(i)) = 7 Then
                If i = 0 OrElse FmPickUp(tk(i - 1)) <> 2 Then Return FmErr(tk(i) & " の前に数値がありません。")
                If FmValue(tk(i - 1), MemoAE, XValues, zValues, a) <> 0 Then Return -1
                ' A postfix function takes one argument, so the same value is passed as both
                ' operands.
                If FmCalc(tk(i), a, a, tk, i - 1, 2, zIndex, zValues) <> 0 Then Return -1
            Else
                i += 1
            End If
        Loop
        ' Scanning right to left makes ^ group to the right and lets a prefix function take the
        ' already-computed power on its right.
        i = tk.Count - 1
        Do While i >= 0
            Select Case FmPickUp(tk(i))
                Case 5
                    ' FmBinary leaves one Z at i-1, and with the step below the scan resumes just
                    ' left of it; for "2 ^ 3 ^ 2", the ^ at 3 leaves "2 ^ Z0" and the ^ at 1
                    ' leaves "Z1".
                    If FmBinary(tk, i, MemoAE, XValues, zIndex, zValues) <> 0 Then Return -1
                    i -= 1
                Case 6
                    ' The argument may carry signs, as in "Sin - 3"; the function name and its n
                    ' argument tokens become a single Z token.
                    n = FmOperand(tk, i + 1, MemoAE, XValues, zValues, a)
                    If n < 0 Then Return -1
                    If n = 0 Then Return FmErr(tk(i) & " の後に数値がありません。")
                    If FmCalc(tk(i), a, a, tk, i, n + 1, zIndex, zValues) <> 0 Then Return -1
            End Select
            i -= 1
        Loop
        piece = FmJoin(tk)
        Return 0
    End Function

    ''' <summary>
    ''' * / Mod を左から計算する。
    ''' </summary>
    Function FmDmdm(ByRef piece As String, ByVal MemoAE() As XGFloat, ByVal XValues() As XGFloat, ByRef zIndex As Short, ByVal zValues() As XGFloat) As Short
        Dim i As Integer
        Dim tk As List(Of String) = FmTokens(piece)

        If tk Is Nothing Then Return -1
        i = 0
        Do While i < tk.Count
            ' After FmBinary the result sits at i-1 and the next operator moves to i, so i stays
            ' put; "6 / 3 * 2" becomes "Z0 * 2" and then "Z1".
            If FmPickUp(tk(i)) = 4 Then
                If FmBinary(tk, i, MemoAE, XValues, zIndex, zValues) <> 0 Then Return -1
            Else
                i += 1
            End If
        Loop
        piece = FmJoin(tk)
        Return 0
    End Function

    ''' <summary>
    ''' + - を左から計算する。式の先頭と演算子の直後の + - は符号。数値1つだけでも値を新しい枠に入れる。
    ''' </summary>
    Function FmDas(ByRef piece As String, ByVal MemoAE() As XGFloat, ByVal XValues() As XGFloat, ByRef zIndex As Short, ByVal zValues() As XGFloat) As Short
        Dim i, n, m As Integer
        Dim a, b As XGFloat
        Dim tk As List(Of String) = FmTokens(piece)

        If tk Is Nothing Then Return -1
        If tk.Count = 0 Then Return FmErr("数式または括弧の中が空です。")
        ' The first operand may carry leading signs, so "- X00" reads as the negated value with
        ' n=2.
        n = FmOperand(tk, 0, MemoAE, XValues, zValues, a)
        If n < 0 Then Return -1
        If n = 0 Then Return FmErr(tk(0) & " の前に数値がありません。")
        ' 数値1つだけのときも新しい枠に入れる
        If n = tk.Count Then
            If FmPut(a, tk, 0, n, zIndex, zValues) <> 0 Then Return -1
        End If
        i = n
        Do While i < tk.Count
            ' Each step needs a + or - at i, followed by an operand that may carry its own signs,
            ' so "3 - - 2" is 3 minus -2.
            If FmPickUp(tk(i)) <> 3 Then Return FmErr("数値の間に演算子がありません。")
            m = FmOperand(tk, i + 1, MemoAE, XValues, zValues, b)
            If m < 0 Then Return -1
            If m = 0 Then Return FmErr(tk(i) & " の後に数値がありません。")
            ' Tokens 0 through i+m collapse into one Z at index 0; FmPut has already advanced
            ' zIndex, so the result is read back from zIndex-1 and the next operator sits at 1.
            If FmCalc(tk(i), a, b, tk, 0, i + 1 + m, zIndex, zValues) <> 0 Then Return -1
            a = zValues(zIndex - 1)
            i = 1
        Loop
        piece = FmJoin(tk)
        Return 0
    End Function

    ''' <summary>
    ''' 入力された数式を1字句ずつ空白1つで区切る（" 12 + 3"、" Sin 3"、" X05 ^ 25"）。
    ''' 長いラベルから先に、英字は大文字小文字を区別せずに照合する。結果は tbFormulaTag にも入れる。
    ''' </summary>
    Function FmArrange(ByVal formula As String, ByVal XValues() As XGFloat) As String
        Dim p, k, l, i As Integer
        Dim c, tk, un, st As String

        st = "" : un = ""
        p = 1
        ' Past the end, Mid returns an empty string that fails every Like test, so each inner scan
        ' stops at the end of the formula.
        Do While p <= Len(formula)
            c = Mid(formula, p, 1)
            tk = ""
            If c = " " Then
                p += 1
            ElseIf (c = "X" Or c = "x") And Mid(formula, p + 1, 1) Like "#" Then
                ' X と1桁か2桁の数字は変数、2桁で書く
                k = 1
                If Mid(formula, p + 2, 1) Like "#" Then k = 2
                ' "X5" becomes "X05", while "X123" gives "X12" followed by the separate number 3.
                tk = "X" & Right("0" & Mid(formula, p + 1, k), 2)
                p += 1 + k
            Else
                ' Lengths run from 6 down to 1 so the longest label matching here wins, and the
                ' token takes the label's own spelling whatever case was typed.
                For l = 6 To 1 Step -1
                    For i = 0 To 37
                        If EBigCalculator.KeyLabelLengths(i) = l AndAlso
                           StrComp(Mid(formula, p, l), EBigCalculator.KeyLabels(i), CompareMethod.Text) = 0 Then
                            ' ^2 ^3 は後に数字が続かないときだけ（^25 は ^ と 25）
                            If (i = 13 Or i = 14) And Mid(formula, p + 2, 1) Like "[0-9.]" Then Continue For
                            tk = EBigCalculator.KeyLabels(i)
                            Exit For
                        End If
                    Next
                    If tk <> "" Then Exit For
                Next
                If tk <> "" Then
                    p += Len(tk)
                ElseIf c Like "[0-9.]" Then
                    ' 数値。途中の e+ e- は指数部
                    k = p
                    Do While Mid(formula, p, 1) Like "[0-9.]"
                        p += 1
                    Loop
                    tk = Mid(formula, k, p - k)
                    ' An exponent is taken only when e or E is directly followed by a sign, and it
                    ' is written with a lowercase e ("1.5E+10" becomes "1.5e+10"); otherwise the e
                    ' is scanned again as its own token.
                    If Mid(formula, p, 1) Like "[eE]" And Mid(formula, p + 1, 1) Like "[+-]" Then
                        k = p + 2
                        p = k
                        Do While Mid(formula, p, 1) Like "#"
                            p += 1
                        Loop
                        tk = tk & "e" & Mid(formula, k - 1, p - k + 1)
                    End If
                Else
                    ' 不明な文字は続く限り1つの字句にまとめる
                    un = un & c
                    p += 1
                    Continue Do
                End If
            End If
            ' A pending run of unknown characters is emitted before the next known token; a space
            ' also ends the run this way.
            If un <> "" Then st = st & " " & un : un = ""
            If tk <> "" Then st = st & " " & tk
        Loop
        If un <> "" Then st = st & " " & un
        EBigCalculator.tbFormulaTag = st
        Return st
    End Function

    ' 部分式を字句に分ける。不明な字句があればメッセージを出して Nothing を返す。
    Private Function FmTokens(ByVal piece As String) As List(Of String)
        Dim tk As New List(Of String)
        For Each s As String In Split(piece, " ")
            If s <> "" Then
                ' A single type-0 token rejects the whole piece, including the label that FmPickUp
                ' types as 0.
                If FmPickUp(s) = 0 Then
                    FmErr("数式に不明な記号「" & s & "」があります。")
                    Return Nothing
                End If
                tk.Add(s)
            End If
        Next
        Return tk
    End Function

    Private Function FmJoin(ByVal tk As List(Of String)) As String
        Dim st As String = ""
        For Each s As String In tk
            st = st & " " & s
        Next
        Return st
    End Function

    ' 数値の字句の値。Xnn, A～E, Pai, Zk, 数値。
    Private Function FmValue(ByVal s As String, ByVal MemoAE() As XGFloat, ByVal XValues() As XGFloat, ByVal zValues() As XGFloat, ByRef v As XGFloat) As Short
        If s Like "X##" Then
            ' Xnn and Zk are indexed by the digits after the letter; A to E map to MemoAE(0) to
            ' MemoAE(4).
            v = XValues(CInt(Mid(s, 2)))
        ElseIf Left(s, 1) = "Z" Then
            v = zValues(CInt(Mid(s, 2)))
        ElseIf Len(s) = 1 And s Like "[A-E]" Then
            v = MemoAE(Asc(s) - Asc("A"))
        ElseIf s = "Pai" Then
            ' Pai is computed at the current Nsize precision each time it is read.
            v = New XGFloat(EBigCalculator.Nsize)
            If BaseFunc.Functs("Pai", v, v, v) <> 0 Then Return FmErr("πの計算が正常に行われませんでした。")
        Else
            v = BaseFunc.MjToSj_C2X(s)
        End If
        Return 0
    End Function

    ' k からの数値（前に + - の符号が付いてもよい）を読む。読んだ字句の数、数値がなければ 0、誤りは -1。
    Private Function FmOperand(ByVal tk As List(Of String), ByVal k As Integer, ByVal MemoAE() As XGFloat, ByVal XValues() As XGFloat, ByVal zValues() As XGFloat, ByRef v As XGFloat) As Integer
        Dim n As Integer = 0
        Dim sg As Short = 1
        ' Each leading + or - is consumed and each - flips the sign, so "- - 3" yields 3 with a
        ' count of 3 tokens read.
        Do While k + n < tk.Count AndAlso FmPickUp(tk(k + n)) = 3
            If tk(k + n) = "-" Then sg = -sg
            n += 1
        Loop
        If k + n >= tk.Count OrElse FmPickUp(tk(k + n)) <> 2 Then Return 0
        If FmValue(tk(k + n), MemoAE, XValues, zValues, v) <> 0 Then Return -1
        v.Sign = v.Sign * sg
        Return n + 1
    End Function

    ' tk(i) の2項演算子を前後の数値で計算し、左の数値から右の数値（符号を含む）までを値の参照に置き換える。
    Private Function FmBinary(ByVal tk As List(Of String), ByVal i As Integer, ByVal MemoAE() As XGFloat, ByVal XValues() As XGFloat, ByRef zIndex As Short, ByVal zValues() As XGFloat) As Short
        Dim a, b As XGFloat
        ' The left operand must be a single value token without a sign of its own; any sign before
        ' it stays in the piece for FmDas.
        If i = 0 OrElse FmPickUp(tk(i - 1)) <> 2 Then Return FmErr(tk(i) & " の前に数値がありません。")
        Dim n As Integer = FmOperand(tk, i + 1, MemoAE, XValues, zValues, b)
        If n < 0 Then Return -1
        If n = 0 Then Return FmErr(tk(i) & " の後に数値がありません。")
        If FmValue(tk(i - 1), MemoAE, XValues, zValues, a) <> 0 Then Return -1
        ' The n+2 tokens are the left value, the operator and the n tokens of the right operand.
        Return FmCalc(tk(i), a, b, tk, i - 1, n + 2, zIndex, zValues)
    End Function

    ' Functs で計算し、tk の k から n 個の字句をその値の参照に置き換える。
    Private Function FmCalc(ByVal op As String, ByVal a As XGFloat, ByVal b As XGFloat, ByVal tk As List(Of String), ByVal k As Integer, ByVal n As Integer, ByRef zIndex As Short, ByVal zValues() As XGFloat) As Short
        Dim r As New XGFloat(EBigCalculator.Nsize)
        If BaseFunc.Functs(op, a, b, r) <> 0 Then Return FmErr(op & " の計算が正常に行われませんでした。")
        Return FmPut(r, tk, k, n, zIndex, zValues)
    End Function

    ' 値を新しい枠 zValues(zIndex) に入れ、tk の k から n 個の字句を "Z" & zIndex に置き換える。
    Private Function FmPut(ByVal r As XGFloat, ByVal tk As List(Of String), ByVal k As Integer, ByVal n As Integer, ByRef zIndex As Short, ByVal zValues() As XGFloat) As Short
        ' Slots 0 to 100 may be filled; because zIndex is passed by reference, it counts slots
        ' across all passes of one calculation.
        If zIndex > 100 Then Return FmErr("計算途中の値の数が制限を越えました（<101）。")
        zValues(zIndex) = r
        ' The n tokens shrink to one, so the positions after k move back by n-1, which the
        ' callers' index handling relies on.
        tk.RemoveRange(k, n)
        tk.Insert(k, "Z" & zIndex)
        zIndex += 1
        Return 0
    End Function

    ' 誤りを表示し、MsgBoxBC と同じく lbX.Tag を "Err." にする（閉じた Enter を = や Exec にしない）。
    Private Function FmErr(ByVal st As String) As Short
        ' Returns -1 so that a caller can report an error and fail in a single Return statement.
        MsgBox(st, vbOKOnly, FmTitle)
        EBigCalculator.lbX.Tag = "Err."
        Return -1
    End Function
End Module
