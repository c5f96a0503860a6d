Partial Class EBigCalculator
    Inherits System.Windows.Forms.Form

	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。  
	'コード エディターを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EBigCalculator))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.電卓の形と色ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.数値表示欄の高さToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.最初の高さに戻すToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.最大化ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.色指定フォームToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.色を直接指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.白ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.赤ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.黒ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.青ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シアンToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.浅黄ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ピンクToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.緑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.黄ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.藤ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.計算の基本ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.計算モードToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.逐次計算ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.数式計算ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.有効桁数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.桁数指定フォームToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.標準200桁に戻すToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.角度の単位ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DegreeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadianToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GradianToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプの表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbIR = New System.Windows.Forms.Label()
        Me.lbX = New System.Windows.Forms.Label()
        Me.lbMode = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbBusy = New System.Windows.Forms.Label()
        Me.lbMaker = New System.Windows.Forms.Label()
        Me.lbFormula = New System.Windows.Forms.Label()
        Me.cmbClearEntry = New System.Windows.Forms.Button()
        Me.tbFormula = New System.Windows.Forms.TextBox()
        Me.cmbBack = New System.Windows.Forms.Button()
        Me.cmbEqual = New System.Windows.Forms.Button()
        Me.cmbMinus = New System.Windows.Forms.Button()
        Me.cmbPlus = New System.Windows.Forms.Button()
        Me.cmbDiv = New System.Windows.Forms.Button()
        Me.cmbMultipl = New System.Windows.Forms.Button()
        Me.cmbDMS = New System.Windows.Forms.Button()
        Me.cmbFE = New System.Windows.Forms.Button()
        Me.cmbExp = New System.Windows.Forms.Button()
        Me.cmbPoint = New System.Windows.Forms.Button()
        Me.cmbNum9 = New System.Windows.Forms.Button()
        Me.cmbNum8 = New System.Windows.Forms.Button()
        Me.cmbNum7 = New System.Windows.Forms.Button()
        Me.cmbNum6 = New System.Windows.Forms.Button()
        Me.cmbNum5 = New System.Windows.Forms.Button()
        Me.cmbNum4 = New System.Windows.Forms.Button()
        Me.cmbNum3 = New System.Windows.Forms.Button()
        Me.cmbNum2 = New System.Windows.Forms.Button()
        Me.cmbNum1 = New System.Windows.Forms.Button()
        Me.cmbNum0 = New System.Windows.Forms.Button()
        Me.cmbPlusMinus = New System.Windows.Forms.Button()
        Me.cmb1ByNum = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbInverse = New System.Windows.Forms.CheckBox()
        Me.cmbRParenthesis = New System.Windows.Forms.Button()
        Me.cmbLParenthesis = New System.Windows.Forms.Button()
        Me.cmbLog = New System.Windows.Forms.Button()
        Me.cmbLn = New System.Windows.Forms.Button()
        Me.cmbEx = New System.Windows.Forms.Button()
        Me.cmbMod = New System.Windows.Forms.Button()
        Me.cmbPai = New System.Windows.Forms.Button()
        Me.cmbFix = New System.Windows.Forms.Button()
        Me.cmbTanh = New System.Windows.Forms.Button()
        Me.cmbCosh = New System.Windows.Forms.Button()
        Me.cmbRound = New System.Windows.Forms.Button()
        Me.cmbTan = New System.Windows.Forms.Button()
        Me.cmbCos = New System.Windows.Forms.Button()
        Me.cmbAbs = New System.Windows.Forms.Button()
        Me.cmbxy = New System.Windows.Forms.Button()
        Me.cmb3Root = New System.Windows.Forms.Button()
        Me.cmbRoot = New System.Windows.Forms.Button()
        Me.cmbx3 = New System.Windows.Forms.Button()
        Me.cmbFactorial = New System.Windows.Forms.Button()
        Me.cmbSinh = New System.Windows.Forms.Button()
        Me.cmbSin = New System.Windows.Forms.Button()
        Me.cmbx2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbMemoAllClear = New System.Windows.Forms.Button()
        Me.cmbMemoClear = New System.Windows.Forms.Button()
        Me.cmbMemoPlus = New System.Windows.Forms.Button()
        Me.cmbMemoReCall = New System.Windows.Forms.Button()
        Me.cmbMemoX = New System.Windows.Forms.Button()
        Me.cmbMemoE = New System.Windows.Forms.Button()
        Me.cmbMemoD = New System.Windows.Forms.Button()
        Me.cmbMemoC = New System.Windows.Forms.Button()
        Me.cmbMemoB = New System.Windows.Forms.Button()
        Me.cmbMemoA = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmbClear = New System.Windows.Forms.Button()
        Me.lbAngle = New System.Windows.Forms.Label()
        Me.lbKETA = New System.Windows.Forms.Label()
        Me.lbFigures = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lbL60 = New System.Windows.Forms.Label()
        Me.lbL55 = New System.Windows.Forms.Label()
        Me.lbL50 = New System.Windows.Forms.Label()
        Me.lbL45 = New System.Windows.Forms.Label()
        Me.lbL40 = New System.Windows.Forms.Label()
        Me.tbNume = New System.Windows.Forms.TextBox()
        Me.NumberScrollBar = New System.Windows.Forms.VScrollBar()
        Me.L35Label = New System.Windows.Forms.Label()
        Me.L30Label = New System.Windows.Forms.Label()
        Me.L25Label = New System.Windows.Forms.Label()
        Me.L20Label = New System.Windows.Forms.Label()
        Me.L15Label = New System.Windows.Forms.Label()
        Me.L10Label = New System.Windows.Forms.Label()
        Me.L5Label = New System.Windows.Forms.Label()
        Me.L4Label = New System.Windows.Forms.Label()
        Me.L3Label = New System.Windows.Forms.Label()
        Me.L2Label = New System.Windows.Forms.Label()
        Me.L1Label = New System.Windows.Forms.Label()
        Me.tbNum = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.電卓の形と色ToolStripMenuItem, Me.計算の基本ToolStripMenuItem, Me.ヘルプToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(611, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '電卓の形と色ToolStripMenuItem
        '
        Me.電卓の形と色ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.数値表示欄の高さToolStripMenuItem, Me.最初の高さに戻すToolStripMenuItem, Me.最大化ToolStripMenuItem, Me.色指定フォームToolStripMenuItem, Me.色を直接指定ToolStripMenuItem})
        Me.電卓の形と色ToolStripMenuItem.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.電卓の形と色ToolStripMenuItem.Name = "電卓の形と色ToolStripMenuItem"
        Me.電卓の形と色ToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.電卓の形と色ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.電卓の形と色ToolStripMenuItem.Size = New System.Drawing.Size(127, 20)
        Me.電卓の形と色ToolStripMenuItem.Text = "電卓の形と色(Ctrl+G)"
        '
        '数値表示欄の高さToolStripMenuItem
        '
        Me.数値表示欄の高さToolStripMenuItem.Name = "数値表示欄の高さToolStripMenuItem"
        Me.数値表示欄の高さToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.数値表示欄の高さToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.数値表示欄の高さToolStripMenuItem.Text = "数値表示欄の高さ"
        '
        '最初の高さに戻すToolStripMenuItem
        '
        Me.最初の高さに戻すToolStripMenuItem.Name = "最初の高さに戻すToolStripMenuItem"
        Me.最初の高さに戻すToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.最初の高さに戻すToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.最初の高さに戻すToolStripMenuItem.Text = "　　最初の高さに戻す"
        '
        '最大化ToolStripMenuItem
        '
        Me.最大化ToolStripMenuItem.Name = "最大化ToolStripMenuItem"
        Me.最大化ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.最大化ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.最大化ToolStripMenuItem.Text = "　　最大化"
        '
        '色指定フォームToolStripMenuItem
        '
        Me.色指定フォームToolStripMenuItem.Name = "色指定フォームToolStripMenuItem"
        Me.色指定フォームToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.色指定フォームToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.色指定フォームToolStripMenuItem.Text = "色指定フォーム"
        '
        '色を直接指定ToolStripMenuItem
        '
        Me.色を直接指定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.白ToolStripMenuItem, Me.赤ToolStripMenuItem, Me.黒ToolStripMenuItem, Me.青ToolStripMenuItem, Me.シアンToolStripMenuItem, Me.浅黄ToolStripMenuItem, Me.ピンクToolStripMenuItem, Me.緑ToolStripMenuItem, Me.黄ToolStripMenuItem, Me.藤ToolStripMenuItem})
        Me.色を直接指定ToolStripMenuItem.Name = "色を直接指定ToolStripMenuItem"
        Me.色を直接指定ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.色を直接指定ToolStripMenuItem.Text = "色を直接指定する"
        '
        '白ToolStripMenuItem
        '
        Me.白ToolStripMenuItem.Name = "白ToolStripMenuItem"
        Me.白ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.白ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.白ToolStripMenuItem.Text = "白"
        '
        '赤ToolStripMenuItem
        '
        Me.赤ToolStripMenuItem.Name = "赤ToolStripMenuItem"
        Me.赤ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.赤ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.赤ToolStripMenuItem.Text = "赤"
        '
        '黒ToolStripMenuItem
        '
        Me.黒ToolStripMenuItem.Name = "黒ToolStripMenuItem"
        Me.黒ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.黒ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.黒ToolStripMenuItem.Text = "黒"
        '
        '青ToolStripMenuItem
        '
        Me.青ToolStripMenuItem.Name = "青ToolStripMenuItem"
        Me.青ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.青ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.青ToolStripMenuItem.Text = "青"
        '
        'シアンToolStripMenuItem
        '
        Me.シアンToolStripMenuItem.Name = "シアンToolStripMenuItem"
        Me.シアンToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.シアンToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.シアンToolStripMenuItem.Text = "シアン"
        '
        '浅黄ToolStripMenuItem
        '
        Me.浅黄ToolStripMenuItem.Name = "浅黄ToolStripMenuItem"
        Me.浅黄ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.浅黄ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.浅黄ToolStripMenuItem.Text = "浅黄"
        '
        'ピンクToolStripMenuItem
        '
        Me.ピンクToolStripMenuItem.Name = "ピンクToolStripMenuItem"
        Me.ピンクToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.ピンクToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.ピンクToolStripMenuItem.Text = "ピンク"
        '
        '緑ToolStripMenuItem
        '
        Me.緑ToolStripMenuItem.Name = "緑ToolStripMenuItem"
        Me.緑ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.緑ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.緑ToolStripMenuItem.Text = "緑"
        '
        '黄ToolStripMenuItem
        '
        Me.黄ToolStripMenuItem.Name = "黄ToolStripMenuItem"
        Me.黄ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.黄ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.黄ToolStripMenuItem.Text = "黄"
        '
        '藤ToolStripMenuItem
        '
        Me.藤ToolStripMenuItem.Name = "藤ToolStripMenuItem"
        Me.藤ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.藤ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.藤ToolStripMenuItem.Text = "藤"
        '
        '計算の基本ToolStripMenuItem
        '
        Me.計算の基本ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.計算モードToolStripMenuItem, Me.逐次計算ToolStripMenuItem, Me.数式計算ToolStripMenuItem, Me.有効桁数ToolStripMenuItem, Me.桁数指定フォームToolStripMenuItem, Me.標準200桁に戻すToolStripMenuItem, Me.角度の単位ToolStripMenuItem1, Me.DegreeToolStripMenuItem1, Me.RadianToolStripMenuItem1, Me.GradianToolStripMenuItem1})
        Me.計算の基本ToolStripMenuItem.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.計算の基本ToolStripMenuItem.Name = "計算の基本ToolStripMenuItem"
        Me.計算の基本ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.計算の基本ToolStripMenuItem.Size = New System.Drawing.Size(117, 20)
        Me.計算の基本ToolStripMenuItem.Text = "計算の基本(Ctrl+K)"
        '
        '計算モードToolStripMenuItem
        '
        Me.計算モードToolStripMenuItem.Name = "計算モードToolStripMenuItem"
        Me.計算モードToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.計算モードToolStripMenuItem.Text = "計算モード"
        '
        '逐次計算ToolStripMenuItem
        '
        Me.逐次計算ToolStripMenuItem.Name = "逐次計算ToolStripMenuItem"
        Me.逐次計算ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.逐次計算ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.逐次計算ToolStripMenuItem.Text = "　　逐次計算"
        '
        '数式計算ToolStripMenuItem
        '
        Me.数式計算ToolStripMenuItem.Name = "数式計算ToolStripMenuItem"
        Me.数式計算ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.数式計算ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.数式計算ToolStripMenuItem.Text = "　　数式計算"
        '
        '有効桁数ToolStripMenuItem
        '
        Me.有効桁数ToolStripMenuItem.Name = "有効桁数ToolStripMenuItem"
        Me.有効桁数ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.有効桁数ToolStripMenuItem.Text = "有効桁数"
        '
        '桁数指定フォームToolStripMenuItem
        '
        Me.桁数指定フォームToolStripMenuItem.Name = "桁数指定フォームToolStripMenuItem"
        Me.桁数指定フォームToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.桁数指定フォームToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.桁数指定フォームToolStripMenuItem.Text = "　　桁数指定フォーム"
        '
        '標準200桁に戻すToolStripMenuItem
        '
        Me.標準200桁に戻すToolStripMenuItem.Name = "標準200桁に戻すToolStripMenuItem"
        Me.標準200桁に戻すToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.標準200桁に戻すToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.標準200桁に戻すToolStripMenuItem.Text = "　　標準200桁に戻す"
        '
        '角度の単位ToolStripMenuItem1
        '
        Me.角度の単位ToolStripMenuItem1.Name = "角度の単位ToolStripMenuItem1"
        Me.角度の単位ToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.角度の単位ToolStripMenuItem1.Text = "角度の単位"
        '
        'DegreeToolStripMenuItem1
        '
        Me.DegreeToolStripMenuItem1.Name = "DegreeToolStripMenuItem1"
        Me.DegreeToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DegreeToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.DegreeToolStripMenuItem1.Text = "    Degree"
        '
        'RadianToolStripMenuItem1
        '
        Me.RadianToolStripMenuItem1.Name = "RadianToolStripMenuItem1"
        Me.RadianToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.RadianToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.RadianToolStripMenuItem1.Text = "    Radian"
        '
        'GradianToolStripMenuItem1
        '
        Me.GradianToolStripMenuItem1.Name = "GradianToolStripMenuItem1"
        Me.GradianToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GradianToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.GradianToolStripMenuItem1.Text = "    Gradian"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ヘルプの表示ToolStripMenuItem, Me.バージョン情報ToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ(Ctrl+H)"
        '
        'ヘルプの表示ToolStripMenuItem
        '
        Me.ヘルプの表示ToolStripMenuItem.Name = "ヘルプの表示ToolStripMenuItem"
        Me.ヘルプの表示ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ヘルプの表示ToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ヘルプの表示ToolStripMenuItem.Text = "ヘルプの表示"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.終了ToolStripMenuItem.Text = "終了(Ctrl+T)"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbIR)
        Me.Panel1.Controls.Add(Me.lbX)
        Me.Panel1.Controls.Add(Me.lbMode)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(611, 25)
        Me.Panel1.TabIndex = 1
        '
        'lbIR
        '
        Me.lbIR.AutoSize = True
        Me.lbIR.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIR.ForeColor = System.Drawing.Color.Green
        Me.lbIR.Location = New System.Drawing.Point(90, 11)
        Me.lbIR.Name = "lbIR"
        Me.lbIR.Size = New System.Drawing.Size(165, 12)
        Me.lbIR.TabIndex = 1
        Me.lbIR.Text = "（入力値　または　計算結果）"
        '
        'lbX
        '
        Me.lbX.AutoSize = True
        Me.lbX.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbX.ForeColor = System.Drawing.Color.Green
        Me.lbX.Location = New System.Drawing.Point(25, 11)
        Me.lbX.Name = "lbX"
        Me.lbX.Size = New System.Drawing.Size(31, 12)
        Me.lbX.TabIndex = 0
        Me.lbX.Text = "数値"
        '
        'lbMode
        '
        Me.lbMode.AutoSize = True
        Me.lbMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbMode.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbMode.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbMode.Location = New System.Drawing.Point(542, 6)
        Me.lbMode.MinimumSize = New System.Drawing.Size(61, 17)
        Me.lbMode.Name = "lbMode"
        Me.lbMode.Size = New System.Drawing.Size(61, 17)
        Me.lbMode.TabIndex = 0
        Me.lbMode.Text = "逐次計算"
        Me.lbMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbBusy)
        Me.Panel2.Controls.Add(Me.lbMaker)
        Me.Panel2.Controls.Add(Me.lbFormula)
        Me.Panel2.Controls.Add(Me.cmbClearEntry)
        Me.Panel2.Controls.Add(Me.tbFormula)
        Me.Panel2.Controls.Add(Me.cmbBack)
        Me.Panel2.Controls.Add(Me.cmbEqual)
        Me.Panel2.Controls.Add(Me.cmbMinus)
        Me.Panel2.Controls.Add(Me.cmbPlus)
        Me.Panel2.Controls.Add(Me.cmbDiv)
        Me.Panel2.Controls.Add(Me.cmbMultipl)
        Me.Panel2.Controls.Add(Me.cmbDMS)
        Me.Panel2.Controls.Add(Me.cmbFE)
        Me.Panel2.Controls.Add(Me.cmbExp)
        Me.Panel2.Controls.Add(Me.cmbPoint)
        Me.Panel2.Controls.Add(Me.cmbNum9)
        Me.Panel2.Controls.Add(Me.cmbNum8)
        Me.Panel2.Controls.Add(Me.cmbNum7)
        Me.Panel2.Controls.Add(Me.cmbNum6)
        Me.Panel2.Controls.Add(Me.cmbNum5)
        Me.Panel2.Controls.Add(Me.cmbNum4)
        Me.Panel2.Controls.Add(Me.cmbNum3)
        Me.Panel2.Controls.Add(Me.cmbNum2)
        Me.Panel2.Controls.Add(Me.cmbNum1)
        Me.Panel2.Controls.Add(Me.cmbNum0)
        Me.Panel2.Controls.Add(Me.cmbPlusMinus)
        Me.Panel2.Controls.Add(Me.cmb1ByNum)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.cmbRParenthesis)
        Me.Panel2.Controls.Add(Me.cmbLParenthesis)
        Me.Panel2.Controls.Add(Me.cmbLog)
        Me.Panel2.Controls.Add(Me.cmbLn)
        Me.Panel2.Controls.Add(Me.cmbEx)
        Me.Panel2.Controls.Add(Me.cmbMod)
        Me.Panel2.Controls.Add(Me.cmbPai)
        Me.Panel2.Controls.Add(Me.cmbFix)
        Me.Panel2.Controls.Add(Me.cmbTanh)
        Me.Panel2.Controls.Add(Me.cmbCosh)
        Me.Panel2.Controls.Add(Me.cmbRound)
        Me.Panel2.Controls.Add(Me.cmbTan)
        Me.Panel2.Controls.Add(Me.cmbCos)
        Me.Panel2.Controls.Add(Me.cmbAbs)
        Me.Panel2.Controls.Add(Me.cmbxy)
        Me.Panel2.Controls.Add(Me.cmb3Root)
        Me.Panel2.Controls.Add(Me.cmbRoot)
        Me.Panel2.Controls.Add(Me.cmbx3)
        Me.Panel2.Controls.Add(Me.cmbFactorial)
        Me.Panel2.Controls.Add(Me.cmbSinh)
        Me.Panel2.Controls.Add(Me.cmbSin)
        Me.Panel2.Controls.Add(Me.cmbx2)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 127)
        Me.Panel2.MinimumSize = New System.Drawing.Size(611, 215)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(611, 215)
        Me.Panel2.TabIndex = 2
        '
        'lbBusy
        '
        Me.lbBusy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbBusy.AutoSize = True
        Me.lbBusy.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbBusy.ForeColor = System.Drawing.Color.Maroon
        Me.lbBusy.Location = New System.Drawing.Point(358, 201)
        Me.lbBusy.Name = "lbBusy"
        Me.lbBusy.Size = New System.Drawing.Size(116, 12)
        Me.lbBusy.TabIndex = 47
        Me.lbBusy.Text = "ただいま計算中です。"
        Me.lbBusy.Visible = False
        '
        'lbMaker
        '
        Me.lbMaker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbMaker.AutoSize = True
        Me.lbMaker.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMaker.ForeColor = System.Drawing.Color.DimGray
        Me.lbMaker.Location = New System.Drawing.Point(545, 200)
        Me.lbMaker.Name = "lbMaker"
        Me.lbMaker.Size = New System.Drawing.Size(56, 15)
        Me.lbMaker.TabIndex = 10
        Me.lbMaker.Text = "DrateRia "
        '
        'lbFormula
        '
        Me.lbFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbFormula.AutoSize = True
        Me.lbFormula.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFormula.ForeColor = System.Drawing.Color.Green
        Me.lbFormula.Location = New System.Drawing.Point(25, 3)
        Me.lbFormula.Name = "lbFormula"
        Me.lbFormula.Size = New System.Drawing.Size(31, 12)
        Me.lbFormula.TabIndex = 7
        Me.lbFormula.Text = "数式"
        '
        'cmbClearEntry
        '
        Me.cmbClearEntry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbClearEntry.BackColor = System.Drawing.SystemColors.Control
        Me.cmbClearEntry.Font = New System.Drawing.Font("Century", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClearEntry.ForeColor = System.Drawing.Color.Red
        Me.cmbClearEntry.Location = New System.Drawing.Point(542, 1)
        Me.cmbClearEntry.Name = "cmbClearEntry"
        Me.cmbClearEntry.Size = New System.Drawing.Size(59, 23)
        Me.cmbClearEntry.TabIndex = 0
        Me.cmbClearEntry.TabStop = False
        Me.cmbClearEntry.Text = "CE"
        Me.cmbClearEntry.UseVisualStyleBackColor = False
        '
        'tbFormula
        '
        Me.tbFormula.AllowDrop = True
        Me.tbFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbFormula.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFormula.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.tbFormula.Location = New System.Drawing.Point(22, 18)
        Me.tbFormula.Name = "tbFormula"
        Me.tbFormula.Size = New System.Drawing.Size(506, 21)
        Me.tbFormula.TabIndex = 2
        Me.tbFormula.TabStop = False
        '
        'cmbBack
        '
        Me.cmbBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbBack.BackColor = System.Drawing.SystemColors.Control
        Me.cmbBack.Font = New System.Drawing.Font("Century", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBack.ForeColor = System.Drawing.Color.Red
        Me.cmbBack.Location = New System.Drawing.Point(542, 29)
        Me.cmbBack.Name = "cmbBack"
        Me.cmbBack.Size = New System.Drawing.Size(59, 23)
        Me.cmbBack.TabIndex = 0
        Me.cmbBack.TabStop = False
        Me.cmbBack.Text = "Back"
        Me.cmbBack.UseVisualStyleBackColor = False
        '
        'cmbEqual
        '
        Me.cmbEqual.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbEqual.BackColor = System.Drawing.SystemColors.Control
        Me.cmbEqual.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEqual.Location = New System.Drawing.Point(510, 176)
        Me.cmbEqual.Name = "cmbEqual"
        Me.cmbEqual.Size = New System.Drawing.Size(92, 23)
        Me.cmbEqual.TabIndex = 0
        Me.cmbEqual.TabStop = False
        Me.cmbEqual.Text = "="
        Me.cmbEqual.UseVisualStyleBackColor = False
        '
        'cmbMinus
        '
        Me.cmbMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMinus.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMinus.Location = New System.Drawing.Point(559, 151)
        Me.cmbMinus.Name = "cmbMinus"
        Me.cmbMinus.Size = New System.Drawing.Size(43, 23)
        Me.cmbMinus.TabIndex = 0
        Me.cmbMinus.TabStop = False
        Me.cmbMinus.Text = "-"
        Me.cmbMinus.UseVisualStyleBackColor = False
        '
        'cmbPlus
        '
        Me.cmbPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPlus.BackColor = System.Drawing.SystemColors.Control
        Me.cmbPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlus.Location = New System.Drawing.Point(510, 149)
        Me.cmbPlus.Name = "cmbPlus"
        Me.cmbPlus.Size = New System.Drawing.Size(43, 23)
        Me.cmbPlus.TabIndex = 0
        Me.cmbPlus.TabStop = False
        Me.cmbPlus.Text = "+"
        Me.cmbPlus.UseVisualStyleBackColor = False
        '
        'cmbDiv
        '
        Me.cmbDiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbDiv.BackColor = System.Drawing.SystemColors.Control
        Me.cmbDiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDiv.Location = New System.Drawing.Point(559, 124)
        Me.cmbDiv.Name = "cmbDiv"
        Me.cmbDiv.Size = New System.Drawing.Size(43, 23)
        Me.cmbDiv.TabIndex = 0
        Me.cmbDiv.TabStop = False
        Me.cmbDiv.Text = "／"
        Me.cmbDiv.UseVisualStyleBackColor = False
        '
        'cmbMultipl
        '
        Me.cmbMultipl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMultipl.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMultipl.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMultipl.Location = New System.Drawing.Point(510, 124)
        Me.cmbMultipl.Name = "cmbMultipl"
        Me.cmbMultipl.Size = New System.Drawing.Size(43, 23)
        Me.cmbMultipl.TabIndex = 0
        Me.cmbMultipl.TabStop = False
        Me.cmbMultipl.Text = "＊"
        Me.cmbMultipl.UseVisualStyleBackColor = False
        '
        'cmbDMS
        '
        Me.cmbDMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbDMS.BackColor = System.Drawing.SystemColors.Control
        Me.cmbDMS.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbDMS.ForeColor = System.Drawing.Color.Blue
        Me.cmbDMS.Location = New System.Drawing.Point(556, 95)
        Me.cmbDMS.Name = "cmbDMS"
        Me.cmbDMS.Size = New System.Drawing.Size(43, 23)
        Me.cmbDMS.TabIndex = 0
        Me.cmbDMS.TabStop = False
        Me.cmbDMS.Text = "DMS"
        Me.cmbDMS.UseVisualStyleBackColor = False
        '
        'cmbFE
        '
        Me.cmbFE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbFE.BackColor = System.Drawing.SystemColors.Control
        Me.cmbFE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbFE.ForeColor = System.Drawing.Color.Blue
        Me.cmbFE.Location = New System.Drawing.Point(507, 95)
        Me.cmbFE.Name = "cmbFE"
        Me.cmbFE.Size = New System.Drawing.Size(43, 23)
        Me.cmbFE.TabIndex = 0
        Me.cmbFE.TabStop = False
        Me.cmbFE.Text = "F-E"
        Me.cmbFE.UseVisualStyleBackColor = False
        '
        'cmbExp
        '
        Me.cmbExp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbExp.BackColor = System.Drawing.SystemColors.Control
        Me.cmbExp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbExp.ForeColor = System.Drawing.Color.Blue
        Me.cmbExp.Location = New System.Drawing.Point(458, 176)
        Me.cmbExp.Name = "cmbExp"
        Me.cmbExp.Size = New System.Drawing.Size(43, 23)
        Me.cmbExp.TabIndex = 0
        Me.cmbExp.TabStop = False
        Me.cmbExp.Text = "Exp"
        Me.cmbExp.UseVisualStyleBackColor = False
        '
        'cmbPoint
        '
        Me.cmbPoint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPoint.BackColor = System.Drawing.SystemColors.Control
        Me.cmbPoint.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPoint.ForeColor = System.Drawing.Color.Blue
        Me.cmbPoint.Location = New System.Drawing.Point(409, 176)
        Me.cmbPoint.Name = "cmbPoint"
        Me.cmbPoint.Size = New System.Drawing.Size(43, 23)
        Me.cmbPoint.TabIndex = 0
        Me.cmbPoint.TabStop = False
        Me.cmbPoint.Text = "." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmbPoint.UseVisualStyleBackColor = False
        '
        'cmbNum9
        '
        Me.cmbNum9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum9.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum9.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum9.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum9.Location = New System.Drawing.Point(458, 95)
        Me.cmbNum9.Name = "cmbNum9"
        Me.cmbNum9.Size = New System.Drawing.Size(43, 23)
        Me.cmbNum9.TabIndex = 0
        Me.cmbNum9.TabStop = False
        Me.cmbNum9.Text = "9"
        Me.cmbNum9.UseVisualStyleBackColor = False
        '
        'cmbNum8
        '
        Me.cmbNum8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum8.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum8.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum8.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum8.Location = New System.Drawing.Point(409, 95)
        Me.cmbNum8.Name = "cmbNum8"
        Me.cmbNum8.Size = New System.Drawing.Size(43, 23)
        Me.cmbNum8.TabIndex = 0
        Me.cmbNum8.TabStop = False
        Me.cmbNum8.Text = "8"
        Me.cmbNum8.UseVisualStyleBackColor = False
        '
        'cmbNum7
        '
        Me.cmbNum7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum7.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum7.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum7.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum7.Location = New System.Drawing.Point(360, 95)
        Me.cmbNum7.Name = "cmbNum7"
        Me.cmbNum7.Size = New System.Drawing.Size(43, 23)
        Me.cmbNum7.TabIndex = 0
        Me.cmbNum7.TabStop = False
        Me.cmbNum7.Text = "7"
        Me.cmbNum7.UseVisualStyleBackColor = False
        '
        'cmbNum6
        '
        Me.cmbNum6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum6.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum6.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum6.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum6.Location = New System.Drawing.Point(458, 123)
        Me.cmbNum6.Name = "cmbNum6"
        Me.cmbNum6.Size = New System.Drawing.Size(43, 23)
        Me.cmbNum6.TabIndex = 0
        Me.cmbNum6.TabStop = False
        Me.cmbNum6.Text = "6"
        Me.cmbNum6.UseVisualStyleBackColor = False
        '
        'cmbNum5
        '
        Me.cmbNum5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum5.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum5.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum5.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum5.Location = New System.Drawing.Point(409, 122)
        Me.cmbNum5.Name = "cmbNum5"
        Me.cmbNum5.Size = New System.Drawing.Size(43, 23)
        Me.cmbNum5.TabIndex = 0
        Me.cmbNum5.TabStop = False
        Me.cmbNum5.Text = "5"
        Me.cmbNum5.UseVisualStyleBackColor = False
        '
        'cmbNum4
        '
        Me.cmbNum4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum4.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum4.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum4.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum4.Location = New System.Drawing.Point(360, 122)
        Me.cmbNum4.Name = "cmbNum4"
        Me.cmbNum4.Size = New System.Drawing.Size(43, 23)
        Me.cmbNum4.TabIndex = 0
        Me.cmbNum4.TabStop = False
        Me.cmbNum4.Text = "4"
        Me.cmbNum4.UseVisualStyleBackColor = False
        '
        'cmbNum3
        '
        Me.cmbNum3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum3.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum3.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum3.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum3.Location = New System.Drawing.Point(458, 149)
        Me.cmbNum3.Name = "cmbNum3"
        Me.cmbNum3.Size = New System.Drawing.Size(43, 23)
        Me.cmbNum3.TabIndex = 0
        Me.cmbNum3.TabStop = False
        Me.cmbNum3.Text = "3"
        Me.cmbNum3.UseVisualStyleBackColor = False
        '
        'cmbNum2
        '
        Me.cmbNum2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum2.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum2.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum2.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum2.Location = New System.Drawing.Point(409, 149)
        Me.cmbNum2.Name = "cmbNum2"
        Me.cmbNum2.Size = New System.Drawing.Size(43, 23)
        Me.cmbNum2.TabIndex = 0
        Me.cmbNum2.TabStop = False
        Me.cmbNum2.Text = "2"
        Me.cmbNum2.UseVisualStyleBackColor = False
        '
        'cmbNum1
        '
        Me.cmbNum1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum1.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum1.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum1.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum1.Location = New System.Drawing.Point(360, 149)
        Me.cmbNum1.Name = "cmbNum1"
        Me.cmbNum1.Size = New System.Drawing.Size(43, 23)
        Me.cmbNum1.TabIndex = 0
        Me.cmbNum1.TabStop = False
        Me.cmbNum1.Text = "1"
        Me.cmbNum1.UseVisualStyleBackColor = False
        '
        'cmbNum0
        '
        Me.cmbNum0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum0.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum0.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum0.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum0.Location = New System.Drawing.Point(360, 176)
        Me.cmbNum0.Name = "cmbNum0"
        Me.cmbNum0.Size = New System.Drawing.Size(43, 23)
        Me.cmbNum0.TabIndex = 0
        Me.cmbNum0.TabStop = False
        Me.cmbNum0.Text = "0"
        Me.cmbNum0.UseVisualStyleBackColor = False
        '
        'cmbPlusMinus
        '
        Me.cmbPlusMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPlusMinus.BackColor = System.Drawing.SystemColors.Control
        Me.cmbPlusMinus.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlusMinus.ForeColor = System.Drawing.Color.Blue
        Me.cmbPlusMinus.Location = New System.Drawing.Point(311, 123)
        Me.cmbPlusMinus.Name = "cmbPlusMinus"
        Me.cmbPlusMinus.Size = New System.Drawing.Size(43, 23)
        Me.cmbPlusMinus.TabIndex = 0
        Me.cmbPlusMinus.TabStop = False
        Me.cmbPlusMinus.Text = "+/-"
        Me.cmbPlusMinus.UseVisualStyleBackColor = False
        '
        'cmb1ByNum
        '
        Me.cmb1ByNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmb1ByNum.BackColor = System.Drawing.SystemColors.Control
        Me.cmb1ByNum.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb1ByNum.ForeColor = System.Drawing.Color.Blue
        Me.cmb1ByNum.Location = New System.Drawing.Point(311, 95)
        Me.cmb1ByNum.Name = "cmb1ByNum"
        Me.cmb1ByNum.Size = New System.Drawing.Size(43, 23)
        Me.cmb1ByNum.TabIndex = 0
        Me.cmb1ByNum.TabStop = False
        Me.cmb1ByNum.Text = "1/x"
        Me.cmb1ByNum.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cbInverse)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(10, 124)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(92, 48)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "逆関数指定"
        '
        'cbInverse
        '
        Me.cbInverse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbInverse.AutoSize = True
        Me.cbInverse.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbInverse.ForeColor = System.Drawing.Color.Black
        Me.cbInverse.Location = New System.Drawing.Point(20, 18)
        Me.cbInverse.Name = "cbInverse"
        Me.cbInverse.Size = New System.Drawing.Size(57, 19)
        Me.cbInverse.TabIndex = 0
        Me.cbInverse.TabStop = False
        Me.cbInverse.Text = "Arc_"
        Me.cbInverse.UseVisualStyleBackColor = True
        '
        'cmbRParenthesis
        '
        Me.cmbRParenthesis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbRParenthesis.BackColor = System.Drawing.SystemColors.Control
        Me.cmbRParenthesis.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRParenthesis.Location = New System.Drawing.Point(304, 176)
        Me.cmbRParenthesis.Name = "cmbRParenthesis"
        Me.cmbRParenthesis.Size = New System.Drawing.Size(43, 23)
        Me.cmbRParenthesis.TabIndex = 0
        Me.cmbRParenthesis.TabStop = False
        Me.cmbRParenthesis.Text = ")"
        Me.cmbRParenthesis.UseVisualStyleBackColor = False
        '
        'cmbLParenthesis
        '
        Me.cmbLParenthesis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbLParenthesis.BackColor = System.Drawing.SystemColors.Control
        Me.cmbLParenthesis.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLParenthesis.Location = New System.Drawing.Point(255, 176)
        Me.cmbLParenthesis.Name = "cmbLParenthesis"
        Me.cmbLParenthesis.Size = New System.Drawing.Size(43, 23)
        Me.cmbLParenthesis.TabIndex = 0
        Me.cmbLParenthesis.TabStop = False
        Me.cmbLParenthesis.Text = "("
        Me.cmbLParenthesis.UseVisualStyleBackColor = False
        '
        'cmbLog
        '
        Me.cmbLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbLog.BackColor = System.Drawing.SystemColors.Control
        Me.cmbLog.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLog.Location = New System.Drawing.Point(206, 176)
        Me.cmbLog.Name = "cmbLog"
        Me.cmbLog.Size = New System.Drawing.Size(43, 23)
        Me.cmbLog.TabIndex = 0
        Me.cmbLog.TabStop = False
        Me.cmbLog.Text = "Log"
        Me.cmbLog.UseVisualStyleBackColor = False
        '
        'cmbLn
        '
        Me.cmbLn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbLn.BackColor = System.Drawing.SystemColors.Control
        Me.cmbLn.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLn.Location = New System.Drawing.Point(157, 176)
        Me.cmbLn.Name = "cmbLn"
        Me.cmbLn.Size = New System.Drawing.Size(43, 23)
        Me.cmbLn.TabIndex = 0
        Me.cmbLn.TabStop = False
        Me.cmbLn.Text = "Ln"
        Me.cmbLn.UseVisualStyleBackColor = False
        '
        'cmbEx
        '
        Me.cmbEx.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbEx.BackColor = System.Drawing.SystemColors.Control
        Me.cmbEx.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEx.Location = New System.Drawing.Point(108, 176)
        Me.cmbEx.Name = "cmbEx"
        Me.cmbEx.Size = New System.Drawing.Size(43, 23)
        Me.cmbEx.TabIndex = 0
        Me.cmbEx.TabStop = False
        Me.cmbEx.Text = "e^x"
        Me.cmbEx.UseVisualStyleBackColor = False
        '
        'cmbMod
        '
        Me.cmbMod.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMod.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMod.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMod.Location = New System.Drawing.Point(59, 176)
        Me.cmbMod.Name = "cmbMod"
        Me.cmbMod.Size = New System.Drawing.Size(43, 23)
        Me.cmbMod.TabIndex = 0
        Me.cmbMod.TabStop = False
        Me.cmbMod.Text = "Mod"
        Me.cmbMod.UseVisualStyleBackColor = False
        '
        'cmbPai
        '
        Me.cmbPai.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPai.BackColor = System.Drawing.SystemColors.Control
        Me.cmbPai.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPai.Location = New System.Drawing.Point(304, 149)
        Me.cmbPai.Name = "cmbPai"
        Me.cmbPai.Size = New System.Drawing.Size(43, 23)
        Me.cmbPai.TabIndex = 0
        Me.cmbPai.TabStop = False
        Me.cmbPai.Text = "Pai"
        Me.cmbPai.UseVisualStyleBackColor = False
        '
        'cmbFix
        '
        Me.cmbFix.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbFix.BackColor = System.Drawing.SystemColors.Control
        Me.cmbFix.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFix.Location = New System.Drawing.Point(255, 149)
        Me.cmbFix.Name = "cmbFix"
        Me.cmbFix.Size = New System.Drawing.Size(43, 23)
        Me.cmbFix.TabIndex = 0
        Me.cmbFix.TabStop = False
        Me.cmbFix.Text = "Fix"
        Me.cmbFix.UseVisualStyleBackColor = False
        '
        'cmbTanh
        '
        Me.cmbTanh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbTanh.BackColor = System.Drawing.SystemColors.Control
        Me.cmbTanh.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTanh.Location = New System.Drawing.Point(206, 149)
        Me.cmbTanh.Name = "cmbTanh"
        Me.cmbTanh.Size = New System.Drawing.Size(43, 23)
        Me.cmbTanh.TabIndex = 0
        Me.cmbTanh.TabStop = False
        Me.cmbTanh.Text = "Tanh"
        Me.cmbTanh.UseVisualStyleBackColor = False
        '
        'cmbCosh
        '
        Me.cmbCosh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCosh.BackColor = System.Drawing.SystemColors.Control
        Me.cmbCosh.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCosh.Location = New System.Drawing.Point(157, 151)
        Me.cmbCosh.Name = "cmbCosh"
        Me.cmbCosh.Size = New System.Drawing.Size(43, 23)
        Me.cmbCosh.TabIndex = 0
        Me.cmbCosh.TabStop = False
        Me.cmbCosh.Text = "Cosh"
        Me.cmbCosh.UseVisualStyleBackColor = False
        '
        'cmbRound
        '
        Me.cmbRound.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbRound.BackColor = System.Drawing.SystemColors.Control
        Me.cmbRound.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRound.Location = New System.Drawing.Point(255, 122)
        Me.cmbRound.Name = "cmbRound"
        Me.cmbRound.Size = New System.Drawing.Size(46, 23)
        Me.cmbRound.TabIndex = 0
        Me.cmbRound.TabStop = False
        Me.cmbRound.Text = "Round"
        Me.cmbRound.UseVisualStyleBackColor = False
        '
        'cmbTan
        '
        Me.cmbTan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbTan.BackColor = System.Drawing.SystemColors.Control
        Me.cmbTan.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTan.Location = New System.Drawing.Point(206, 122)
        Me.cmbTan.Name = "cmbTan"
        Me.cmbTan.Size = New System.Drawing.Size(43, 23)
        Me.cmbTan.TabIndex = 0
        Me.cmbTan.TabStop = False
        Me.cmbTan.Text = "Tan"
        Me.cmbTan.UseVisualStyleBackColor = False
        '
        'cmbCos
        '
        Me.cmbCos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCos.BackColor = System.Drawing.SystemColors.Control
        Me.cmbCos.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCos.Location = New System.Drawing.Point(157, 122)
        Me.cmbCos.Name = "cmbCos"
        Me.cmbCos.Size = New System.Drawing.Size(43, 23)
        Me.cmbCos.TabIndex = 0
        Me.cmbCos.TabStop = False
        Me.cmbCos.Text = "Cos"
        Me.cmbCos.UseVisualStyleBackColor = False
        '
        'cmbAbs
        '
        Me.cmbAbs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbAbs.BackColor = System.Drawing.SystemColors.Control
        Me.cmbAbs.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAbs.Location = New System.Drawing.Point(255, 95)
        Me.cmbAbs.Name = "cmbAbs"
        Me.cmbAbs.Size = New System.Drawing.Size(43, 23)
        Me.cmbAbs.TabIndex = 0
        Me.cmbAbs.TabStop = False
        Me.cmbAbs.Text = "Abs"
        Me.cmbAbs.UseVisualStyleBackColor = False
        '
        'cmbxy
        '
        Me.cmbxy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbxy.BackColor = System.Drawing.SystemColors.Control
        Me.cmbxy.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbxy.Location = New System.Drawing.Point(206, 95)
        Me.cmbxy.Name = "cmbxy"
        Me.cmbxy.Size = New System.Drawing.Size(43, 23)
        Me.cmbxy.TabIndex = 0
        Me.cmbxy.TabStop = False
        Me.cmbxy.Text = "x^y"
        Me.cmbxy.UseVisualStyleBackColor = False
        '
        'cmb3Root
        '
        Me.cmb3Root.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmb3Root.BackColor = System.Drawing.SystemColors.Control
        Me.cmb3Root.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb3Root.Location = New System.Drawing.Point(157, 95)
        Me.cmb3Root.Name = "cmb3Root"
        Me.cmb3Root.Size = New System.Drawing.Size(43, 23)
        Me.cmb3Root.TabIndex = 0
        Me.cmb3Root.TabStop = False
        Me.cmb3Root.Text = "3√"
        Me.cmb3Root.UseVisualStyleBackColor = False
        '
        'cmbRoot
        '
        Me.cmbRoot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbRoot.BackColor = System.Drawing.SystemColors.Control
        Me.cmbRoot.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRoot.Location = New System.Drawing.Point(108, 95)
        Me.cmbRoot.Name = "cmbRoot"
        Me.cmbRoot.Size = New System.Drawing.Size(43, 23)
        Me.cmbRoot.TabIndex = 0
        Me.cmbRoot.TabStop = False
        Me.cmbRoot.Text = "√"
        Me.cmbRoot.UseVisualStyleBackColor = False
        '
        'cmbx3
        '
        Me.cmbx3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbx3.BackColor = System.Drawing.SystemColors.Control
        Me.cmbx3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbx3.Location = New System.Drawing.Point(59, 95)
        Me.cmbx3.Name = "cmbx3"
        Me.cmbx3.Size = New System.Drawing.Size(43, 23)
        Me.cmbx3.TabIndex = 0
        Me.cmbx3.TabStop = False
        Me.cmbx3.Text = "x^3"
        Me.cmbx3.UseVisualStyleBackColor = False
        '
        'cmbFactorial
        '
        Me.cmbFactorial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbFactorial.BackColor = System.Drawing.SystemColors.Control
        Me.cmbFactorial.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbFactorial.Location = New System.Drawing.Point(10, 176)
        Me.cmbFactorial.Name = "cmbFactorial"
        Me.cmbFactorial.Size = New System.Drawing.Size(43, 23)
        Me.cmbFactorial.TabIndex = 0
        Me.cmbFactorial.TabStop = False
        Me.cmbFactorial.Text = "x!"
        Me.cmbFactorial.UseVisualStyleBackColor = False
        '
        'cmbSinh
        '
        Me.cmbSinh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSinh.BackColor = System.Drawing.SystemColors.Control
        Me.cmbSinh.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSinh.Location = New System.Drawing.Point(108, 149)
        Me.cmbSinh.Name = "cmbSinh"
        Me.cmbSinh.Size = New System.Drawing.Size(43, 23)
        Me.cmbSinh.TabIndex = 0
        Me.cmbSinh.TabStop = False
        Me.cmbSinh.Text = "Sinh"
        Me.cmbSinh.UseVisualStyleBackColor = False
        '
        'cmbSin
        '
        Me.cmbSin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSin.BackColor = System.Drawing.SystemColors.Control
        Me.cmbSin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSin.Location = New System.Drawing.Point(108, 122)
        Me.cmbSin.Name = "cmbSin"
        Me.cmbSin.Size = New System.Drawing.Size(43, 23)
        Me.cmbSin.TabIndex = 0
        Me.cmbSin.TabStop = False
        Me.cmbSin.Text = "Sin"
        Me.cmbSin.UseVisualStyleBackColor = False
        '
        'cmbx2
        '
        Me.cmbx2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbx2.BackColor = System.Drawing.SystemColors.Control
        Me.cmbx2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbx2.Location = New System.Drawing.Point(10, 95)
        Me.cmbx2.Name = "cmbx2"
        Me.cmbx2.Size = New System.Drawing.Size(43, 23)
        Me.cmbx2.TabIndex = 0
        Me.cmbx2.TabStop = False
        Me.cmbx2.Text = "x^2"
        Me.cmbx2.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbMemoAllClear)
        Me.GroupBox1.Controls.Add(Me.cmbMemoClear)
        Me.GroupBox1.Controls.Add(Me.cmbMemoPlus)
        Me.GroupBox1.Controls.Add(Me.cmbMemoReCall)
        Me.GroupBox1.Controls.Add(Me.cmbMemoX)
        Me.GroupBox1.Controls.Add(Me.cmbMemoE)
        Me.GroupBox1.Controls.Add(Me.cmbMemoD)
        Me.GroupBox1.Controls.Add(Me.cmbMemoC)
        Me.GroupBox1.Controls.Add(Me.cmbMemoB)
        Me.GroupBox1.Controls.Add(Me.cmbMemoA)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkRed
        Me.GroupBox1.Location = New System.Drawing.Point(3, 49)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(606, 40)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "メモリ"
        '
        'cmbMemoAllClear
        '
        Me.cmbMemoAllClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoAllClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoAllClear.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoAllClear.ForeColor = System.Drawing.Color.Red
        Me.cmbMemoAllClear.Location = New System.Drawing.Point(538, 12)
        Me.cmbMemoAllClear.Name = "cmbMemoAllClear"
        Me.cmbMemoAllClear.Size = New System.Drawing.Size(61, 23)
        Me.cmbMemoAllClear.TabIndex = 0
        Me.cmbMemoAllClear.TabStop = False
        Me.cmbMemoAllClear.Text = "allMc"
        Me.cmbMemoAllClear.UseVisualStyleBackColor = False
        '
        'cmbMemoClear
        '
        Me.cmbMemoClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoClear.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoClear.ForeColor = System.Drawing.Color.Red
        Me.cmbMemoClear.Location = New System.Drawing.Point(488, 12)
        Me.cmbMemoClear.Name = "cmbMemoClear"
        Me.cmbMemoClear.Size = New System.Drawing.Size(45, 23)
        Me.cmbMemoClear.TabIndex = 0
        Me.cmbMemoClear.TabStop = False
        Me.cmbMemoClear.Text = "Mc"
        Me.cmbMemoClear.UseVisualStyleBackColor = True
        '
        'cmbMemoPlus
        '
        Me.cmbMemoPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoPlus.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoPlus.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoPlus.ForeColor = System.Drawing.Color.Maroon
        Me.cmbMemoPlus.Location = New System.Drawing.Point(426, 12)
        Me.cmbMemoPlus.Name = "cmbMemoPlus"
        Me.cmbMemoPlus.Size = New System.Drawing.Size(43, 23)
        Me.cmbMemoPlus.TabIndex = 0
        Me.cmbMemoPlus.TabStop = False
        Me.cmbMemoPlus.Text = "M+"
        Me.cmbMemoPlus.UseVisualStyleBackColor = True
        '
        'cmbMemoReCall
        '
        Me.cmbMemoReCall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoReCall.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoReCall.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoReCall.ForeColor = System.Drawing.Color.Maroon
        Me.cmbMemoReCall.Location = New System.Drawing.Point(375, 12)
        Me.cmbMemoReCall.Name = "cmbMemoReCall"
        Me.cmbMemoReCall.Size = New System.Drawing.Size(43, 23)
        Me.cmbMemoReCall.TabIndex = 0
        Me.cmbMemoReCall.TabStop = False
        Me.cmbMemoReCall.Text = "Mr"
        Me.cmbMemoReCall.UseVisualStyleBackColor = True
        '
        'cmbMemoX
        '
        Me.cmbMemoX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoX.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoX.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoX.ForeColor = System.Drawing.Color.Maroon
        Me.cmbMemoX.Location = New System.Drawing.Point(275, 12)
        Me.cmbMemoX.Name = "cmbMemoX"
        Me.cmbMemoX.Size = New System.Drawing.Size(76, 23)
        Me.cmbMemoX.TabIndex = 0
        Me.cmbMemoX.TabStop = False
        Me.cmbMemoX.Text = "X"
        Me.cmbMemoX.UseVisualStyleBackColor = False
        '
        'cmbMemoE
        '
        Me.cmbMemoE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoE.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoE.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoE.ForeColor = System.Drawing.Color.Maroon
        Me.cmbMemoE.Location = New System.Drawing.Point(203, 12)
        Me.cmbMemoE.Name = "cmbMemoE"
        Me.cmbMemoE.Size = New System.Drawing.Size(43, 23)
        Me.cmbMemoE.TabIndex = 0
        Me.cmbMemoE.TabStop = False
        Me.cmbMemoE.Text = "E"
        Me.cmbMemoE.UseVisualStyleBackColor = False
        '
        'cmbMemoD
        '
        Me.cmbMemoD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoD.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoD.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoD.ForeColor = System.Drawing.Color.Maroon
        Me.cmbMemoD.Location = New System.Drawing.Point(153, 12)
        Me.cmbMemoD.Name = "cmbMemoD"
        Me.cmbMemoD.Size = New System.Drawing.Size(43, 23)
        Me.cmbMemoD.TabIndex = 0
        Me.cmbMemoD.TabStop = False
        Me.cmbMemoD.Text = "D"
        Me.cmbMemoD.UseVisualStyleBackColor = False
        '
        'cmbMemoC
        '
        Me.cmbMemoC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoC.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoC.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoC.ForeColor = System.Drawing.Color.Maroon
        Me.cmbMemoC.Location = New System.Drawing.Point(104, 11)
        Me.cmbMemoC.Name = "cmbMemoC"
        Me.cmbMemoC.Size = New System.Drawing.Size(43, 25)
        Me.cmbMemoC.TabIndex = 0
        Me.cmbMemoC.TabStop = False
        Me.cmbMemoC.Text = "C"
        Me.cmbMemoC.UseVisualStyleBackColor = False
        '
        'cmbMemoB
        '
        Me.cmbMemoB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoB.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoB.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoB.ForeColor = System.Drawing.Color.Maroon
        Me.cmbMemoB.Location = New System.Drawing.Point(55, 12)
        Me.cmbMemoB.Name = "cmbMemoB"
        Me.cmbMemoB.Size = New System.Drawing.Size(43, 23)
        Me.cmbMemoB.TabIndex = 0
        Me.cmbMemoB.TabStop = False
        Me.cmbMemoB.Text = "B"
        Me.cmbMemoB.UseVisualStyleBackColor = False
        '
        'cmbMemoA
        '
        Me.cmbMemoA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoA.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoA.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoA.ForeColor = System.Drawing.Color.Maroon
        Me.cmbMemoA.Location = New System.Drawing.Point(6, 12)
        Me.cmbMemoA.Name = "cmbMemoA"
        Me.cmbMemoA.Size = New System.Drawing.Size(43, 23)
        Me.cmbMemoA.TabIndex = 0
        Me.cmbMemoA.TabStop = False
        Me.cmbMemoA.Text = "A"
        Me.cmbMemoA.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(610, 49)
        Me.Panel4.MinimumSize = New System.Drawing.Size(1, 77)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1, 78)
        Me.Panel4.TabIndex = 4
        '
        'cmbClear
        '
        Me.cmbClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmbClear.Font = New System.Drawing.Font("Century", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClear.ForeColor = System.Drawing.Color.Red
        Me.cmbClear.Location = New System.Drawing.Point(5, 48)
        Me.cmbClear.Name = "cmbClear"
        Me.cmbClear.Size = New System.Drawing.Size(59, 23)
        Me.cmbClear.TabIndex = 0
        Me.cmbClear.TabStop = False
        Me.cmbClear.Text = "C"
        Me.cmbClear.UseVisualStyleBackColor = False
        '
        'lbAngle
        '
        Me.lbAngle.AutoSize = True
        Me.lbAngle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbAngle.Font = New System.Drawing.Font("Century", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbAngle.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbAngle.Location = New System.Drawing.Point(5, 20)
        Me.lbAngle.MinimumSize = New System.Drawing.Size(50, 15)
        Me.lbAngle.Name = "lbAngle"
        Me.lbAngle.Size = New System.Drawing.Size(48, 14)
        Me.lbAngle.TabIndex = 4
        Me.lbAngle.Text = "Radian"
        Me.lbAngle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbKETA
        '
        Me.lbKETA.AutoSize = True
        Me.lbKETA.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbKETA.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbKETA.Location = New System.Drawing.Point(53, 3)
        Me.lbKETA.Name = "lbKETA"
        Me.lbKETA.Size = New System.Drawing.Size(18, 12)
        Me.lbKETA.TabIndex = 1
        Me.lbKETA.Text = "桁"
        Me.lbKETA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbFigures
        '
        Me.lbFigures.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbFigures.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFigures.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbFigures.Location = New System.Drawing.Point(5, 1)
        Me.lbFigures.Margin = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.lbFigures.Name = "lbFigures"
        Me.lbFigures.Size = New System.Drawing.Size(48, 16)
        Me.lbFigures.TabIndex = 2
        Me.lbFigures.Text = "200"
        Me.lbFigures.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lbL60)
        Me.Panel5.Controls.Add(Me.lbL55)
        Me.Panel5.Controls.Add(Me.lbL50)
        Me.Panel5.Controls.Add(Me.lbL45)
        Me.Panel5.Controls.Add(Me.lbL40)
        Me.Panel5.Controls.Add(Me.tbNume)
        Me.Panel5.Controls.Add(Me.NumberScrollBar)
        Me.Panel5.Controls.Add(Me.L35Label)
        Me.Panel5.Controls.Add(Me.L30Label)
        Me.Panel5.Controls.Add(Me.L25Label)
        Me.Panel5.Controls.Add(Me.L20Label)
        Me.Panel5.Controls.Add(Me.L15Label)
        Me.Panel5.Controls.Add(Me.L10Label)
        Me.Panel5.Controls.Add(Me.L5Label)
        Me.Panel5.Controls.Add(Me.L4Label)
        Me.Panel5.Controls.Add(Me.L3Label)
        Me.Panel5.Controls.Add(Me.L2Label)
        Me.Panel5.Controls.Add(Me.L1Label)
        Me.Panel5.Controls.Add(Me.tbNum)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.ForeColor = System.Drawing.Color.Black
        Me.Panel5.Location = New System.Drawing.Point(0, 49)
        Me.Panel5.MinimumSize = New System.Drawing.Size(538, 76)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(538, 78)
        Me.Panel5.TabIndex = 5
        '
        'lbL60
        '
        Me.lbL60.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbL60.ForeColor = System.Drawing.Color.Gray
        Me.lbL60.Location = New System.Drawing.Point(6, 948)
        Me.lbL60.Name = "lbL60"
        Me.lbL60.Size = New System.Drawing.Size(17, 16)
        Me.lbL60.TabIndex = 62
        Me.lbL60.Text = "60"
        Me.lbL60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbL60.Visible = False
        '
        'lbL55
        '
        Me.lbL55.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbL55.ForeColor = System.Drawing.Color.Gray
        Me.lbL55.Location = New System.Drawing.Point(6, 868)
        Me.lbL55.Name = "lbL55"
        Me.lbL55.Size = New System.Drawing.Size(17, 16)
        Me.lbL55.TabIndex = 61
        Me.lbL55.Text = "55"
        Me.lbL55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbL55.Visible = False
        '
        'lbL50
        '
        Me.lbL50.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbL50.ForeColor = System.Drawing.Color.Gray
        Me.lbL50.Location = New System.Drawing.Point(6, 788)
        Me.lbL50.Name = "lbL50"
        Me.lbL50.Size = New System.Drawing.Size(17, 16)
        Me.lbL50.TabIndex = 60
        Me.lbL50.Text = "50"
        Me.lbL50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbL50.Visible = False
        '
        'lbL45
        '
        Me.lbL45.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbL45.ForeColor = System.Drawing.Color.Gray
        Me.lbL45.Location = New System.Drawing.Point(6, 708)
        Me.lbL45.Name = "lbL45"
        Me.lbL45.Size = New System.Drawing.Size(17, 16)
        Me.lbL45.TabIndex = 59
        Me.lbL45.Text = "45"
        Me.lbL45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbL45.Visible = False
        '
        'lbL40
        '
        Me.lbL40.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbL40.ForeColor = System.Drawing.Color.Gray
        Me.lbL40.Location = New System.Drawing.Point(6, 628)
        Me.lbL40.Name = "lbL40"
        Me.lbL40.Size = New System.Drawing.Size(17, 16)
        Me.lbL40.TabIndex = 58
        Me.lbL40.Text = "40"
        Me.lbL40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbL40.Visible = False
        '
        'tbNume
        '
        Me.tbNume.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbNume.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbNume.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbNume.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbNume.Location = New System.Drawing.Point(484, 53)
        Me.tbNume.Name = "tbNume"
        Me.tbNume.Size = New System.Drawing.Size(30, 16)
        Me.tbNume.TabIndex = 49
        Me.tbNume.TabStop = False
        Me.tbNume.Text = "e+0"
        Me.tbNume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumberScrollBar
        '
        Me.NumberScrollBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NumberScrollBar.LargeChange = 1
        Me.NumberScrollBar.Location = New System.Drawing.Point(523, 1)
        Me.NumberScrollBar.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.NumberScrollBar.Maximum = 4
        Me.NumberScrollBar.MaximumSize = New System.Drawing.Size(18, 1500)
        Me.NumberScrollBar.Minimum = 1
        Me.NumberScrollBar.MinimumSize = New System.Drawing.Size(18, 70)
        Me.NumberScrollBar.Name = "NumberScrollBar"
        Me.NumberScrollBar.Size = New System.Drawing.Size(18, 72)
        Me.NumberScrollBar.TabIndex = 57
        Me.NumberScrollBar.Tag = "False"
        Me.NumberScrollBar.Value = 1
        '
        'L35Label
        '
        Me.L35Label.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L35Label.ForeColor = System.Drawing.Color.Gray
        Me.L35Label.Location = New System.Drawing.Point(6, 548)
        Me.L35Label.Name = "L35Label"
        Me.L35Label.Size = New System.Drawing.Size(17, 16)
        Me.L35Label.TabIndex = 56
        Me.L35Label.Text = "35"
        Me.L35Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L30Label
        '
        Me.L30Label.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L30Label.ForeColor = System.Drawing.Color.Gray
        Me.L30Label.Location = New System.Drawing.Point(6, 468)
        Me.L30Label.Name = "L30Label"
        Me.L30Label.Size = New System.Drawing.Size(17, 16)
        Me.L30Label.TabIndex = 55
        Me.L30Label.Text = "30"
        Me.L30Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L25Label
        '
        Me.L25Label.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L25Label.ForeColor = System.Drawing.Color.Gray
        Me.L25Label.Location = New System.Drawing.Point(6, 388)
        Me.L25Label.Name = "L25Label"
        Me.L25Label.Size = New System.Drawing.Size(17, 16)
        Me.L25Label.TabIndex = 54
        Me.L25Label.Text = "25"
        Me.L25Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L25Label.Visible = False
        '
        'L20Label
        '
        Me.L20Label.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L20Label.ForeColor = System.Drawing.Color.Gray
        Me.L20Label.Location = New System.Drawing.Point(6, 308)
        Me.L20Label.Name = "L20Label"
        Me.L20Label.Size = New System.Drawing.Size(17, 16)
        Me.L20Label.TabIndex = 53
        Me.L20Label.Text = "20"
        Me.L20Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L20Label.Visible = False
        '
        'L15Label
        '
        Me.L15Label.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L15Label.ForeColor = System.Drawing.Color.Gray
        Me.L15Label.Location = New System.Drawing.Point(6, 228)
        Me.L15Label.Name = "L15Label"
        Me.L15Label.Size = New System.Drawing.Size(17, 16)
        Me.L15Label.TabIndex = 52
        Me.L15Label.Text = "15"
        Me.L15Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L15Label.Visible = False
        '
        'L10Label
        '
        Me.L10Label.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L10Label.ForeColor = System.Drawing.Color.Gray
        Me.L10Label.Location = New System.Drawing.Point(6, 148)
        Me.L10Label.Name = "L10Label"
        Me.L10Label.Size = New System.Drawing.Size(17, 16)
        Me.L10Label.TabIndex = 51
        Me.L10Label.Text = "10"
        Me.L10Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L10Label.Visible = False
        '
        'L5Label
        '
        Me.L5Label.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L5Label.ForeColor = System.Drawing.Color.Gray
        Me.L5Label.Location = New System.Drawing.Point(6, 68)
        Me.L5Label.Name = "L5Label"
        Me.L5Label.Size = New System.Drawing.Size(17, 16)
        Me.L5Label.TabIndex = 50
        Me.L5Label.Text = "5"
        Me.L5Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L5Label.Visible = False
        '
        'L4Label
        '
        Me.L4Label.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L4Label.ForeColor = System.Drawing.Color.Gray
        Me.L4Label.Location = New System.Drawing.Point(6, 52)
        Me.L4Label.Name = "L4Label"
        Me.L4Label.Size = New System.Drawing.Size(17, 16)
        Me.L4Label.TabIndex = 48
        Me.L4Label.Text = "4"
        Me.L4Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L4Label.Visible = False
        '
        'L3Label
        '
        Me.L3Label.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L3Label.ForeColor = System.Drawing.Color.Gray
        Me.L3Label.Location = New System.Drawing.Point(6, 36)
        Me.L3Label.Name = "L3Label"
        Me.L3Label.Size = New System.Drawing.Size(17, 16)
        Me.L3Label.TabIndex = 48
        Me.L3Label.Text = "3"
        Me.L3Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L3Label.Visible = False
        '
        'L2Label
        '
        Me.L2Label.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L2Label.ForeColor = System.Drawing.Color.Gray
        Me.L2Label.Location = New System.Drawing.Point(6, 20)
        Me.L2Label.Name = "L2Label"
        Me.L2Label.Size = New System.Drawing.Size(17, 16)
        Me.L2Label.TabIndex = 48
        Me.L2Label.Text = "2"
        Me.L2Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L2Label.Visible = False
        '
        'L1Label
        '
        Me.L1Label.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L1Label.ForeColor = System.Drawing.Color.Gray
        Me.L1Label.Location = New System.Drawing.Point(6, 5)
        Me.L1Label.Name = "L1Label"
        Me.L1Label.Size = New System.Drawing.Size(17, 16)
        Me.L1Label.TabIndex = 47
        Me.L1Label.Text = "1"
        Me.L1Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L1Label.Visible = False
        '
        'tbNum
        '
        Me.tbNum.AcceptsReturn = True
        Me.tbNum.AllowDrop = True
        Me.tbNum.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNum.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.tbNum.Location = New System.Drawing.Point(24, 1)
        Me.tbNum.MaximumSize = New System.Drawing.Size(500, 1500)
        Me.tbNum.MaxLength = 3500
        Me.tbNum.MinimumSize = New System.Drawing.Size(500, 70)
        Me.tbNum.Multiline = True
        Me.tbNum.Name = "tbNum"
        Me.tbNum.Size = New System.Drawing.Size(500, 70)
        Me.tbNum.TabIndex = 1
        Me.tbNum.Tag = "True"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbKETA)
        Me.Panel3.Controls.Add(Me.cmbClear)
        Me.Panel3.Controls.Add(Me.lbFigures)
        Me.Panel3.Controls.Add(Me.lbAngle)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(538, 49)
        Me.Panel3.MinimumSize = New System.Drawing.Size(75, 76)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(75, 78)
        Me.Panel3.TabIndex = 6
        '
        'EBigCalculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ClientSize = New System.Drawing.Size(611, 342)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximumSize = New System.Drawing.Size(627, 1795)
        Me.MinimumSize = New System.Drawing.Size(627, 380)
        Me.Name = "EBigCalculator"
        Me.Text = "　桁数の大きな電卓_VB.NET"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
