<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm420107Z02P04V02UserSetting
    Inherits Z01I01V01.Forms.BaseSubForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm420107Z02P04V02UserSetting))
        Me.LabelEx1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
        Me.btnUserMaster = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.btnMigrationData = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LabelEx2 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
        CType(Me.LabelEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUserMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnMigrationData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelEx2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelEx1
        '
        Me.LabelEx1.AutoSize = True
        Me.LabelEx1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelEx1.Group = CType(0, jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey)
        Me.LabelEx1.GuideText = Nothing
        Me.LabelEx1.Location = New System.Drawing.Point(9, 70)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.Size = New System.Drawing.Size(394, 19)
        Me.LabelEx1.TabIndex = 0
        Me.LabelEx1.Text = "続いてゆうプリＲのログインユーザを作成してください。"
        Me.LabelEx1.Value = "続いてゆうプリＲのログインユーザを作成してください。"
        '
        'btnUserMaster
        '
        Me.btnUserMaster.Assembly = ""
        Me.btnUserMaster.CanCustomilze = True
        Me.btnUserMaster.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnUserMaster.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUserMaster.Group = CType(0, jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey)
        Me.btnUserMaster.GuideText = Nothing
        Me.btnUserMaster.Location = New System.Drawing.Point(327, 192)
        Me.btnUserMaster.Method = ""
        Me.btnUserMaster.Name = "btnUserMaster"
        Me.btnUserMaster.Parameter = ""
        Me.btnUserMaster.Size = New System.Drawing.Size(151, 44)
        Me.btnUserMaster.TabIndex = 2
        Me.btnUserMaster.Text = "ユーザー管理マスタへ"
        Me.btnUserMaster.UseVisualStyleBackColor = True
        Me.btnUserMaster.Value = Nothing
        '
        'btnMigrationData
        '
        Me.btnMigrationData.Assembly = ""
        Me.btnMigrationData.CanCustomilze = True
        Me.btnMigrationData.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnMigrationData.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMigrationData.Group = CType(0, jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey)
        Me.btnMigrationData.GuideText = Nothing
        Me.btnMigrationData.Location = New System.Drawing.Point(328, 192)
        Me.btnMigrationData.Method = ""
        Me.btnMigrationData.Name = "btnMigrationData"
        Me.btnMigrationData.Parameter = ""
        Me.btnMigrationData.Size = New System.Drawing.Size(151, 44)
        Me.btnMigrationData.TabIndex = 3
        Me.btnMigrationData.Text = "移行ツールへ"
        Me.btnMigrationData.UseVisualStyleBackColor = True
        Me.btnMigrationData.Value = Nothing
        Me.btnMigrationData.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(237, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(242, 45)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(145, 45)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'LabelEx2
        '
        Me.LabelEx2.AutoSize = True
        Me.LabelEx2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelEx2.Group = CType(0, jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey)
        Me.LabelEx2.GuideText = Nothing
        Me.LabelEx2.Location = New System.Drawing.Point(9, 102)
        Me.LabelEx2.Name = "LabelEx2"
        Me.LabelEx2.Size = New System.Drawing.Size(268, 16)
        Me.LabelEx2.TabIndex = 10
        Me.LabelEx2.Text = "「ユーザ管理マスタへ」を選択してください。"
        Me.LabelEx2.Value = "「ユーザ管理マスタへ」を選択してください。"
        Me.LabelEx2.Visible = False
        '
        'Frm420107Z02P04V02UserSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(491, 248)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelEx2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btnUserMaster)
        Me.Controls.Add(Me.LabelEx1)
        Me.Controls.Add(Me.btnMigrationData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm420107Z02P04V02UserSetting"
        Me.Text = "ゆうプリR ログインユーザー設定"
        CType(Me.LabelEx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUserMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnMigrationData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelEx2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelEx1 As Z01I01V01.Controls.LabelEx
    Friend WithEvents btnUserMaster As Z01I01V01.Controls.FunctionButton
    Friend WithEvents btnMigrationData As Z01I01V01.Controls.FunctionButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelEx2 As Z01I01V01.Controls.LabelEx
End Class
