''' <summary>
''' 多倍長計算の基本関数。数値文字列と XGFloat の変換、演算と関数の計算をする。
''' 内部では Dec（値 = M × 10^E、M は符号付き）で、有効桁数に保護桁を加えて計算する。
''' </summary>
Module BaseFunc
    ''' <summary>
    ''' A number is M × 10^E with signed integer M, and it is not normalized. For example, 12 may be
    ''' M = 12, E = 0 or M = 120, E = -1, so equality goes through DCmp.
    ''' </summary>
    Private Structure Dec
        Public M As BigInteger
        Public E As Long
        Public Sub New(ByVal nM As BigInteger, ByVal nE As Long)
            M = nM : E = nE
        End Sub
    End Structure

    Private Const ExpLimit As Long = 2000000000     ' 指数の限界（tbNum_TextChanged と同じ）
    ''' <summary>
    ''' Working precision in significant digits, which every D function reads through Rnd. Functs
    ''' resets it on each call, so a raised value left behind when an exception skips a restore does
    ''' not reach the next operation.
    ''' </summary>
    Private Wp As Integer = 230                      ' 作業桁数
    Private ReadOnly P10 As New Dictionary(Of Integer, BigInteger)
    Private PaiC, Ln10C As Dec                       ' 定数の控え
    Private PaiP As Integer = -1, LnP As Integer = -1

#Region "Functs:演算と関数"
    ''' <summary>
    ''' op の演算・関数を計算して r に入れる。正常なら 0、できないときは -1（r は正常値でない値）。
    ''' </summary>
    Function Functs(ByVal op As String, ByRef a As XGFloat, ByRef b As XGFloat, ByRef r As XGFloat) As Short
        Dim n As Short = EBigCalculator.Nsize
        EBigCalculator.lbBusy.Visible = True
        EBigCalculator.lbBusy.Refresh()
        Try
            ' An XGFloat of n + 1 ten-digit words holds 10(n + 1) digits, and 20 guard digits are
            ' added, so n = 20 gives 230.
            Wp = 10 * (n + 1) + 20
            Dim x As Dec = FromXG(a)
            Dim y, z As Dec
            If op = "+" Or op = "-" Or op = "*" Or op = "/" Or op = "Mod" Or op = "^" Then y = FromXG(b)
            Select Case op
                Case "+" : z = DAdd(x, y)
                Case "-" : z = DSub(x, y)
                Case "*" : z = DMul(x, y)
                Case "/" : z = DDiv(x, y)
                Case "Mod" : z = DMod(x, y)
                Case "^" : z = DPow(x, y)
                Case "^2" : z = DMul(x, x)
                Case "^3" : z = DMul(DMul(x, x), x)
                Case "!" : z = DFact(x)
                Case "√" : z = DSqrt(x)
                Case "3√" : z = DCbrt(x)
                Case "Sin", "Cos", "Tan"
                    Dim sn, cs As Dec
                    SinCos(x, sn, cs)
                    If op = "Sin" Then
                        z = sn
                    ElseIf op = "Cos" Then
                        z = cs
                    Else
                        ' In Degree or Gradian, an odd multiple of a right angle gives an exact
                        ' zero cosine, so DDiv throws DivideByZeroException and the catch returns
                        ' -1.
                        z = DDiv(sn, cs)
                    End If
                Case "Sin-1" : z = FromRad(DAsin(x))
                Case "Cos-1" : z = FromRad(DAcos(x))
                Case "Tan-1" : z = FromRad(DAtan(x))
                Case "Sinh" : z = DSinh(x, False)
                Case "Cosh" : z = DSinh(x, True)
                Case "Tanh" : z = DTanh(x)
                Case "Sinh-1" : z = DAsinh(x)
                Case "Cosh-1" : z = DAcosh(x)
                Case "Tanh-1" : z = DAtanh(x)
                Case "Ln" : z = DLn(x)
                Case "Log" : z = DLog(x)
                Case "e^" : z = DExp(x)
                Case "Abs" : z = DAbs(x)
                Case "Round" : z = DRound(x)
                Case "Fix" : z = DFix(x)
                Case "Pai" : z = Pai()
                Case Else : Throw New ArithmeticException("未知の演算: " & op)
            End Select
            r = ToXG(z, n)
            Return 0
        Catch ex As ArithmeticException
            r = New XGFloat(n)
            r.Flags = 2
            Return -1
        Finally
            EBigCalculator.lbBusy.Visible = False
        End Try
    End Function
#End Region

