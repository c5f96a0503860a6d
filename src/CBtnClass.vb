''' <summary>
''' Wraps a Button so that its Click event forwards the stored character and action strings,
''' unchanged, to EBigCalculator.CmdBtn_Control. Because the button field is declared WithEvents,
''' assigning m_Cmd moves the Click handler onto the new button. Character and m_Act should be set
''' before the button is clicked.
''' </summary>
Public Class CBtnClass
    Private WithEvents m_CmdBtn As Button
    Private m_strChar As String
    Private m_strAct As String
    Public Property m_Cmd() As Button
        Get
            Return (m_CmdBtn)
        End Get
        Set(ByVal Value As Button)
            m_CmdBtn = Value
        End Set
    End Property
    Public Property Character() As String
        Get
            Return (m_strChar)
        End Get
        Set(ByVal Value As String)
            m_strChar = Value
        End Set
    End Property
    Public Property m_Act() As String
        Get
            Return (m_strAct)
        End Get
        Set(ByVal Value As String)
            m_strAct = Value
        End Set
    End Property
    Public Sub m_CmdBtn_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles m_CmdBtn.Click
        EBigCalculator.CmdBtn_Control(m_strChar, m_strAct)
    End Sub
End Class
