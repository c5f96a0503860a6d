''' <summary>
''' Wraps a memory button whose click picks a memory operation from whichever mode button is
''' highlighted pale green (192, 255, 192). cmbMemoClear, cmbMemoReCall and cmbMemoPlus are checked
''' in that order and give "MeC", "ReC" or "Add"; with none highlighted the operation is "Memo". The
''' operation and m_Cap go to EBigCalculator.Memo_Control. Clear and add reset their highlight after
''' one use, while recall stays highlighted.
''' </summary>
Public Class CBtnMemoClass
    Private WithEvents m_CmdMemoBtn As Button
    Private m_strMemoCap As String
    Public Property m_Cmd() As Button
        Get
            Return (m_CmdMemoBtn)
        End Get
        Set(ByVal Value As Button)
            m_CmdMemoBtn = Value
        End Set
    End Property
    Public Property m_Cap() As String
        Get
            Return (m_strMemoCap)
        End Get
        Set(ByVal Value As String)
            m_strMemoCap = Value
        End Set
    End Property
    Public Sub m_CmdMemoBtn_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles m_CmdMemoBtn.Click

        With EBigCalculator
            If .cmbMemoClear.BackColor = Color.FromArgb(192, 255, 192) Then
                .Memo_Control(m_strMemoCap, "MeC")
                .cmbMemoClear.BackColor = Color.FromKnownColor(KnownColor.Control)
            ElseIf .cmbMemoReCall.BackColor = Color.FromArgb(192, 255, 192) Then
                .Memo_Control(m_strMemoCap, "ReC")
            ElseIf .cmbMemoPlus.BackColor = Color.FromArgb(192, 255, 192) Then
                .Memo_Control(m_strMemoCap, "Add")
                .cmbMemoPlus.BackColor = Color.FromKnownColor(KnownColor.Control)
            Else
                .Memo_Control(m_strMemoCap, "Memo")
            End If
        End With
    End Sub
End Class
