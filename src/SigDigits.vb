''' <summary>
''' A dialog for choosing the number of significant digits: ShowDialog clamps the given count to
''' 50–3000 before showing it, and each scroll rounds to a multiple of 50 and writes it straight to
''' the calculator's figures label.
''' </summary>
Public Class SigDigits

    ''' <summary>
    ''' 今の有効桁数 figures を表示して開き、OK か キャンセル の結果を返す。
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal figures As String) As DialogResult
        Dim ks As Integer = CInt(Val(figures))
        ' スクロールバーの範囲 50～3000 に収める
        If ks < 50 Then ks = 50
        If ks > 3000 Then ks = 3000
        hsbSigDigits.Value = ks
        lbSigDigits.Text = CStr(ks) & " 桁"
        Return MyBase.ShowDialog(owner)
    End Function

    Public Sub hsbSigDigits_Scroll(sender As Object, e As ScrollEventArgs) Handles hsbSigDigits.Scroll
        ' つまみのドラッグでも 50桁きざみにそろえる
        e.NewValue = ((e.NewValue + 25) \ 50) * 50
        lbSigDigits.Text = CStr(e.NewValue) & " 桁"
        ' 電卓の桁数欄へ書き、スクロールで決めた桁数であることを Tag で知らせる
        EBigCalculator.lbFigures.Text = CStr(e.NewValue)
        EBigCalculator.lbFigures.Tag = "Scrolled"
    End Sub
End Class
