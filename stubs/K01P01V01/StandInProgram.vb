' Stand-in for the menu 420107K01P01V01.exe and, under the name YPRTOOL\YPRTOOL.exe, the migration
' tool, which are not in this repository: a plain window that names the program.
Public Class StandInProgram

    <STAThread()>
    Public Shared Sub Main()
        Dim name As String = IO.Path.GetFileName(Application.ExecutablePath) & " (stand-in)"
        Dim form As New Form With {.Text = name, .ClientSize = New Size(320, 60)}
        form.Controls.Add(New Label With {.Text = name, .Location = New Point(10, 20), .AutoSize = True})
        Application.Run(form)
    End Sub

End Class
