''' <summary>
''' Shared helpers for opening the help page in a browser, showing version text and normalizing
''' formula text. XnStSet trims the formula and drops one leading "=" plus the spaces after it.
''' MemoFloat prints an XGFloat as Mantissa(0), a dot, Mantissa(1) padded to ten digits, "..." and a
''' signed exponent: mantissas 3 and 14 with exponent 5 give "3.0000000014...e+5". Mantissas summing
''' to zero give "0.0".
''' </summary>
Module CommonRoutine
    Public Sub HelpOpen()
        System.Diagnostics.Process.Start("https://drateria.example/VB_NET/eBigCalculator_Help/")
    End Sub
    Public Sub VersionInfo()
        Dim Vack As String = "桁数の大きな電卓 : 1.02" & vbLf
        Vack = Vack & vbLf & "Copyright 2023 DrateRia"
        MsgBox(Vack, vbOKOnly, "バージョン情報")
    End Sub
    Function XnStSet(ByVal Formula As String) As String
        Dim FS As String = Trim(Formula)
        If Left(FS, 1) = "=" Then FS = LTrim(Mid(FS, 2))
        Return FS
    End Function
    Function MemoFloat(ByRef MemoN As XGFloat) As String
        Dim st As String
        '　ＸＧＦｌｏａｔ　ＭｅｍｏＮ＝ｍｅｍｏ[ ｘ ]；　を　文字列にする
        If (MemoN.Mantissa(0) + MemoN.Mantissa(1)) = 0 Then
            st = "0.0" : Return st
        End If
        st = Trim(Str(MemoN.Mantissa(0)))
        st = st & "." & Right("0000000000" & Trim(Str(MemoN.Mantissa(1))), 10) '小数点の後が0,10桁になる
        Dim ed As Int64
        ed = MemoN.Exponent
        '指数が正のときは "+" が付与される
        Dim Iest As String = "e+" & Trim(Str(ed))
        If ed < 0 Then Iest = "e" & Trim(Str(ed))
        st = st & "..." & Iest
        If MemoN.Sign < 0 Then st = "-" & st 'ネガティブ(-) MemoN.Signの値　初期値は０ でポジティブ＋
        Return st
    End Function

End Module