#Region "文字列との変換"
    ''' <summary>
    ''' 数値欄の文字列を XGFloat にする。空白と改行は無視し、数でない文字列は Flags 2 にする。
    ''' </summary>
    Function MjToSj_C2X(ByVal text As String) As XGFloat
        Dim n As Short = EBigCalculator.Nsize
        Dim d As Dec
        Try
            If ParseDec(text, d) Then Return ToXG(d, n)
        Catch ex As OverflowException
        End Try
        Dim bad As New XGFloat(n)
        bad.Flags = 2
        Return bad
    End Function

    ''' <summary>
    ''' XGFloat を有効桁数以内に丸めて数値欄の文字列にする。固定小数点で Ksize + 10 文字を越えるときは e 形式。
    ''' </summary>
    Function SjToMj_X2C(ByVal x As XGFloat) As String
        If x.Flags = 2 Then Return "正常値でない"
        Dim d As Dec = FromXG(x)
        If d.M.IsZero Then Return "0."
        Dim k As Integer = EBigCalculator.Ksize
        d = Rnd(d, k)
        Dim s As String = BigInteger.Abs(d.M).ToString()
        ' p is the position of the leading digit, taken before trailing zeros are trimmed so the
        ' trim cannot move it. M = 12345, E = -2 gives p = 2 and "123.45".
        Dim p As Long = s.Length - 1 + d.E
        s = s.TrimEnd("0"c)
        Dim sg As String = If(d.M.Sign < 0, "-", "")
        Dim fl As Long
        ' fl is the length of the fixed form. For p ≥ 0 it is p + 1 digits, or all of s when some
        ' are fractional, plus the point. For p < 0 it is "0.", -p - 1 zeros and s, so 0.00125
        ' gives 7.
        If p >= 0 Then
            fl = Math.Max(p + 1, s.Length) + 1 + sg.Length
        Else
            fl = 2 + (-p - 1) + s.Length + sg.Length
        End If
        If fl <= k + 10 Then
            If p < 0 Then Return sg & "0." & New String("0"c, CInt(-p - 1)) & s
            If s.Length <= p + 1 Then Return sg & s & New String("0"c, CInt(p + 1 - s.Length)) & "."
            Return sg & s.Substring(0, CInt(p + 1)) & "." & s.Substring(CInt(p + 1))
        End If
        Return sg & s.Substring(0, 1) & "." & s.Substring(1) & "e" & If(p >= 0, "+", "-") & Math.Abs(p)
    End Function

    ' 空白・改行を除き、[-]数字[.数字][e[±]数字] を読む。
    Private Function ParseDec(ByVal text As String, ByRef d As Dec) As Boolean
        Dim t As New System.Text.StringBuilder
        For Each c As Char In text
            If c <> " "c And c <> ControlChars.Cr And c <> ControlChars.Lf Then t.Append(c)
        Next
        Dim s As String = t.ToString()
        ' pt counts the digits seen before the point, or is -1 if there is none. A second point or
        ' any other character ends the digit run, and what follows must be an exponent.
        Dim i As Integer = 0, pt As Integer = -1
        Dim neg As Boolean = s.StartsWith("-")
        If neg Then i = 1
        Dim dg As New System.Text.StringBuilder
        Do While i < s.Length
            Dim c As Char = s(i)
            If c >= "0"c And c <= "9"c Then
                dg.Append(c)
            ElseIf c = "."c And pt < 0 Then
                pt = dg.Length
            Else
                Exit Do
            End If
            i += 1
        Loop
        Dim ex As Long = 0
        If i < s.Length Then
            If s(i) <> "e"c And s(i) <> "E"c Then Return False
            Dim es As String = s.Substring(i + 1)
            If es <> "" And es <> "+" And es <> "-" Then
                If Not Long.TryParse(es, Globalization.NumberStyles.AllowLeadingSign, Globalization.CultureInfo.InvariantCulture, ex) Then Return False
            End If
        End If
        Dim m As BigInteger = If(dg.Length = 0, BigInteger.Zero, BigInteger.Parse(dg.ToString()))
        ' The exponent drops by the number of digits after the point. "12.5e3" gives digits 125
        ' and pt = 2, so E = 3 - 1 = 2 and the value is 12500.
        d = New Dec(If(neg, -m, m), ex - If(pt < 0, 0, dg.Length - pt))
        Return True
    End Function

    Private Function FromXG(ByVal x As XGFloat) As Dec
        If x.Flags = 2 Then Throw New ArithmeticException("正常値でない")
        If x.Sign = 0 Or x.Mantissa Is Nothing Then Return New Dec(0, 0)
        Dim m As BigInteger = 0
        ' Each word is a Double carrying ten decimal digits, word 0 first, and Exponent is the
        ' power of ten of word 0's units. Words 12 and 3400000000 with Exponent 0 give M =
        ' 123400000000, E = -10, that is 12.34.
        For k As Integer = 0 To x.Precision
            m = m * 10000000000L + New BigInteger(x.Mantissa(k))
        Next
        Return New Dec(If(x.Sign < 0, -m, m), x.Exponent - 10L * x.Precision)
    End Function

    ' 有効桁数に丸め、先頭語が 0 でない n 語の XGFloat にする（表示で二度丸めしない）。
    ' 指数が限界を越えれば OverflowException。
    Private Function ToXG(ByVal d As Dec, ByVal n As Short) As XGFloat
        Dim r As New XGFloat(n)
        If d.M.IsZero Then Return r
        d = Rnd(d, EBigCalculator.Ksize)
        Dim p As Long = Tp(d)
        ' ex is p rounded down to a multiple of ten, so word 0 holds the leading one to ten
        ' digits. p = 23 gives 20, p = -3 gives -10 and p = -11 gives -20.
        Dim ex As Long = If(p >= 0, (p \ 10) * 10, -((-p + 9) \ 10) * 10)
        ' Digits below the last word's unit 10^(ex - 10n) are rounded off, so E becomes ex - 10n.
        ' If d has no digits that low, Rnd returns it unchanged and the next line scales M up
        ' instead.
        Dim q As BigInteger = Rnd(d, CInt(NDig(d.M) - (ex - 10L * n - d.E))).M
        If ex - 10L * n < d.E Then q *= Pow10(CInt(d.E - (ex - 10L * n)))
        q = BigInteger.Abs(q)
        ' A rounding carry up to 10^(10(n + 1)) no longer fits in n + 1 words, so the value moves
        ' up one word. p is then recomputed for the ExpLimit test.
        If q >= Pow10(10 * (n + 1)) Then
            ex += 10
            q /= 10000000000L
        End If
        p = NDig(q) - 1 + ex - 10L * n
        If p > ExpLimit Or p < -ExpLimit Then Throw New OverflowException()
        Dim s As String = q.ToString().PadLeft(10 * (n + 1), "0"c)
        For k As Integer = 0 To n
            r.Mantissa(k) = CDbl(Long.Parse(s.Substring(10 * k, 10)))
        Next
        r.Sign = CShort(d.M.Sign)
        r.Exponent = ex
        Return r
    End Function
