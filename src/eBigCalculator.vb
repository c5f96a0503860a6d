Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EBigCalculator
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing is True) and only if
            ' a container was created.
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
    Public Nsize, Ksize As Short
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 39 strings (indices 0 to 38), with matching
    ''' entries in KeyLabelLengths.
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
    ''' ReadOnly fixes only the array reference; its 41 elements (0 to 40) can still be assigned.
    ''' </summary>
    Private ReadOnly CBtnCls(40) As CBtnClass   'Constant Buttons (CB)
    Private ReadOnly CharCToCBtn(96) As Short
    ''' <summary>
    ''' A 2 by 13 table, indexed first by 0 or 1, then by 0 to 12.
    ''' </summary>
    Private ReadOnly KeyCTOCbtn(1, 12) As Short
    Private ReadOnly CBtnMemoCls(5) As CBtnMemoClass

    Private MemoAE(4) As XGFloat
    Private _currentXIndex As Short
    ''' <summary>
    ''' 201 slots (0 to 200), addressed through _currentXIndex.
    ''' </summary>
    Private XValues(200) As XGFloat
    Private _inputMax As Short                      '<= Nsize 
    Private ReadOnly _xSteps(100) As Short
    Private _xStepIndex As Short
    Private ReadOnly XValueLabels(100) As String
    Private _zIndex As Short
    Private _zValues(100) As XGFloat
    Private ReadOnly _toolTip As New ToolTip
    Public eProcess As New System.Diagnostics.Process
    Public SFLocation, SFLocation2 As System.Drawing.Point     'Location for setting form
    Public _backColorObject As Object
    Private BgBgCType As String

    ''' <summary>
    ''' Field initializers, such as the arrays and the tooltip, run before this body calls
    ''' InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
