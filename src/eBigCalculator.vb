Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EBigCalculator
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even when components.Dispose throws, so the
        ' form's own handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbL40 As System.Windows.Forms.Label
    Friend WithEvents lbL60 As System.Windows.Forms.Label
    Friend WithEvents lbL55 As System.Windows.Forms.Label
    Friend WithEvents lbL50 As System.Windows.Forms.Label
    Friend WithEvents lbL45 As System.Windows.Forms.Label
    Friend WithEvents cmbMemoClear As System.Windows.Forms.Button
    Friend WithEvents cmbMemoPlus As System.Windows.Forms.Button
    Friend WithEvents cmbMemoReCall As System.Windows.Forms.Button

    Public BCColor As String
    ''' <summary>
    ''' Both values are Short, so they range from -32768 to 32767. Arithmetic that goes past that
    ''' raises an OverflowException.
    ''' </summary>
    Public Nsize, Ksize As Short
    ''' <summary>
    ''' KeyLabels and KeyLabelLengths both have upper bound 38, so each holds 39 entries, indexes 0 to
    ''' 38.
    ''' </summary>
    Public KeyLabels(38) As String
    Public KeyLabelLengths(38) As Short
    Public tbFormulaTag As String
    ''' <summary>
    ''' フォームのロード時点のタイトルバーの高さを格納するポイント型変数
    ''' </summary>
    Private FPoint As System.Drawing.Point

    Private vscbNumOldValue As Integer

    ''' <summary>
    ''' ReadOnly only fixes which array the field refers to; its elements can still be assigned.
    ''' Upper bound 40 gives 41 slots.
    ''' </summary>
    Private ReadOnly CBtnCls(40) As CBtnClass   'Constant Buttons (CB)
    ''' <summary>
    ''' Upper bound 96 gives 97 entries, so an index must stay in 0 to 96.
    ''' </summary>
    Private ReadOnly CharCToCBtn(96) As Short
    ''' <summary>
    ''' Upper bounds 1 and 12 give a 2 by 13 table; both indexes start at 0.
    ''' </summary>
    Private ReadOnly KeyCTOCbtn(1, 12) As Short
    ''' <summary>
    ''' Upper bound 5 gives six slots, indexes 0 to 5.
    ''' </summary>
    Private ReadOnly CBtnMemoCls(5) As CBtnMemoClass

    ''' <summary>
    ''' Upper bound 4 gives five slots, indexes 0 to 4. Each slot is Nothing until it is assigned.
    ''' </summary>
    Private MemoAE(4) As XGFloat
    Private _currentXIndex As Short
    ''' <summary>
    ''' Upper bound 200 gives 201 slots, indexes 0 to 200. This field is not ReadOnly, so the whole
    ''' array can be replaced.
    ''' </summary>
    Private XValues(200) As XGFloat
    ''' <summary>
    ''' Short holds values only up to 32767. Going past that at run time raises an
    ''' OverflowException.
    ''' </summary>
    Private _inputMax As Short                      '<= Nsize 
    ''' <summary>
    ''' _xSteps, XValueLabels and _zValues each have upper bound 100, so each holds 101 slots.
    ''' </summary>
    Private ReadOnly _xSteps(100) As Short
    Private _xStepIndex As Short
    Private ReadOnly XValueLabels(100) As String
    Private _zIndex As Short
    Private _zValues(100) As XGFloat
    Private ReadOnly _toolTip As New ToolTip
    ''' <summary>
    ''' Creating a Process object starts nothing; a process runs only once Start is called on it.
    ''' </summary>
    Public eProcess As New System.Diagnostics.Process
    Public SFLocation, SFLocation2 As System.Drawing.Point     'Location for setting form
    ''' <summary>
    ''' With Option Strict On, late binding is not allowed, so using this value needs an explicit
    ''' cast to its real type first.
    ''' </summary>
    Public _backColorObject As Object
    Private BgBgCType As String

    ''' <summary>
    ''' Field initializers such as the ToolTip, the Process and the arrays run before this body.
    ''' InitializeComponent must run before any control field is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
