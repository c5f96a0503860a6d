<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SigDigits
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbSigDigits = New System.Windows.Forms.Label()
        Me.hsbSigDigits = New System.Windows.Forms.HScrollBar()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbSigDigits
        '
        Me.lbSigDigits.BackColor = System.Drawing.SystemColors.Window
        Me.lbSigDigits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbSigDigits.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbSigDigits.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbSigDigits.Location = New System.Drawing.Point(23, 20)
        Me.lbSigDigits.Name = "lbSigDigits"
        Me.lbSigDigits.Size = New System.Drawing.Size(310, 28)
        Me.lbSigDigits.TabIndex = 0
        Me.lbSigDigits.Text = "200 桁"
        Me.lbSigDigits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'hsbSigDigits
        '
        Me.hsbSigDigits.LargeChange = 50
        Me.hsbSigDigits.Location = New System.Drawing.Point(23, 58)
        Me.hsbSigDigits.Maximum = 3049
        Me.hsbSigDigits.Minimum = 50
        Me.hsbSigDigits.Name = "hsbSigDigits"
        Me.hsbSigDigits.Size = New System.Drawing.Size(310, 20)
        Me.hsbSigDigits.SmallChange = 50
        Me.hsbSigDigits.TabIndex = 1
        Me.hsbSigDigits.TabStop = True
        Me.hsbSigDigits.Value = 200
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnOK.Location = New System.Drawing.Point(23, 92)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 25)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK (Alt+&O)"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCancel.Location = New System.Drawing.Point(183, 92)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 25)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "キャンセル (Alt+&C)"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'SigDigits
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Info
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(356, 132)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.hsbSigDigits)
        Me.Controls.Add(Me.lbSigDigits)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SigDigits"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "有効桁数の指定"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbSigDigits As System.Windows.Forms.Label
    Friend WithEvents hsbSigDigits As System.Windows.Forms.HScrollBar
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
