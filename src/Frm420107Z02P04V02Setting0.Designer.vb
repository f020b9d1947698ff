<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm420107Z02P04V02Setting0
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
        Me.txtInstanceID = New System.Windows.Forms.TextBox
        Me.lblINSTANCE = New System.Windows.Forms.Label
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.lblPass = New System.Windows.Forms.Label
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.lblCatalog = New System.Windows.Forms.Label
        Me.lblUserID = New System.Windows.Forms.Label
        Me.txtCatalog = New System.Windows.Forms.TextBox
        Me.txtComputerName = New System.Windows.Forms.TextBox
        Me.lblDataSource = New System.Windows.Forms.Label
        Me.btnTOROKU = New System.Windows.Forms.Button
        Me.btnTEST = New System.Windows.Forms.Button
        Me.LabelEx1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
        CType(Me.LabelEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtInstanceID
        '
        Me.txtInstanceID.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtInstanceID.Location = New System.Drawing.Point(151, 100)
        Me.txtInstanceID.Name = "txtInstanceID"
        Me.txtInstanceID.Size = New System.Drawing.Size(359, 26)
        Me.txtInstanceID.TabIndex = 1
        Me.txtInstanceID.Text = "labelprint"
        '
        'lblINSTANCE
        '
        Me.lblINSTANCE.AutoSize = True
        Me.lblINSTANCE.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblINSTANCE.Location = New System.Drawing.Point(22, 103)
        Me.lblINSTANCE.Name = "lblINSTANCE"
        Me.lblINSTANCE.Size = New System.Drawing.Size(111, 19)
        Me.lblINSTANCE.TabIndex = 22
        Me.lblINSTANCE.Text = "インスタンスID"
        '
        'txtPass
        '
        Me.txtPass.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPass.Location = New System.Drawing.Point(151, 190)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.Size = New System.Drawing.Size(359, 26)
        Me.txtPass.TabIndex = 4
        Me.txtPass.Text = "YOUR_PASSWORD"
        Me.txtPass.UseSystemPasswordChar = True
        '
        'lblPass
        '
        Me.lblPass.AutoSize = True
        Me.lblPass.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPass.Location = New System.Drawing.Point(22, 193)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(84, 19)
        Me.lblPass.TabIndex = 20
        Me.lblPass.Text = "パスワード"
        '
        'txtUserID
        '
        Me.txtUserID.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUserID.Location = New System.Drawing.Point(151, 160)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(359, 26)
        Me.txtUserID.TabIndex = 3
        Me.txtUserID.Text = "sa"
        '
        'lblCatalog
        '
        Me.lblCatalog.AutoSize = True
        Me.lblCatalog.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCatalog.Location = New System.Drawing.Point(23, 133)
        Me.lblCatalog.Name = "lblCatalog"
        Me.lblCatalog.Size = New System.Drawing.Size(65, 19)
        Me.lblCatalog.TabIndex = 18
        Me.lblCatalog.Text = "カタログ"
        '
        'lblUserID
        '
        Me.lblUserID.AutoSize = True
        Me.lblUserID.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUserID.Location = New System.Drawing.Point(22, 163)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(73, 19)
        Me.lblUserID.TabIndex = 17
        Me.lblUserID.Text = "ユーザー"
        '
        'txtCatalog
        '
        Me.txtCatalog.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCatalog.Location = New System.Drawing.Point(151, 130)
        Me.txtCatalog.Name = "txtCatalog"
        Me.txtCatalog.Size = New System.Drawing.Size(359, 26)
        Me.txtCatalog.TabIndex = 2
        Me.txtCatalog.Text = "labelprint"
        '
        'txtComputerName
        '
        Me.txtComputerName.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtComputerName.Location = New System.Drawing.Point(151, 72)
        Me.txtComputerName.Name = "txtComputerName"
        Me.txtComputerName.Size = New System.Drawing.Size(359, 26)
        Me.txtComputerName.TabIndex = 0
        '
        'lblDataSource
        '
        Me.lblDataSource.AutoSize = True
        Me.lblDataSource.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDataSource.Location = New System.Drawing.Point(22, 75)
        Me.lblDataSource.Name = "lblDataSource"
        Me.lblDataSource.Size = New System.Drawing.Size(76, 19)
        Me.lblDataSource.TabIndex = 14
        Me.lblDataSource.Text = "サーバ名"
        '
        'btnTOROKU
        '
        Me.btnTOROKU.Location = New System.Drawing.Point(412, 237)
        Me.btnTOROKU.Name = "btnTOROKU"
        Me.btnTOROKU.Size = New System.Drawing.Size(98, 43)
        Me.btnTOROKU.TabIndex = 6
        Me.btnTOROKU.Text = "設定保存"
        Me.btnTOROKU.UseVisualStyleBackColor = True
        '
        'btnTEST
        '
        Me.btnTEST.Location = New System.Drawing.Point(213, 237)
        Me.btnTEST.Name = "btnTEST"
        Me.btnTEST.Size = New System.Drawing.Size(98, 43)
        Me.btnTEST.TabIndex = 5
        Me.btnTEST.Text = "接続テスト"
        Me.btnTEST.UseVisualStyleBackColor = True
        '
        'LabelEx1
        '
        Me.LabelEx1.AutoSize = True
        Me.LabelEx1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelEx1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.LabelEx1.GuideText = Nothing
        Me.LabelEx1.Location = New System.Drawing.Point(23, 14)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.Size = New System.Drawing.Size(350, 48)
        Me.LabelEx1.TabIndex = 23
        Me.LabelEx1.Text = "データベースへ接続するための設定を行います。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "各設定値を入力して設定保" & _
            "存ボタンを押してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(接続テストの確認も行うことが出来ます)"
        Me.LabelEx1.Value = "データベースへ接続するための設定を行います。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "各設定値を入力して設定保" & _
            "存ボタンを押してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(接続テストの確認も行うことが出来ます)"
        '
        'Frm420107Z02P04V02Setting0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(538, 292)
        Me.Controls.Add(Me.LabelEx1)
        Me.Controls.Add(Me.txtInstanceID)
        Me.Controls.Add(Me.lblINSTANCE)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.lblPass)
        Me.Controls.Add(Me.txtUserID)
        Me.Controls.Add(Me.lblCatalog)
        Me.Controls.Add(Me.lblUserID)
        Me.Controls.Add(Me.txtCatalog)
        Me.Controls.Add(Me.txtComputerName)
        Me.Controls.Add(Me.lblDataSource)
        Me.Controls.Add(Me.btnTOROKU)
        Me.Controls.Add(Me.btnTEST)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm420107Z02P04V02Setting0"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sql Server 接続設定"
        CType(Me.LabelEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtInstanceID As System.Windows.Forms.TextBox
    Friend WithEvents lblINSTANCE As System.Windows.Forms.Label
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents lblCatalog As System.Windows.Forms.Label
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents txtCatalog As System.Windows.Forms.TextBox
    Friend WithEvents txtComputerName As System.Windows.Forms.TextBox
    Friend WithEvents lblDataSource As System.Windows.Forms.Label
    Friend WithEvents btnTOROKU As System.Windows.Forms.Button
    Friend WithEvents btnTEST As System.Windows.Forms.Button
    Friend WithEvents LabelEx1 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
End Class
