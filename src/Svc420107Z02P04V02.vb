Imports System.Xml
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports System.IO

Public Class Svc420107Z02P04V02

    '-------------------------------------------------------------------------------
    '   機能：メインメソッド
    ' 
    '   備考：
    '-------------------------------------------------------------------------------
    <STAThread()> _
    Public Shared Sub Main()
        ' Called before any form is created so the wizard dialogs use visual styles.
        System.Windows.Forms.Application.EnableVisualStyles()

        Dim svc As New Svc420107Z02P04V02

        svc.MainSequence()

    End Sub

    Private Sub MainSequence()
        Dim dlgWk As DialogResult
        Dim fnc As New Fnc420107Z02P04V02
        Dim blnMsgRtnWk As Boolean
        Dim iReturn As Integer
        Dim dirPath As String
        Dim strxmlPath As String
        Dim xmlDoc As New XmlDocument
        Dim xmlNodeList As XmlNodeList
        Dim dbType As String

        blnMsgRtnWk = False

        '初期表示
        dirPath = My.Application.Info.DirectoryPath
        ' The settings path is built from the executable's directory, so the wizard depends on
        ' where it is launched from.
        strxmlPath = dirPath + "\Configuration\Settings.xml"
        
        'xmlファイルの存在チェック
        If File.Exists(strxmlPath) = False Then
            MessageBox.Show("xmlファイルが見つかりませんでした。環境を確認してください。")
            Exit Sub
        End If

        'xmlファイルの読み込み
        xmlDoc.Load(strxmlPath)
        ' Only the first SQLType element is read; a missing file or element stops the wizard
        ' before any form or SystemContext work.
        xmlNodeList = xmlDoc.GetElementsByTagName("SQLType")
        'Node数の取得
        If xmlNodeList.Count = 0 Then
            MessageBox.Show("指定したNodeが見つかりませんでした。 (Node=SQLType)")
            Exit Sub
        End If

        'LocalDBを使用する場合
        dbType = xmlNodeList.Item(0).InnerText
        ' Any other value skips the database selection step.
        If dbType = "1" Then
            'Step0．データベース選択
            Do
                Dim frmSetting0 = New Frm420107Z02P04V02Setting0()
                dlgWk = frmSetting0.ShowDialog()
                frmSetting0.Close()
                frmSetting0 = Nothing

                ' Any result other than Cancel accepts the step; on Cancel, declining the abort
                ' prompt shows a fresh form again.
                If dlgWk <> DialogResult.Cancel Then
                    Exit Do
                End If
                If fnc.MessageAbort Then
                    Exit Sub
                End If
            Loop
        End If


        'システムコンテキストの初期化
        If SystemContext.Initialize = False Then
            System.Windows.Forms.Application.Exit()
            Exit Sub
        End If

        'インストーラーの実行
        iReturn = fnc.ExecInstallerMain()
        ' A nonzero installer result sets the abort flag, so the user setting screen and every
        ' later step are skipped.
        If iReturn <> 0 Then
            'メッセージＯＫ時
            blnMsgRtnWk = True
        End If

        '画面に遷移するタイミング
        Dim selectedData As String
        If Not blnMsgRtnWk = True Then
            Do
                Dim frmUserSetting = New Frm420107Z02P04V02UserSetting()
                dlgWk = frmUserSetting.ShowDialog()    ' 画面を表示する
                ' Read before Close so the selection survives disposal; a dialog closed without a
                ' click leaves Nothing and takes the migration branch.
                selectedData = frmUserSetting.type
                frmUserSetting.Close()
                frmUserSetting = Nothing
                'ユーザー管理マスタを立ち上げる
                If selectedData = Frm420107Z02P04V02UserSetting.cToUserMaster Then
                    iReturn = fnc.ExecUserMasterMaintenance()
                    ' A failed maintenance run shows the choice again; only a zero return moves on
                    ' to printer selection.
                    If iReturn <> 0 Then
                        Continue Do
                    Else
                        Exit Do
                    End If
                Else
                    'ゆうプリR移行ツールを起動
                    iReturn = fnc.ExecDataMigrationTool()
                    ' A nonzero migration result falls through to Loop and shows the choice again.
                    If iReturn = 0 Then
                        Exit Do
                    End If
                End If
            Loop
        End If
        
        'Step1．プリンタ選択
        Dim frmSetting1 As New Frm420107Z02P04V02Setting1()
        ' The same form instance is shown repeatedly until OK, or until the user confirms an
        ' abort.
        Do While blnMsgRtnWk = False

            '画面を表示する
            dlgWk = frmSetting1.ShowDialog()

            '戻り値を確認
            If dlgWk = DialogResult.OK Then
                Exit Do
            Else
                blnMsgRtnWk = fnc.MessageAbort
            End If
        Loop

        '画面が不要になったので破棄する
        frmSetting1.Close()
        frmSetting1 = Nothing

        'データベースの操作  
        If blnMsgRtnWk = False _
        AndAlso dlgWk = DialogResult.OK Then
            ' Runs only after an OK on step 1, and never once an abort has been confirmed.
            fnc.ExecLabelSetting()
        End If

        'Step2．ラベルプリンタ選択を行う 
        Dim frmSetting2 As New Frm420107Z02P04V02Setting2()

        ' An abort confirmed in step 1 leaves the flag set, so this loop and the printer setting
        ' are skipped.
        Do While blnMsgRtnWk = False
            dlgWk = frmSetting2.ShowDialog()
            If dlgWk = DialogResult.OK Then
                Exit Do
            Else
                blnMsgRtnWk = fnc.MessageAbort
            End If
        Loop

        frmSetting2.Close()
        frmSetting2 = Nothing

        'データベースの操作
        If blnMsgRtnWk = False _
        AndAlso dlgWk = DialogResult.OK Then
            'プリンタセット投入
            fnc.ExecPrinterSetting()
        End If

        'Step3．最終画面を表示する
        Dim frmSettingEnd As New Frm420107Z02P04V02SettingEnd()
        ' The last step: an abort here only ends the loop, because no database work follows.
        Do While blnMsgRtnWk = False
            dlgWk = frmSettingEnd.ShowDialog()
            If dlgWk = DialogResult.OK Then
                Exit Do
            Else
                blnMsgRtnWk = fnc.MessageAbort
            End If
        Loop

        frmSettingEnd.Close()
        frmSettingEnd = Nothing

    End Sub

End Class
