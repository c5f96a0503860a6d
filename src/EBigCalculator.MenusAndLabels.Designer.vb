Partial Class EBigCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AC
    ''' </summary>
    Friend WithEvents cmbClear As Button

    ''' <summary>
    ''' E-
    ''' </summary>
    Friend WithEvents cmbMemoE As Button

    ''' <summary>
    ''' D-
    ''' </summary>
    Friend WithEvents cmbMemoD As Button

    ''' <summary>
    ''' C-
    ''' </summary>
    Friend WithEvents cmbMemoC As Button

    ''' <summary>
    ''' B-
    ''' </summary>
    Friend WithEvents cmbMemoB As Button

    ''' <summary>
    ''' A-
    ''' </summary>
    Friend WithEvents cmbMemoAllClear As Button

    ''' <summary>
    ''' メモリのパネル
    ''' </summary>
    Friend WithEvents Panel3 As Panel

    ''' <summary>
    ''' ヘルプメニュー
    ''' </summary>
    Friend WithEvents ヘルプToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 計算モードメニュー
    ''' </summary>
    Friend WithEvents 計算モードToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 逐次計算サブメニュー
    ''' </summary>
    Friend WithEvents 逐次計算ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 「メモリA=」Javaとの計算結果比較 20250331
    ''' </summary>
    Friend WithEvents L1Label As Label

    ''' <summary>
    ''' 「-」 データ4を入力する。
    ''' </summary>
    Friend WithEvents L4Label As Label

    ''' <summary>
    ''' 「-」 データ3を入力する。
    ''' </summary>
    Friend WithEvents L3Label As Label

    ''' <summary>
    ''' 「-」 データ2を入力する。
    ''' </summary>
    Friend WithEvents L2Label As Label

    ''' <summary>
    ''' メモリに入っているデータ「A＝」
    ''' </summary>
    Friend WithEvents tbNume As TextBox

    ''' <summary>
    ''' Maker
    ''' </summary>
    Friend WithEvents lbMaker As Label

    ''' <summary>
    ''' メモリのB-となるラベル
    ''' </summary>
    Friend WithEvents L10Label As Label

    ''' <summary>
    ''' AC
    ''' </summary>
    Friend WithEvents L5Label As Label

    ''' <summary>
    ''' E-
    ''' </summary>
    Friend WithEvents L35Label As Label

    ''' <summary>
    ''' D-
    ''' </summary>
    Friend WithEvents L30Label As Label

    ''' <summary>
    ''' C-
    ''' </summary>
    Friend WithEvents L25Label As Label

    ''' <summary>
    ''' B-
    ''' </summary>
    Friend WithEvents L20Label As Label

    ''' <summary>
    ''' A-
    ''' </summary>
    Friend WithEvents L15Label As Label

    ''' <summary>
    ''' スクロールバー(8/31までのバージョンでは非表示）
    ''' </summary>
    Friend WithEvents NumberScrollBar As VScrollBar

    ''' <summary>
    ''' ヘルプの表示
    ''' </summary>
    Friend WithEvents ヘルプの表示ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' バージョン情報
    ''' </summary>
    Friend WithEvents バージョン情報ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 1/16修正(前の演算子を表示)
    ''' </summary>
    Public WithEvents lbFigures As Label

    ''' <summary>
    '''     7/19 逐次計算モード時:他の演算子がタイプされたら戻る処理を加える。
    ''' </summary>
    Public WithEvents lbBusy As Label

    ''' <summary>
    ''' 2025/9/3(日)角度(ラジアン・度)の表示
    ''' </summary>
    Public WithEvents lbAngle As Label

    ''' <summary>
    ''' 最大化
    ''' </summary>
    Friend WithEvents 最大化ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 2025/09/08(月)色パレット表示
    ''' </summary>
    Friend WithEvents 色指定フォームToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 2025/09/09(火)色を直接指定
    ''' </summary>
    Friend WithEvents 色を直接指定ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/11(木) 
    ''' </summary>
    Friend WithEvents 白ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 2025/09/10(水)元に戻す
    ''' </summary>
    Friend WithEvents 赤ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/10(水)
    ''' </summary>
    Friend WithEvents 黒ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/10(水)
    ''' </summary>
    Friend WithEvents 青ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/09(火)色を直接指定クラス
    ''' </summary>
    Friend WithEvents シアンToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/09(火)色を直接指定クラス
    ''' </summary>
    Friend WithEvents 浅黄ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/09(火)色を直接指定クラス
    ''' </summary>
    Friend WithEvents ピンクToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/09(火)色を直接指定クラス
    ''' </summary>
    Friend WithEvents 緑ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/09(火)色を直接指定クラス
    ''' </summary>
    Friend WithEvents 黄ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/09(火)色を直接指定クラス
    ''' </summary>
    Friend WithEvents 藤ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/09(火)
    ''' </summary>
    Friend WithEvents 数式計算ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/09(火)
    ''' </summary>
    Friend WithEvents 有効桁数ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/09(火)
    ''' </summary>
    Friend WithEvents 桁数指定フォームToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 20/09/09(火)
    ''' </summary>
    Friend WithEvents 標準200桁に戻すToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' 2025/9/2(土)角度の設定
    ''' </summary>
    Friend WithEvents 角度の単位ToolStripMenuItem1 As ToolStripMenuItem

    ''' <summary>
    ''' 2025/9/2(土)角度の単位「°」
    ''' </summary>
    Friend WithEvents DegreeToolStripMenuItem1 As ToolStripMenuItem

    ''' <summary>
    ''' 2025/9/2(土)角度の単位「ラジアン」
    ''' </summary>
    Friend WithEvents RadianToolStripMenuItem1 As ToolStripMenuItem

    ''' <summary>
    ''' 2025/9/2(土) 角度の単位「グラード」
    ''' </summary>
    Friend WithEvents GradianToolStripMenuItem1 As ToolStripMenuItem

    ''' <summary>
    ''' 終了メニュー
    ''' </summary>
    Friend WithEvents 終了ToolStripMenuItem As ToolStripMenuItem
End Class