#End Region

#Region "Dec の基本演算"
    Private Function Pow10(ByVal n As Integer) As BigInteger
        Dim r As BigInteger
        If P10.TryGetValue(n, r) Then Return r
        r = BigInteger.Pow(10, n)
        If n <= 20000 Then P10(n) = r
        Return r
    End Function

    ' 桁数
    Private Function NDig(ByVal m As BigInteger) As Integer
        If m.IsZero Then Return 0
        m = BigInteger.Abs(m)
        Dim d As Integer = CInt(Math.Floor(BigInteger.Log10(m))) + 1
        If m >= Pow10(d) Then d += 1
        If m < Pow10(d - 1) Then d -= 1
        Return d
    End Function

    ' 先頭の桁の位（10^Tp ≤ |x| < 10^(Tp+1)）
    Private Function Tp(ByVal x As Dec) As Long
        Return NDig(x.M) - 1 + x.E
    End Function

    ' 有効 n 桁へ四捨五入（0.5 は絶対値の大きい方へ）
    Private Function Rnd(ByVal x As Dec, ByVal n As Integer) As Dec
        Dim k As Integer = NDig(x.M) - n
        If k <= 0 Then Return x
        Dim rm As BigInteger
        Dim q As BigInteger = BigInteger.DivRem(x.M, Pow10(k), rm)
        ' DivRem truncates and rm keeps the sign of M, so ties round away from zero. -1250 to two
        ' digits gives -12 with rm = -50, then -13, that is -1300. 995 to two digits carries to M
        ' = 100.
        If BigInteger.Abs(rm) * 2 >= Pow10(k) Then q += x.M.Sign
        Return New Dec(q, x.E + k)
    End Function

    Private Function DI(ByVal v As Long) As Dec
        Return New Dec(v, 0)
    End Function

    Private Function Neg(ByVal x As Dec) As Dec
        Return New Dec(-x.M, x.E)
    End Function

    Private Function DAbs(ByVal x As Dec) As Dec
        Return New Dec(BigInteger.Abs(x.M), x.E)
    End Function

    Private Function DAdd(ByVal a As Dec, ByVal b As Dec) As Dec
        If a.M.IsZero Then Return Rnd(b, Wp)
        If b.M.IsZero Then Return Rnd(a, Wp)
        Dim g As Long = Tp(a) - Tp(b)
        If g > Wp + 2 Then Return Rnd(a, Wp)
        If g < -Wp - 2 Then Return Rnd(b, Wp)
        Dim e As Long = Math.Min(a.E, b.E)
        ' Both values are aligned at the smaller exponent and added exactly before one rounding.
        ' 12 plus 0.5 (M = 5, E = -1) gives 120 + 5 = 125 at E = -1.
        Return Rnd(New Dec(a.M * Pow10(CInt(a.E - e)) + b.M * Pow10(CInt(b.E - e)), e), Wp)
    End Function

    Private Function DSub(ByVal a As Dec, ByVal b As Dec) As Dec
        Return DAdd(a, Neg(b))
    End Function

    Private Function DMul(ByVal a As Dec, ByVal b As Dec) As Dec
        Return Rnd(New Dec(a.M * b.M, a.E + b.E), Wp)
    End Function

    Private Function DDiv(ByVal a As Dec, ByVal b As Dec) As Dec
        If b.M.IsZero Then Throw New DivideByZeroException()
        If a.M.IsZero Then Return a
        ' s shifts a so that the truncating integer quotient has at least Wp + 1 digits. With Wp =
        ' 5, 1/3 takes s = 7, and 10^7 \ 3 = 3333333 at E = -7 rounds to 0.33333.
        Dim s As Integer = Math.Max(0, Wp + 2 + NDig(b.M) - NDig(a.M))
        Return Rnd(New Dec(BigInteger.Divide(a.M * Pow10(s), b.M), a.E - b.E - s), Wp)
    End Function

    ' 符号 (a − b)
    Private Function DCmp(ByVal a As Dec, ByVal b As Dec) As Integer
        ' Different signs decide at once. With equal signs, two zeros are equal and a higher
        ' leading position wins, reversed for negatives. Only equal positions need the exact
        ' aligned compare.
        If a.M.Sign <> b.M.Sign Then Return Math.Sign(a.M.Sign - b.M.Sign)
        If a.M.IsZero Then Return 0
        Dim ta As Long = Tp(a), tb As Long = Tp(b)
        If ta <> tb Then Return If(ta > tb, a.M.Sign, -a.M.Sign)
        Dim e As Long = Math.Min(a.E, b.E)
        Return BigInteger.Compare(a.M * Pow10(CInt(a.E - e)), b.M * Pow10(CInt(b.E - e)))
    End Function

    Private Function IsWhole(ByVal a As Dec) As Boolean
        If a.M.IsZero Or a.E >= 0 Then Return True
        If -a.E > NDig(a.M) Then Return False
        Return BigInteger.Remainder(a.M, Pow10(CInt(-a.E))).IsZero
    End Function

    ' 0 方向への切り捨て
    Private Function DFix(ByVal a As Dec) As Dec
        If a.E >= 0 Then Return a
        If -a.E > NDig(a.M) Then Return DI(0)
        Return New Dec(BigInteger.Divide(a.M, Pow10(CInt(-a.E))), 0)
    End Function

    ' 整数へ四捨五入（0.5 は絶対値の大きい方へ）
    Private Function DRound(ByVal a As Dec) As Dec
        ' Rounds to the count of integer digits with Rnd's half-away rule. 2.5 gives 3, 0.6 drops
        ' every digit and the tie test gives 1, and values under 0.1 return 0.
        If a.E >= 0 Then Return a
        If -a.E > NDig(a.M) Then Return DI(0)
        ' 整数部の桁数へ丸める
        Return Rnd(a, CInt(NDig(a.M) + a.E))
    End Function

    ' 整数の値
    Private Function ToBig(ByVal a As Dec) As BigInteger
        Dim f As Dec = DFix(a)
        Return f.M * Pow10(CInt(f.E))
    End Function

    ' 常用対数の見当
    Private Function Lg(ByVal a As Dec) As Double
        Dim t As Dec = Rnd(a, 15)
        Return Math.Log10(Math.Abs(CDbl(t.M))) + t.E
    End Function

    ' a − b × Fix(a / b)（符号は a）を厳密に
    Private Function DMod(ByVal a As Dec, ByVal b As Dec) As Dec
        If b.M.IsZero Then Throw New DivideByZeroException()
        If a.M.IsZero Then Return a
        Dim aa As Dec = DAbs(a), ab As Dec = DAbs(b)
        If DCmp(aa, ab) < 0 Then Return Rnd(a, Wp)
        Dim e As Long = Math.Min(a.E, b.E)
        Dim bm As BigInteger = ab.M * Pow10(CInt(b.E - e))
        ' Aligned to e, |a| is aa.M × 10^(a.E - e). Its remainder is built as (aa.M mod
        ' bm)(10^(a.E - e) mod bm) mod bm, so a large exponent gap never forms the full number.
        ' 10^100 mod 7 gives 4.
        Dim am As BigInteger = BigInteger.Remainder(aa.M, bm) * BigInteger.ModPow(10, a.E - e, bm) Mod bm
        Return Rnd(New Dec(If(a.M.Sign < 0, -am, am), e), Wp)
    End Function
