' Stand-in for the label setting 420107M06P01V01.exe, which is not in this repository: shows the
' yprins context that the wizard loaded, with OK and Cancel.
Public Class Frm420107M06P01V01
    Inherits Z01I01V01.BaseControl

    Public Sub New()
        StandIn.Layout(Me, "使用ラベル設定", Nothing)
        StandIn.ShowContext(Me)
    End Sub

    <STAThread()>
    Public Shared Sub Main()
        Application.Run(New Frm420107M06P01V01)
    End Sub

End Class
