<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm420107Z02P04V02SettingEnd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm420107Z02P04V02SettingEnd))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.LabelExplain = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
        Me.LabelEx1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
        Me.btnEnd = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.btnYPRTOOL = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelExplain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnYPRTOOL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(145, 45)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(237, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(242, 45)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'LabelExplain
        '
        Me.LabelExplain.AutoSize = True
        Me.LabelExplain.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelExplain.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.LabelExplain.GuideText = Nothing
        Me.LabelExplain.Location = New System.Drawing.Point(12, 67)
        Me.LabelExplain.Name = "LabelExplain"
        Me.LabelExplain.Size = New System.Drawing.Size(289, 19)
        Me.LabelExplain.TabIndex = 13
        Me.LabelExplain.Text = "ゆうプリRの初期設定が完了しました。"
        Me.LabelExplain.Value = "ゆうプリRの初期設定が完了しました。"
        '
        'LabelEx1
        '
        Me.LabelEx1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelEx1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.LabelEx1.GuideText = Nothing
        Me.LabelEx1.Location = New System.Drawing.Point(9, 97)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.Size = New System.Drawing.Size(510, 86)
        Me.LabelEx1.TabIndex = 14
        Me.LabelEx1.Text = "・ゆうパックプリント、e-発行Business、e-発行Professionalか" & _
            "らのマスタ移行ツールをご利用の場合は「移行ツール」をクリックし" & _
            "てください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "・ゆうプリRをご利用の場合は、デ" & _
            "スクトップの「ゆうパックプリントR」のショートカットからメニュー" & _
            "を起動してください。"
        Me.LabelEx1.Value = "・ゆうパックプリント、e-発行Business、e-発行Professionalか" & _
            "らのマスタ移行ツールをご利用の場合は「移行ツール」をクリックし" & _
            "てください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "・ゆうプリRをご利用の場合は、デ" & _
            "スクトップの「ゆうパックプリントR」のショートカットからメニュー" & _
            "を起動してください。"
        '
        'btnEnd
        '
        Me.btnEnd.Assembly = ""
        Me.btnEnd.CanCustomilze = True
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.btnEnd.GuideText = Nothing
        Me.btnEnd.Location = New System.Drawing.Point(95, 192)
        Me.btnEnd.Method = ""
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Parameter = ""
        Me.btnEnd.Size = New System.Drawing.Size(151, 44)
        Me.btnEnd.TabIndex = 0
        Me.btnEnd.Text = "OK"
        Me.btnEnd.UseVisualStyleBackColor = True
        Me.btnEnd.Value = Nothing
        '
        'btnYPRTOOL
        '
        Me.btnYPRTOOL.Assembly = ""
        Me.btnYPRTOOL.CanCustomilze = True
        Me.btnYPRTOOL.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnYPRTOOL.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnYPRTOOL.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.btnYPRTOOL.GuideText = Nothing
        Me.btnYPRTOOL.Location = New System.Drawing.Point(271, 192)
        Me.btnYPRTOOL.Method = ""
        Me.btnYPRTOOL.Name = "btnYPRTOOL"
        Me.btnYPRTOOL.Parameter = ""
        Me.btnYPRTOOL.Size = New System.Drawing.Size(151, 44)
        Me.btnYPRTOOL.TabIndex = 1
        Me.btnYPRTOOL.Text = "移行ツール"
        Me.btnYPRTOOL.UseVisualStyleBackColor = True
        Me.btnYPRTOOL.Value = Nothing
        '
        'Frm420107Z02P04V02SettingEnd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 248)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnYPRTOOL)
        Me.Controls.Add(Me.LabelEx1)
        Me.Controls.Add(Me.LabelExplain)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm420107Z02P04V02SettingEnd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定終了"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelExplain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelEx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnYPRTOOL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelExplain As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents LabelEx1 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents btnEnd As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
    Friend WithEvents btnYPRTOOL As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton

End Class
