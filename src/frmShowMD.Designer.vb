<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowMD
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
        RichTextBox1 = New System.Windows.Forms.RichTextBox()
        btnClose = New System.Windows.Forms.Button()
        rdoShowClaude = New System.Windows.Forms.RadioButton()
        RadioButton1 = New System.Windows.Forms.RadioButton()
        SuspendLayout()
        ' 
        ' RichTextBox1
        ' 
        RichTextBox1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        RichTextBox1.Location = New System.Drawing.Point(12, 29)
        RichTextBox1.Name = "RichTextBox1"
        RichTextBox1.ReadOnly = True
        RichTextBox1.Size = New System.Drawing.Size(776, 376)
        RichTextBox1.TabIndex = 0
        RichTextBox1.Text = ""
        ' 
        ' btnClose
        ' 
        btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        btnClose.Location = New System.Drawing.Point(713, 415)
        btnClose.Name = "btnClose"
        btnClose.Size = New System.Drawing.Size(75, 23)
        btnClose.TabIndex = 1
        btnClose.Text = "閉じる"
        btnClose.UseVisualStyleBackColor = True
        ' 
        ' rdoShowClaude
        ' 
        rdoShowClaude.Appearance = System.Windows.Forms.Appearance.Button
        rdoShowClaude.AutoSize = True
        rdoShowClaude.Checked = True
        rdoShowClaude.Location = New System.Drawing.Point(12, 4)
        rdoShowClaude.Name = "rdoShowClaude"
        rdoShowClaude.Size = New System.Drawing.Size(72, 22)
        rdoShowClaude.TabIndex = 2
        rdoShowClaude.TabStop = True
        rdoShowClaude.Text = "CLAUDE.md"
        rdoShowClaude.UseVisualStyleBackColor = True
        ' 
        ' RadioButton1
        ' 
        RadioButton1.Appearance = System.Windows.Forms.Appearance.Button
        RadioButton1.AutoSize = True
        RadioButton1.Location = New System.Drawing.Point(90, 4)
        RadioButton1.Name = "RadioButton1"
        RadioButton1.Size = New System.Drawing.Size(113, 22)
        RadioButton1.TabIndex = 2
        RadioButton1.Text = "DRACAD SKILL.md"
        RadioButton1.UseVisualStyleBackColor = True
        ' 
        ' frmShowMD
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(6F, 12F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(800, 450)
        Controls.Add(RadioButton1)
        Controls.Add(rdoShowClaude)
        Controls.Add(btnClose)
        Controls.Add(RichTextBox1)
        Name = "frmShowMD"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Text = "Claude設定ファイル"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents btnClose As Button
    Friend WithEvents rdoShowClaude As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
End Class
