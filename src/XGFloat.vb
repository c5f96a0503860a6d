''' <summary>
''' 多倍長の10進浮動小数点数。値は Sign × Σ Mantissa(k) × 10^(Exponent − 10k)、k = 0 … Precision。
''' 構造体なので代入は写しになる。値を作る操作はいつも新しい Mantissa 配列を作る。
''' </summary>
Public Structure XGFloat
    Public Mantissa() As Double     ' 各語は 0 ～ 9 999 999 999 の整数（10桁）
    Public Exponent As Long         ' 10の倍数
    Public Sign As Short            ' -1, 0, 1（0 はゼロのときだけ）
    Public Flags As Short           ' 0:値あり 1:空き 2:正常値でない
    Public Precision As Short       ' Mantissa(0) の後の語数

    Public Sub New(ByVal n As Short)
        ReSet(n, 0, 0, 0.0)
    End Sub

    ''' <summary>
    ''' n 語の新しいゼロにして、符号・指数・先頭語を与える。
    ''' </summary>
    Public Sub ReSet(ByVal n As Short, ByVal nSign As Short, ByVal nExponent As Long, ByVal word0 As Double)
        Mantissa = New Double(n) {}
        Precision = n
        Sign = nSign
        Exponent = nExponent
        Mantissa(0) = word0
        Flags = 0
    End Sub

    ''' <summary>
    ''' 先頭語の後を n 語にした写し（切り捨てるか 0 で埋める）。
    ''' </summary>
    Public Function ReSize(ByVal n As Short) As XGFloat
        Dim r As XGFloat = Me
        r.Mantissa = New Double(n) {}
        Array.Copy(Mantissa, r.Mantissa, Math.Min(n, Precision) + 1)
        r.Precision = n
        Return r
    End Function
End Structure
