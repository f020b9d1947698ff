' Stand-in for the installer 420107Z02P04V01.exe, which is not in this repository: asks for the
' member ID and PC ID and registers them in yprins beside the program.
Imports System.IO

Public Class Frm420107Z02P04V01Main
    Inherits Z01I01V01.BaseControl

    Private ReadOnly m_Inputs As TextBox()

    Public Sub New()
        m_Inputs = StandIn.Layout(Me, "初期登録", AddressOf OK_Click, "会員ID", "PC ID")
        retResult = "-1"
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs)
        Dim sw As New StreamWriter(Path.Combine(Application.StartupPath, "yprins"), False, New System.Text.UTF8Encoding(False))
        sw.WriteLine(m_Inputs(0).Text & "," & m_Inputs(1).Text)
        sw.Close()
        retResult = "0"
    End Sub

    <STAThread()>
    Public Shared Sub Main()
        Application.Run(New Frm420107Z02P04V01Main)
    End Sub

End Class
