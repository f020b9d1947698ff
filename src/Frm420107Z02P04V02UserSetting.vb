' Offers a choice between launching the user master maintenance program and the data migration
' tool. Each button is disabled when its target file is missing next to the running executable,
' and the choice is left in the public type field for the caller to read after the dialog closes.
Imports System.IO

Public Class Frm420107Z02P04V02UserSetting
    Inherits Z01I01V01.Forms.BaseSubForm

    ''' <summary>
    ''' Set only by the two click handlers and Nothing otherwise; the caller treats any value other
    ''' than cToUserMaster as the migration choice.
    ''' </summary>
    Public type As String

    Public Const cToUserMaster As String = "ユーザー管理マスタメンテナンスへ"
    Public Const cToMigrationData As String = "データ移行へ"

    Protected Overrides Sub Initialize()
        MyBase.Initialize()

        '移行ツール、ユーザ管理マスタの選択
        m_Controls.Add(btnUserMaster)
        m_Controls.Add(btnMigrationData)

        '同じ階層にあるファイルの存在チェック
        Dim dirPath As String
        dirPath = My.Application.Info.DirectoryPath

        Dim userMasterPath As String = Path.Combine(dirPath, "420107M27P01V01.exe")
        Dim ikotoolPath As String = Path.Combine(dirPath, "ikotool")
        If Not File.Exists(userMasterPath) Then
            btnUserMaster.Enabled = False
        End If

        If Not File.Exists(ikotoolPath) Then
            btnMigrationData.Enabled = False
        End If

    End Sub

    Private Sub btnUserMaster_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUserMaster.Click
        type = cToUserMaster
    End Sub

    Private Sub btnMigrationData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMigrationData.Click
        type = cToMigrationData
    End Sub
End Class
