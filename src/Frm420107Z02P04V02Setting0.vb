''' <summary>
''' Frm420107Z02P04V02Setting0 の概の説明です。
''' </summary>
''' <remarks>
''' </remarks>
Public Class Frm420107Z02P04V02Setting0
    Inherits System.Windows.Forms.Form

#Region "定数宣言"

    ''' <summary>
    ''' Element names that btnTOROKU_Click looks up in Settings.xml with GetElementsByTagName. The
    ''' match is exact and case-sensitive, so each constant must equal the element's tag in the
    ''' file.
    ''' </summary>
    Private Const mNodeSqlServerDataSource As String = "SqlServerDataSource"
    Private Const mNodeSqlServerCatalog As String = "SqlServerCatalog"
    Private Const mNodeSqlServerUserID As String = "SqlServerUserID"
    Private Const mNodeSqlServerPass As String = "SqlServerPass"

#End Region

#Region "プライベート変数"

    ''' <summary>
    ''' 接続文字列</summary>
    ''' <remarks></remarks>
    Private stConnectionString As String = String.Empty

#End Region

#Region "Windows フォーム デザイナで必要です。"

    Public Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

#Region "イベント"

    ''' <summary>
    ''' [接続テスト]ボタン押下</summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>データベースへの接続をテストします。</remarks>
    Private Sub btnTEST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTEST.Click
        Dim ErrMsg As String = String.Empty
        ' ServerConnection builds the connection from the current text boxes and tries to open it;
        ' on failure it fills ErrMsg with the exception message, which is shown after a line
        ' break.
        If ServerConnection(ErrMsg) Then
            System.Windows.Forms.MessageBox.Show("データベースへの接続に成功しました。")
        Else
            System.Windows.Forms.MessageBox.Show("データベースへの接続に失敗しました。" + ControlChars.CrLf + ErrMsg)
        End If
    End Sub

    ''' <summary>
    ''' [登録]ボタン押下</summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>各入力値を保存します。</remarks>
    Private Sub btnTOROKU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTOROKU.Click
        Dim stFilePath As String

        Dim stInstallDirectory As String = My.Application.Info.DirectoryPath
        ' The file sits under the executable's folder, e.g. directory C:\App gives
        ' C:\App\Configuration\Settings.xml.
        stFilePath = stInstallDirectory + "\Configuration\Settings.xml"     'ファイル名(フルパス)

        Dim ErrMsg As String = String.Empty
        ' Settings are written only after a connection with these same text box values succeeds,
        ' so values that fail to connect never reach the file.
        If ServerConnection(ErrMsg) = False Then
            System.Windows.Forms.MessageBox.Show("データベースへの接続に失敗しました。" + ControlChars.CrLf + ErrMsg)
            Exit Sub
        End If
        Dim xml As New System.Xml.XmlDocument

        ' No Catch surrounds Load, so a missing or malformed file raises its exception out of this
        ' handler.
        xml.Load(stFilePath)

        Dim nodes As System.Xml.XmlNodeList = xml.GetElementsByTagName(mNodeSqlServerDataSource)

        ' Each branch saves right after its update, so when a later element is missing, the values
        ' of the elements before it are already on disk.
        If nodes.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("指定したNodeが見つかりませんでした。 (Node=SqlServerDataSource)")
            Exit Sub
        Else
            'ノードが複数存在する場合は先頭のノードに保存
            nodes(0).InnerText = txtComputerName.Text + "\" + txtInstanceID.Text
            xml.Save(stFilePath)
        End If

        ' Searches the same in-memory document, which already holds the earlier updates.
        nodes = xml.GetElementsByTagName(mNodeSqlServerCatalog)
        If nodes.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("指定したNodeが見つかりませんでした。 (Node=SqlServerCatalog)")
            Exit Sub
        Else
            'ノードが複数存在する場合は先頭のノードに保存
            nodes(0).InnerText = txtCatalog.Text
            xml.Save(stFilePath)
        End If

        nodes = xml.GetElementsByTagName(mNodeSqlServerUserID)
        If nodes.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("指定したNodeが見つかりませんでした。 (Node=SqlServerUserID)")
            Exit Sub
        Else
            'ノードが複数存在する場合は先頭のノードに保存
            nodes(0).InnerText = txtUserID.Text
            xml.Save(stFilePath)
        End If

        nodes = xml.GetElementsByTagName(mNodeSqlServerPass)
        If nodes.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("指定したNodeが見つかりませんでした。 (Node=SqlServerPass)")
            Exit Sub
        Else
            'ノードが複数存在する場合は先頭のノードに保存
            nodes(0).InnerText = txtPass.Text
            xml.Save(stFilePath)
        End If

        ' Reached only when all four elements were found and saved; every early Exit Sub leaves
        ' DialogResult unchanged.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
#End Region

#Region "プロシージャ"

    ''' <summary>
    ''' SQL Server接続</summary>
    ''' <param name="_ErrMsg">エラーメッセージ取得用</param>
    ''' <returns>True:成功 or False:失敗</returns>
    ''' <remarks>
    ''' SQL Serverに接続してエラーがでないかテストします。</remarks>
    Private Function ServerConnection(ByRef _ErrMsg As String) As Boolean
        ' The result stays False unless Open completes without an exception.
        ServerConnection = False

        _ErrMsg = String.Empty

        ' The field is rebuilt on every call, so it holds the string from the most recent attempt.
        stConnectionString = String.Empty
        Dim builder As New System.Data.SqlClient.SqlConnectionStringBuilder()
        builder.UserID = txtUserID.Text
        builder.Password = txtPass.Text
        ' Joined as computer\instance, e.g. "SRV01" and "SQLEXPRESS" give "SRV01\SQLEXPRESS"; an
        ' empty instance leaves "SRV01\".
        builder.DataSource = txtComputerName.Text + "\" + txtInstanceID.Text
        ' With this False, the password is left out of the ConnectionString that the connection
        ' reports once it is open.
        builder.PersistSecurityInfo = False
        builder.InitialCatalog = txtCatalog.Text
        ' The builder quotes values that contain special characters such as semicolons, so text
        ' box input cannot add extra keywords.
        stConnectionString = builder.ConnectionString

        'Connectionインスタンスを生成
        Dim cn As New System.Data.SqlClient.SqlConnection(stConnectionString)
        Try
            'データサーバーへの実際のオープン処理
            cn.Open()
            ServerConnection = True
        Catch ex As System.Exception
            ' Every exception type is caught, so callers see only False plus this message.
            _ErrMsg = ex.Message
        Finally
            'お片付け
            cn.Close()
            ' The Finally block runs on both success and failure, so the connection is released
            ' after every test.
            cn.Dispose()     'IDispose実装により利用終了通知を行う
        End Try

    End Function

#End Region

End Class