#End Region

#Region "定数"
    ' 1/n の逆正接（hyp なら逆双曲線正接）× 10^d
    Private Function AtanInv(ByVal n As Integer, ByVal d As Integer, ByVal hyp As Boolean) As BigInteger
        ' Works in fixed point at scale 10^d. x runs through 10^d / n^(2k+1), each step truncated,
        ' and the loop ends when x reaches zero. Alternating signs give atan, and all plus signs
        ' give atanh.
        Dim x As BigInteger = Pow10(d) / n, s As BigInteger = x
        Dim n2 As Long = CLng(n) * n
        Dim k As Integer = 1
        Do
            x /= n2
            If x.IsZero Then Exit Do
            If hyp Or k Mod 2 = 0 Then s += x / (2 * k + 1) Else s -= x / (2 * k + 1)
            k += 1
        Loop
        Return s
    End Function

    Private Function Pai() As Dec
        If PaiP < Wp Then
            ' Machin's formula, π = 16 atan(1/5) - 4 atan(1/239), computed at Wp + 10 digits.
            ' Later calls with Wp ≤ PaiP only round the cached value.
            PaiC = New Dec(16 * AtanInv(5, Wp + 10, False) - 4 * AtanInv(239, Wp + 10, False), -(Wp + 10))
            PaiP = Wp
        End If
        Return Rnd(PaiC, Wp)
    End Function

    Private Function Ln10() As Dec
        If LnP < Wp Then
            ' ln10 = 3 ln2 + ln1.25 = 6 atanh(1/3) + 2 atanh(1/9)
            Ln10C = New Dec(6 * AtanInv(3, Wp + 10, True) + 2 * AtanInv(9, Wp + 10, True), -(Wp + 10))
            LnP = Wp
        End If
        Return Rnd(Ln10C, Wp)
    End Function
