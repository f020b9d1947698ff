' Launches external executables from the application's own folder: a tool in its YPRTOOL
' subfolder, only if present, and another program on ending.
Imports System.IO

Public Class Frm420107Z02P04V02SettingEnd

    'YPRTOOL起動
    Private Sub btnYPRTOOL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYPRTOOL.Click
        Dim strpath As String = Path.Combine(My.Application.Info.DirectoryPath, Path.Combine("YPRTOOL", "YPRTOOL.exe"))
        If File.Exists(strpath) Then
            ' Shell returns without waiting, so this form stays open.
            Shell(strpath, AppWinStyle.NormalFocus)
        End If
    End Sub

    '終了ボタン押下
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        ' Nothing here closes this form; it only starts the other program.
        Shell(Path.Combine(My.Application.Info.DirectoryPath, "420107K01P01V01.exe"), AppWinStyle.NormalFocus)
    End Sub

End Class
