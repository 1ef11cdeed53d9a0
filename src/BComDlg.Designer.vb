<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BComDlg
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
        btnStart = New System.Windows.Forms.Button()
        btnStop = New System.Windows.Forms.Button()
        btnNewLayer = New System.Windows.Forms.Button()
        btnShowMD = New System.Windows.Forms.Button()
        txtLog = New System.Windows.Forms.TextBox()
        txtPrompt = New System.Windows.Forms.TextBox()
        btnSend = New System.Windows.Forms.Button()
        txtAnswer = New System.Windows.Forms.TextBox()
        btnOK = New System.Windows.Forms.Button()
        btnCancel = New System.Windows.Forms.Button()
        SuspendLayout()
        ' 
        ' btnStart
        ' 
        btnStart.Location = New System.Drawing.Point(12, 12)
        btnStart.Name = "btnStart"
        btnStart.Size = New System.Drawing.Size(100, 23)
        btnStart.TabIndex = 0
        btnStart.Text = "サーバー起動"
        btnStart.UseVisualStyleBackColor = True
        ' 
        ' btnStop
        ' 
        btnStop.Location = New System.Drawing.Point(118, 12)
        btnStop.Name = "btnStop"
        btnStop.Size = New System.Drawing.Size(100, 23)
        btnStop.TabIndex = 1
        btnStop.Text = "サーバー停止"
        btnStop.UseVisualStyleBackColor = True
        ' 
        ' btnNewLayer
        ' 
        btnNewLayer.Location = New System.Drawing.Point(224, 12)
        btnNewLayer.Name = "btnNewLayer"
        btnNewLayer.Size = New System.Drawing.Size(100, 23)
        btnNewLayer.TabIndex = 2
        btnNewLayer.Text = "新規レイヤ"
        btnNewLayer.UseVisualStyleBackColor = True
        ' 
        ' btnShowMD
        ' 
        btnShowMD.Location = New System.Drawing.Point(330, 12)
        btnShowMD.Name = "btnShowMD"
        btnShowMD.Size = New System.Drawing.Size(120, 23)
        btnShowMD.TabIndex = 3
        btnShowMD.Text = "Claude設定ファイル"
        btnShowMD.UseVisualStyleBackColor = True
        ' 
        ' txtLog
        ' 
        txtLog.Location = New System.Drawing.Point(12, 41)
        txtLog.Multiline = True
        txtLog.Name = "txtLog"
        txtLog.ReadOnly = True
        txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtLog.Size = New System.Drawing.Size(560, 180)
        txtLog.TabIndex = 4
        ' 
        ' txtPrompt
        ' 
        txtPrompt.Location = New System.Drawing.Point(12, 227)
        txtPrompt.Name = "txtPrompt"
        txtPrompt.Size = New System.Drawing.Size(479, 19)
        txtPrompt.TabIndex = 5
        ' 
        ' btnSend
        ' 
        btnSend.Location = New System.Drawing.Point(497, 225)
        btnSend.Name = "btnSend"
        btnSend.Size = New System.Drawing.Size(75, 23)
        btnSend.TabIndex = 6
        btnSend.Text = "送信"
        btnSend.UseVisualStyleBackColor = True
        ' 
        ' txtAnswer
        ' 
        txtAnswer.Location = New System.Drawing.Point(12, 254)
        txtAnswer.Multiline = True
        txtAnswer.Name = "txtAnswer"
        txtAnswer.ReadOnly = True
        txtAnswer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtAnswer.Size = New System.Drawing.Size(560, 120)
        txtAnswer.TabIndex = 7
        ' 
        ' btnOK
        ' 
        btnOK.Location = New System.Drawing.Point(416, 384)
        btnOK.Name = "btnOK"
        btnOK.Size = New System.Drawing.Size(75, 23)
        btnOK.TabIndex = 8
        btnOK.Text = "OK"
        btnOK.UseVisualStyleBackColor = True
        ' 
        ' btnCancel
        ' 
        btnCancel.Location = New System.Drawing.Point(497, 384)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New System.Drawing.Size(75, 23)
        btnCancel.TabIndex = 9
        btnCancel.Text = "キャンセル"
        btnCancel.UseVisualStyleBackColor = True
        ' 
        ' BComDlg
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(6F, 12F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(584, 419)
        Controls.Add(btnCancel)
        Controls.Add(btnOK)
        Controls.Add(txtAnswer)
        Controls.Add(btnSend)
        Controls.Add(txtPrompt)
        Controls.Add(txtLog)
        Controls.Add(btnShowMD)
        Controls.Add(btnNewLayer)
        Controls.Add(btnStop)
        Controls.Add(btnStart)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "BComDlg"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "AI 3D変換"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents btnStart As Button
    Friend WithEvents btnStop As Button
    Friend WithEvents btnNewLayer As Button
    Friend WithEvents btnShowMD As Button
    Friend WithEvents txtLog As TextBox
    Friend WithEvents txtPrompt As TextBox
    Friend WithEvents btnSend As Button
    Friend WithEvents txtAnswer As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
End Class