#End Region

#Region "べき乗・根・指数・対数"
    ' 整数の k 乗根の整数部（k = 2, 3）
    Private Function IRoot(ByVal n As BigInteger, ByVal k As Integer) As BigInteger
        If n.IsZero Then Return n
        Dim bits As Integer = CInt(Math.Ceiling(BigInteger.Log(n, 2))) + 1
        ' The start 2^(bits \ k + 1) lies above the root, and integer Newton steps fall until one
        ' fails to, leaving the floor of the root. For n = 10, k = 2 the steps are 8, 4, 3, and y
        ' = 3 returns 3.
        Dim x As BigInteger = BigInteger.Pow(2, bits \ k + 1)
        Do
            Dim y As BigInteger = ((k - 1) * x + n / BigInteger.Pow(x, k - 1)) / k
            If y >= x Then Return x
            x = y
        Loop
    End Function

    Private Function DSqrt(ByVal x As Dec) As Dec
        If x.M.Sign < 0 Then Throw New ArithmeticException("負の数の平方根")
        If x.M.IsZero Then Return x
        ' Scaling gives at least 2Wp + 2 digits, and s grows until E - s is even. With Wp = 5, 2
        ' becomes 2×10^12 with root 1414213 at E = -6, which rounds to 1.4142.
        Dim s As Long = Math.Max(0, 2 * Wp + 2 - NDig(x.M))
        If (x.E - s) Mod 2 <> 0 Then s += 1
        Return Rnd(New Dec(IRoot(x.M * Pow10(CInt(s)), 2), (x.E - s) \ 2), Wp)
    End Function

    Private Function DCbrt(ByVal x As Dec) As Dec
        If x.M.IsZero Then Return x
        Dim s As Long = Math.Max(0, 3 * Wp + 3 - NDig(x.M))
        Do While (x.E - s) Mod 3 <> 0
            s += 1
        Loop
        Dim r As BigInteger = IRoot(BigInteger.Abs(x.M) * Pow10(CInt(s)), 3)
        Return Rnd(New Dec(If(x.M.Sign < 0, -r, r), (x.E - s) \ 3), Wp)
    End Function

    Private Function DPow(ByVal a As Dec, ByVal b As Dec) As Dec
        If a.M.IsZero Then
            If b.M.Sign < 0 Then Throw New DivideByZeroException()
            Return DI(If(b.M.IsZero, 1, 0))
        End If
        If Not IsWhole(b) Then
            If a.M.Sign < 0 Then Throw New ArithmeticException("負の数の非整数乗")
            Dim save As Integer = Wp
            ' Non-integer powers are computed as exp(b·ln a). Lg(b) + log10(|Lg(a)| + 1) estimates
            ' the integer digits of b·log10 a, and that many digits are added because exp turns
            ' absolute error in its argument into relative error.
            Wp += CInt(Math.Max(0, Lg(b) + Math.Log10(Math.Abs(Lg(a)) + 1))) + 5
            Dim r As Dec = DExp(DMul(b, DLn(a)))
            Wp = save
            Return Rnd(r, Wp)
        End If
        If DCmp(DAbs(a), DI(1)) = 0 Then
            ' ±1 の整数乗
            Return DI(If(a.M.Sign < 0 And Not ToBig(b).IsEven, -1, 1))
        End If
        If Math.Abs(Lg(a)) * 10 ^ Lg(b) > ExpLimit + 10 Then Throw New OverflowException()
        Dim n As BigInteger = BigInteger.Abs(ToBig(b))
        Dim sv As Integer = Wp
        Wp += NDig(n) + 5
        Dim p As Dec = a, z As Dec = DI(1)
        ' Right-to-left binary powering: p runs through a, a², a⁴ and so on, and z takes the ones
        ' whose bit in n is set. 13 (1101) gives a·a⁴·a⁸, and 0 leaves z = 1.
        Do
            If Not n.IsEven Then z = DMul(z, p)
            n >>= 1
            If n.IsZero Then Exit Do
            p = DMul(p, p)
        Loop
        If b.M.Sign < 0 Then z = DDiv(DI(1), z)
        Wp = sv
        Return Rnd(z, Wp)
    End Function

    Private Function DFact(ByVal a As Dec) As Dec
        If a.M.Sign < 0 Or Not IsWhole(a) Then Throw New ArithmeticException("階乗は 0 以上の整数")
        If Tp(a) > 9 Then Throw New OverflowException()
        Dim n As Long = CLng(ToBig(a))
        If n > 1 AndAlso (n * Math.Log(n) - n + 0.5 * Math.Log(2 * Math.PI * n)) / Math.Log(10) > ExpLimit Then Throw New OverflowException()
        Dim sv As Integer = Wp
        Wp += 20
        Dim z As Dec = DI(1)
        Dim i As Long = 2
        Do While i <= n
            ' 小さな整数はまとめて掛ける
            Dim c As Long = 1
            ' Factors are gathered in a Long until it reaches 10^9, so 5! takes one DMul by 120.
            ' The Stirling test keeps n under about 2.5 × 10^8, so c stays below 2.5 × 10^17.
            Do While i <= n AndAlso c < 1000000000L
                c *= i
                i += 1
            Loop
            z = DMul(z, DI(c))
        Loop
        Wp = sv
        Return Rnd(z, Wp)
    End Function

    Private Function DExp(ByVal x As Dec) As Dec
        If x.M.IsZero Then Return DI(1)
        If Tp(x) >= 10 Then Throw New OverflowException()
        Dim sv As Integer = Wp
        Wp += CInt(Math.Max(0, Tp(x))) + 12
        ' x = q ln10 + f、0 ≤ f < ln10
        Dim t As Dec = DDiv(x, Ln10())
        Dim q As Dec = DFix(t)
        ' Turns DFix's truncation into a floor. x = -1 gives t ≈ -0.434, q = -1 and f ≈ 1.3026,
        ' and e^f ≈ 3.6788 shifted by 10^-1 is 0.36788.
        If t.M.Sign < 0 And DCmp(q, t) <> 0 Then q = DSub(q, DI(1))
        Dim f As Dec = DSub(x, DMul(q, Ln10()))
        ' f / 2^s のテイラー展開を s 回 2 乗する
        Dim s As Integer = CInt(Math.Sqrt(Wp * 3.3))
        Wp += CInt(s * 0.302) + 5
        Dim r As Dec = DDiv(f, New Dec(BigInteger.Pow(2, s), 0))
        Dim sum As Dec = DAdd(DI(1), r), term As Dec = r
        Dim k As Integer = 1
        Do
            k += 1
            term = DDiv(DMul(term, r), DI(k))
            If term.M.IsZero OrElse Tp(term) < Tp(sum) - Wp - 2 Then Exit Do
            sum = DAdd(sum, term)
        Loop
        For i As Integer = 1 To s
            sum = DMul(sum, sum)
        Next
        Wp = sv
        Return Rnd(New Dec(sum.M, sum.E + CLng(ToBig(q))), Wp)
    End Function

    Private Function DLn(ByVal x As Dec) As Dec
        If x.M.Sign <= 0 Then Throw New ArithmeticException("対数の真数が正でない")
        Dim u As Dec = DSub(x, DI(1))
        If u.M.IsZero Then Return DI(0)
        Dim sv As Integer = Wp
        ' 1 に近いときは桁落ちの分だけ桁を増やす
        Wp += CInt(Math.Max(0, -Tp(u))) + 10
        Dim target As Integer = Wp
        Dim p As Long = Tp(x)
        ' p is the position of x's leading digit, so ln x = ln m + p·ln10 and the iteration below
        ' only has to handle m.
        Dim m As New Dec(x.M, x.E - p)          ' 1 ≤ m < 10
        Dim m17 As Dec = Rnd(m, 17), y As Dec
        ' The Double logarithm is written with "R" so it reads back exactly. It seeds y at Double
        ' accuracy, which the starting prec of 14 assumes.
        ParseDec(Math.Log(CDbl(m17.M) * 10 ^ m17.E).ToString("R", Globalization.CultureInfo.InvariantCulture), y)
        ' ハレー法 y ← y + 2(m − e^y)/(m + e^y)、桁を3倍ずつ増やす
        Dim prec As Integer = 14
        Do
            ' Each pass runs at prec + 5 digits, and a target of 250 runs passes at 42, 126 and
            ' 250.
            prec = Math.Min(prec * 3, target)
            Wp = prec + 5
            Dim ey As Dec = DExp(y)
            y = DAdd(y, DDiv(DMul(DI(2), DSub(m, ey)), DAdd(m, ey)))
        Loop While prec < target
        Wp = target + CInt(Math.Log10(Math.Abs(p) + 1)) + 1
        If p <> 0 Then y = DAdd(y, DMul(DI(p), Ln10()))
        Wp = sv
        Return Rnd(y, Wp)
    End Function

    Private Function DLog(ByVal x As Dec) As Dec
        If x.M.Sign > 0 Then
            ' 10 の整数乗はちょうどの整数
            Dim m As BigInteger = x.M
            Do While (m Mod 10).IsZero
                m /= 10
            Loop
            ' If 1 remains after the trailing zeros are stripped, x is an exact power of ten and
            ' its log is Tp(x). M = 1000, E = -6 is 0.001 and gives -3.
            If m.IsOne Then Return DI(Tp(x))
        End If
        Dim sv As Integer = Wp
        Wp += 5
        Dim r As Dec = DDiv(DLn(x), Ln10())
        Wp = sv
        Return Rnd(r, Wp)
    End Function
