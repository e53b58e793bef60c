<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblReadEncode = New System.Windows.Forms.Label()
        Me.cmbReadEncode = New System.Windows.Forms.ComboBox()
        Me.lblWriteEncode = New System.Windows.Forms.Label()
        Me.cmbWriteEncode = New System.Windows.Forms.ComboBox()
        Me.lblBreakCode = New System.Windows.Forms.Label()
        Me.cmbBreakCode = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblReadEncode
        '
        Me.lblReadEncode.AutoSize = True
        Me.lblReadEncode.Location = New System.Drawing.Point(12, 15)
        Me.lblReadEncode.Name = "lblReadEncode"
        Me.lblReadEncode.Text = "読込文字コード"
        '
        'cmbReadEncode
        '
        Me.cmbReadEncode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReadEncode.Items.AddRange(New Object() {"システム既定", "Shift_JIS", "UTF-8 (BOMなし)", "UTF-8 (BOMあり)", "UTF-16 (Unicode)", "EUC-JP"})
        Me.cmbReadEncode.Location = New System.Drawing.Point(130, 12)
        Me.cmbReadEncode.Name = "cmbReadEncode"
        Me.cmbReadEncode.Size = New System.Drawing.Size(160, 26)
        Me.cmbReadEncode.TabIndex = 0
        '
        'lblWriteEncode
        '
        Me.lblWriteEncode.AutoSize = True
        Me.lblWriteEncode.Location = New System.Drawing.Point(12, 49)
        Me.lblWriteEncode.Name = "lblWriteEncode"
        Me.lblWriteEncode.Text = "保存文字コード"
        '
        'cmbWriteEncode
        '
        Me.cmbWriteEncode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWriteEncode.Items.AddRange(New Object() {"システム既定", "Shift_JIS", "UTF-8 (BOMなし)", "UTF-8 (BOMあり)", "UTF-16 (Unicode)", "EUC-JP"})
        Me.cmbWriteEncode.Location = New System.Drawing.Point(130, 46)
        Me.cmbWriteEncode.Name = "cmbWriteEncode"
        Me.cmbWriteEncode.Size = New System.Drawing.Size(160, 26)
        Me.cmbWriteEncode.TabIndex = 1
        '
        'lblBreakCode
        '
        Me.lblBreakCode.AutoSize = True
        Me.lblBreakCode.Location = New System.Drawing.Point(12, 83)
        Me.lblBreakCode.Name = "lblBreakCode"
        Me.lblBreakCode.Text = "改行コード"
        '
        'cmbBreakCode
        '
        Me.cmbBreakCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBreakCode.Items.AddRange(New Object() {"CR+LF", "CR", "LF"})
        Me.cmbBreakCode.Location = New System.Drawing.Point(130, 80)
        Me.cmbBreakCode.Name = "cmbBreakCode"
        Me.cmbBreakCode.Size = New System.Drawing.Size(160, 26)
        Me.cmbBreakCode.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(110, 122)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 28)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(205, 122)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 28)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "キャンセル"
        '
        'frmConfig
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(304, 162)
        Me.Controls.Add(Me.lblReadEncode)
        Me.Controls.Add(Me.cmbReadEncode)
        Me.Controls.Add(Me.lblWriteEncode)
        Me.Controls.Add(Me.cmbWriteEncode)
        Me.Controls.Add(Me.lblBreakCode)
        Me.Controls.Add(Me.cmbBreakCode)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblReadEncode As System.Windows.Forms.Label
    Friend WithEvents cmbReadEncode As System.Windows.Forms.ComboBox
    Friend WithEvents lblWriteEncode As System.Windows.Forms.Label
    Friend WithEvents cmbWriteEncode As System.Windows.Forms.ComboBox
    Friend WithEvents lblBreakCode As System.Windows.Forms.Label
    Friend WithEvents cmbBreakCode As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
