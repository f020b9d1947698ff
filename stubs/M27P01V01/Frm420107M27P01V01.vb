' Stand-in for the user master maintenance 420107M27P01V01.exe, which is not in this repository:
' asks for a login user and answers "id,name".
Public Class Frm420107M27P01V01
    Inherits Z01I01V01.BaseControl

    Private ReadOnly m_Inputs As TextBox()

    Public Sub New()
        m_Inputs = StandIn.Layout(Me, "ユーザー管理マスタ", AddressOf OK_Click, "ユーザーID", "ユーザー名")
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs)
        retResult = m_Inputs(0).Text & "," & m_Inputs(1).Text
    End Sub

    <STAThread()>
    Public Shared Sub Main()
        Application.Run(New Frm420107M27P01V01)
    End Sub

End Class