#End Region

#Region "三角関数"
    ' 角度の単位のままの x の正弦と余弦。Degree と Gradian の直角の倍数はちょうどの値。
    Private Sub SinCos(ByVal x As Dec, ByRef sn As Dec, ByRef cs As Dec)
        Dim unit As String = EBigCalculator.lbAngle.Text
        If unit = "Degree" Or unit = "Gradian" Then
            Dim q As Long = If(unit = "Degree", 90, 100)
            Dim r As Dec = DMod(x, DI(4 * q))
            If DMod(r, DI(q)).M.IsZero Then
                ' r keeps the sign of x, and so do BigInteger division and Mod. -270 degrees gives
                ' -3, which is shifted to 1, so sin is 1 and cos is 0.
                Dim k As Integer = CInt(ToBig(r) / q) Mod 4
                If k < 0 Then k += 4
                sn = DI(New Long() {0, 1, 0, -1}(k))
                cs = DI(New Long() {1, 0, -1, 0}(k))
                Return
            End If
            Dim sv As Integer = Wp
            Wp += 5
            x = DDiv(DMul(r, Pai()), DI(2 * q))
            Wp = sv
        End If
        SinCosRad(x, sn, cs)
    End Sub

    Private Sub SinCosRad(ByVal x As Dec, ByRef sn As Dec, ByRef cs As Dec)
        Dim sv As Integer = Wp
        Dim g As Integer = CInt(Math.Max(0, Tp(x))) + 10
        Dim n As BigInteger, t As Dec
        ' x = n π/2 + t、|t| ≤ π/4。t が小さいときは桁を増やしてやり直す
        For pass As Integer = 1 To 2
            Wp = sv + g
            Dim hp As Dec = DDiv(Pai(), DI(2))
            Dim nd As Dec = DRound(DDiv(x, hp))
            t = DSub(x, DMul(nd, hp))
            n = ToBig(nd)
            ' Leading zeros of t past 10^-5 were lost to cancellation, so the second pass adds
            ' them to g and reduces again. At most two passes run, and each sets n and t.
            If t.M.IsZero OrElse Tp(t) >= -5 Then Exit For
            g += CInt(-Tp(t))
        Next
        ' h = 1 − cos(t / 2^s) の級数から、h ← 2h(2 − h) を s 回
        Dim s As Integer = CInt(Math.Sqrt(sv * 0.8))
        Wp = sv + 10
        Dim a As Dec = DDiv(t, New Dec(BigInteger.Pow(2, s), 0))
        Dim a2 As Dec = DMul(a, a)
        Dim term As Dec = DDiv(a2, DI(2)), h As Dec = term
        Dim k As Integer = 2
        Do
            term = Neg(DDiv(DMul(term, a2), DI((k + 1) * (k + 2))))
            k += 2
            If term.M.IsZero OrElse Tp(term) < Tp(h) - Wp - 2 Then Exit Do
            h = DAdd(h, term)
        Loop
        For i As Integer = 1 To s
            ' Uses the identity 1 - cos 2a = 2(1 - cos a)(1 + cos a) = 2h(2 - h).
            h = DMul(DMul(h, DI(2)), DSub(DI(2), h))
        Next
        Dim c As Dec = DSub(DI(1), h)
        ' sin² t = (1 - cos t)(1 + cos t) = h(2 - h), and sin t takes the sign of t since |t| ≤
        ' π/4.
        Dim sd As Dec = DSqrt(DMul(h, DSub(DI(2), h)))
        If t.M.Sign < 0 Then sd = Neg(sd)
        Wp = sv
        ' BigInteger Mod keeps n's sign, so the result is shifted into 0..3. n = -1 gives 3, where
        ' sin(t - π/2) = -cos t and cos(t - π/2) = sin t.
        Select Case CInt(((n Mod 4) + 4) Mod 4)
            Case 0 : sn = sd : cs = c
            Case 1 : sn = c : cs = Neg(sd)
            Case 2 : sn = Neg(sd) : cs = Neg(c)
            Case Else : sn = Neg(c) : cs = sd
        End Select
        sn = Rnd(sn, Wp)
        cs = Rnd(cs, Wp)
    End Sub

    ' ラジアンを角度の単位へ
    Private Function FromRad(ByVal t As Dec) As Dec
        Select Case EBigCalculator.lbAngle.Text
            Case "Degree" : Return DDiv(DMul(t, DI(180)), Pai())
            Case "Gradian" : Return DDiv(DMul(t, DI(200)), Pai())
        End Select
        Return t
    End Function

    Private Function DAtan(ByVal x As Dec) As Dec
        If x.M.IsZero Then Return x
        ' Uses atan x = ±π/2 - atan(1/x) with the sign of x. In the recursive call |1/x| < 1, so
        ' it goes no deeper.
        If DCmp(DAbs(x), DI(1)) > 0 Then
            Dim hp As Dec = DDiv(Pai(), DI(2))
            Return DSub(If(x.M.Sign > 0, hp, Neg(hp)), DAtan(DDiv(DI(1), x)))
        End If
        Dim sv As Integer = Wp
        Wp += 5
        ' 半角の公式 atan x = 2 atan(x / (1 + √(1 + x²))) を k 回
        Dim k As Integer = CInt(Math.Sqrt(Wp / 10)) + 1
        For i As Integer = 1 To k
            x = DDiv(x, DAdd(DI(1), DSqrt(DAdd(DI(1), DMul(x, x)))))
        Next
        Dim x2 As Dec = DMul(x, x), term As Dec = x, sum As Dec = x
        Dim j As Integer = 1
        Do
            term = Neg(DMul(term, x2))
            j += 2
            Dim tj As Dec = DDiv(term, DI(j))
            If tj.M.IsZero OrElse Tp(tj) < Tp(sum) - Wp - 2 Then Exit Do
            sum = DAdd(sum, tj)
        Loop
        sum = DMul(sum, New Dec(BigInteger.Pow(2, k), 0))
        Wp = sv
        Return Rnd(sum, Wp)
    End Function

    Private Function DAsin(ByVal x As Dec) As Dec
        Dim c As Integer = DCmp(DAbs(x), DI(1))
        If c > 0 Then Throw New ArithmeticException("逆正弦の範囲外")
        ' At |x| = 1 the square root below would be zero, so ±π/2 is returned. Otherwise asin x =
        ' atan(x / √(1 - x²)).
        If c = 0 Then
            Dim hp As Dec = DDiv(Pai(), DI(2))
            Return If(x.M.Sign > 0, hp, Neg(hp))
        End If
        Return DAtan(DDiv(x, DSqrt(DMul(DSub(DI(1), x), DAdd(DI(1), x)))))
    End Function

    Private Function DAcos(ByVal x As Dec) As Dec
        If DCmp(DAbs(x), DI(1)) > 0 Then Throw New ArithmeticException("逆余弦の範囲外")
        ' At x = -1 the division below would have 1 + x = 0, so π is returned. x = 1 gives atan 0
        ' = 0.
        If DCmp(x, DI(-1)) = 0 Then Return Pai()
        Return DMul(DI(2), DAtan(DSqrt(DDiv(DSub(DI(1), x), DAdd(DI(1), x)))))
    End Function
