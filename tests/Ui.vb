Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 既定のインスタンスはスレッドごとなので、フォームの操作はすべて1本の UI スレッドで行う。
''' 開いたダイアログには、テストが Reply で積んだ答えをタイマーで返す。
''' </summary>
Public Module Ui
    ''' <summary>
    ''' A hidden control created on the UI thread; Invoke on it runs test code there, where the
    ''' default form instances belong.
    ''' </summary>
    Private Marshal As Control
    ''' <summary>
    ''' Answers are taken first in, first out, one for each modal form that Tick finds.
    ''' </summary>
    Private ReadOnly Replies As New Queue(Of Action(Of Form))
    ''' <summary>表示されたメッセージボックスの「タイトル|本文」。</summary>
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly Unexpected As New List(Of String)

    ''' <summary>
    ''' Starts the UI thread once: an STA background thread creates Marshal, starts the answer timer
    ''' and runs a message loop, while the caller waits on ready until Marshal exists.
    ''' </summary>
    Private Sub Start()
        If Marshal IsNot Nothing Then Return
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                Marshal = New Control()
                                ' Reading Handle creates the control's window on this thread,
                                ' which Invoke needs in order to marshal calls here.
                                Dim h = Marshal.Handle
                                ' A Windows Forms timer ticks on this thread, also inside the loop
                                ' a modal dialog runs, so dialogs opened by test code are answered
                                ' while Invoke is still waiting.
                                Dim tm As New System.Windows.Forms.Timer With {.Interval = 40}
                                AddHandler tm.Tick, AddressOf Tick
                                tm.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>UI スレッドで a を実行する。答えの残りや予期しないダイアログは失敗にする。</summary>
    Public Sub Run(ByVal a As Action)
        Start()
        Dim err As Exception = Nothing
        SyncLock Replies
            Replies.Clear() : Shown.Clear() : Unexpected.Clear()
        End SyncLock
        ' Invoke blocks until a returns; the exception is caught inside so it can be rethrown here
        ' with its full text.
        Marshal.Invoke(New MethodInvoker(Sub()
                                             Try
                                                 a()
                                             Catch ex As Exception
                                                 err = ex
                                             End Try
                                         End Sub))
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
        If Unexpected.Count > 0 Then Throw New Exception("予期しないダイアログ: " & String.Join(" / ", Unexpected))
        If Replies.Count > 0 Then Throw New Exception("使われなかった答え: " & Replies.Count)
    End Sub

    ''' <summary>次に開くメッセージボックスへ result で答える。</summary>
    Public Sub Reply(ByVal result As DialogResult)
        ' Setting DialogResult on a modal form closes it with that result.
        Reply(Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>次に開くダイアログを a で操作する。</summary>
    Public Sub Reply(ByVal a As Action(Of Form))
        SyncLock Replies
            Replies.Enqueue(a)
        End SyncLock
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms
            ' The Tag mark keeps a form from being handled again on later ticks while it is still
            ' closing.
            If f.Modal AndAlso f.Visible AndAlso f.Tag IsNot "answered" Then
                f.Tag = "answered"
                Dim text As String = f.Text
                ' Only a form with a msgbox_text field adds a body after the bar; other forms
                ' record just their title.
                Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If fi IsNot Nothing Then text &= "|" & CStr(fi.GetValue(f))
                Shown.Add(text)
                If Replies.Count > 0 Then
                    Replies.Dequeue()(f)
                Else
                    Unexpected.Add(text)
                    ' A dialog without a queued answer is cancelled so the test does not hang, and
                    ' Run reports it afterwards.
                    f.DialogResult = DialogResult.Cancel
                End If
                ' At most one form is handled per tick.
                Return
            End If
        Next
    End Sub

    ''' <summary>このマシンで同意済みの Drive 文字列（代用 WMI の答え）。</summary>
    Public Function AcceptedDrive() As String
        ' Calc stores this string in Drive, so that a form started through Calc goes straight to
        ' work without the agreement question.
        Dim Disk As New System.Management.ManagementObject("Win32_LogicalDisk=""C:""")
        Return "Volume Type" & CStr(Disk.Properties("DriveType").Value) & ", Serial " & CStr(Disk.Properties("VolumeSerialNumber").Value)
    End Function

    ''' <summary>
    ''' 同意済みにして設定 type で既定のインスタンスを新しく表示する。UI スレッドで呼ぶ。
    ''' </summary>
    Public Function Calc(Optional ByVal type As String = "O00200R") As EBigCalculator
        ' Disposing the old default instance makes the next read create a new form, which applies
        ' the Type just stored when shown.
        Dim old = eBigCalculator_VBNET.My.MyProject.Forms.EBigCalculator
        old.Dispose()
        eBigCalculator_VBNET.My.MySettings.Default.Drive = AcceptedDrive()
        eBigCalculator_VBNET.My.MySettings.Default.Type = type
        Dim c = eBigCalculator_VBNET.My.MyProject.Forms.EBigCalculator
        c.Show()
        Return c
    End Function

    ' 空白区切りのボタン列を押す。数字の並びは1字ずつ。
    Public Sub Keys(ByVal c As EBigCalculator, ByVal s As String)
        ' Splitting on single spaces turns doubled spaces into empty tokens, which the empty case
        ' ignores; any unlisted token, such as 01 or 1.5, is sent one character at a time as digit
        ' keys.
        For Each k As String In Split(s, " ")
            Select Case k
                Case "+", "-" : c.CmdBtn_Control(k, "c2a")
                Case "*", "/", "Mod" : c.CmdBtn_Control(k, "c2b")
                Case "^" : c.CmdBtn_Control(k, "c2c")
                Case "^2", "^3", "!" : c.CmdBtn_Control(k, "c1a")
                Case "(" : c.CmdBtn_Control(k, "cep")
                Case ")" : c.CmdBtn_Control(k, "cea")
                Case "=" : c.CmdBtn_Control(k, "cee")
                Case "√", "3√", "Abs", "Round", "Fix", "e^", "Ln", "Log" : c.CmdBtn_Control(k, "c1p")
                Case "Sin", "Cos", "Tan", "Sinh", "Cosh", "Tanh" : c.CmdBtn_Control(k, "c1pa")
                Case "Pai" : c.CmdBtn_Control(k, "nPai")
                Case "+/-" : c.CmdBtn_Control(k, "nPM")
                Case "1/x" : c.CmdBtn_Control(k, "n1Byx")
                Case "" :
                Case Else
                    For Each ch As Char In k
                        c.CmdBtn_Control(ch, "n1")
                    Next
            End Select
        Next
    End Sub

    ' 数値欄の表示（区切りの空白と改行を除く）
    Public Function Num(ByVal c As EBigCalculator) As String
        ' tbNum groups digits with spaces and wraps long numbers, so removing spaces, CR and LF
        ' leaves the plain number text.
        Return Replace(Replace(Replace(c.tbNum.Text, " ", ""), vbCr, ""), vbLf, "")
    End Function
End Module