#End Region

#Region "双曲線関数"
    ' 双曲線正弦（cosh なら双曲線余弦）
    Private Function DSinh(ByVal x As Dec, ByVal cosh As Boolean) As Dec
        If x.M.IsZero Then Return DI(If(cosh, 1, 0))
        If Not cosh And Tp(x) < -Wp Then Return x
        Dim sv As Integer = Wp
        Wp += CInt(Math.Max(0, -Tp(x))) + 5
        Dim e As Dec = DExp(x)
        Dim ie As Dec = DDiv(DI(1), e)
        Dim r As Dec = DDiv(If(cosh, DAdd(e, ie), DSub(e, ie)), DI(2))
        Wp = sv
        Return Rnd(r, Wp)
    End Function

    Private Function DTanh(ByVal x As Dec) As Dec
        If x.M.IsZero Or Tp(x) < -Wp Then Return x
        ' For Wp = 230 the bound is |x| > 282. There 1 - |tanh x| ≈ 2e^(-2|x|) is below 10^-244,
        ' beyond the working digits, so ±1 is returned.
        If Lg(x) > Math.Log10((Wp + 5) * 1.2) Then Return DI(x.M.Sign)
        Dim sv As Integer = Wp
        Wp += CInt(Math.Max(0, -Tp(x))) + 5
        Dim e2 As Dec = DExp(DMul(DI(2), x))
        Dim r As Dec = DDiv(DSub(e2, DI(1)), DAdd(e2, DI(1)))
        Wp = sv
        Return Rnd(r, Wp)
    End Function

    Private Function DAsinh(ByVal x As Dec) As Dec
        If x.M.IsZero Or Tp(x) < -Wp Then Return x
        Dim sv As Integer = Wp
        Wp += CInt(Math.Max(0, -Tp(x))) + 5
        ' For negative x, x + √(x² + 1) would cancel, so |x| is used and the sign is restored,
        ' since asinh is odd.
        Dim ax As Dec = DAbs(x)
        Dim r As Dec = DLn(DAdd(ax, DSqrt(DAdd(DMul(ax, ax), DI(1)))))
        If x.M.Sign < 0 Then r = Neg(r)
        Wp = sv
        Return Rnd(r, Wp)
    End Function

    Private Function DAcosh(ByVal x As Dec) As Dec
        If DCmp(x, DI(1)) < 0 Then Throw New ArithmeticException("逆双曲線余弦の範囲外")
        Dim sv As Integer = Wp
        Wp += 5
        Dim r As Dec = DLn(DAdd(x, DSqrt(DMul(DSub(x, DI(1)), DAdd(x, DI(1))))))
        Wp = sv
        Return Rnd(r, Wp)
    End Function

    Private Function DAtanh(ByVal x As Dec) As Dec
        If DCmp(DAbs(x), DI(1)) >= 0 Then Throw New ArithmeticException("逆双曲線正接の範囲外")
        If x.M.IsZero Or Tp(x) < -Wp Then Return x
        Dim sv As Integer = Wp
        Wp += CInt(Math.Max(0, -Tp(x))) + 5
        ' Uses atanh x = ½ ln((1 + x)/(1 - x)). |x| = 1 was rejected above because 1 - x or the
        ' log's argument would be zero.
        Dim r As Dec = DDiv(DLn(DDiv(DAdd(DI(1), x), DSub(DI(1), x))), DI(2))
        Wp = sv
        Return Rnd(r, Wp)
    End Function
#End Region
End Module
