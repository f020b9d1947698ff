Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Xml
Imports jp.pelrora.LabelPrintClient.Z02P04V02
Imports Xunit

''' <summary>Setting0's connection test and settings save, against the SQL Server stand-in.</summary>
Public Class DatabaseSettingTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>Types the server name and the password (the form's other values fit the stand-in) and presses the button.</summary>
    Private Shared Function Connect(password As String, button As String) As Action(Of Form)
        ' Controls are found by name, so this works on any form with txtComputerName and txtPass.
        ' The button press goes through Click, which defers it with BeginInvoke until the timer
        ' tick has returned.
        Return Sub(form)
                   form.Controls("txtComputerName").Text = "localhost"
                   form.Controls("txtPass").Text = password
                   Click(button)(form)
               End Sub
    End Function

    ''' <summary>
    ''' The answers run in order: the test succeeds and its message box gets OK, then a wrong
    ''' password fails and its box gets OK, and Cancel closes the form. So seen(1) and seen(3) are
    ''' the two message texts.
    ''' </summary>
    <Fact>
    Public Sub ConnectionTestAnswersWhatTheServerSays()
        Dim seen = Run(Sub() Call New Frm420107Z02P04V02Setting0().ShowDialog(),
                       Connect("secret", "btnTEST"), Press(DialogResult.OK),
                       Connect("wrong", "btnTEST"), Press(DialogResult.OK), Press(DialogResult.Cancel))
        Assert.Equal("データベースへの接続に成功しました。", seen(1))
        ' The failure text ends with the server's own login error after a line break. The server
        ' raises it when the password differs from "secret".
        Assert.StartsWith("データベースへの接続に失敗しました。" & vbCrLf & "Login failed for user 'sa'.", seen(3))
    End Sub

    <Fact>
    Public Sub SettingsSaveWritesSettingsXmlOnceConnected()
        ' SQLType "1" makes the wizard open the database form first.
        WriteSettings("1")
        Dim before As String = File.ReadAllText(SettingsPath)
        Dim unchanged As Boolean
        Dim seen = Run(AddressOf Svc420107Z02P04V02.Main,
                       Connect("wrong", "btnTOROKU"), Press(DialogResult.OK),
                       Sub(form)
                           ' This runs when the settings form comes back after the failed save's
                           ' message box, so it shows that a failed connection leaves Settings.xml
                           ' unchanged.
                           unchanged = File.ReadAllText(SettingsPath) = before
                           Connect("secret", "btnTOROKU")(form)
                       End Sub)
        Assert.StartsWith("データベースへの接続に失敗しました。", seen(1))
        Assert.True(unchanged)
        ' Saved, the wizard goes on to the installer (closed here, which ends it).
        Assert.Equal("初期登録 (stand-in)", seen(3))
        Dim xml As New XmlDocument
        xml.Load(SettingsPath)
        ' The expected data source joins the typed server name with the fixture's instance. The
        ' catalog, user and password are the fixture's arguments.
        Assert.Equal({"localhost\labelprint", "labelprint", "sa", "secret"},
                     {"SqlServerDataSource", "SqlServerCatalog", "SqlServerUserID", "SqlServerPass"}.Select(
                         Function(node) xml.GetElementsByTagName(node)(0).InnerText))
    End Sub

End Class

''' <summary>Test helper: runs the SQL Server stand-in (instance labelprint, user sa, password secret, catalog labelprint).</summary>
Public Class SqlServerFixture
    Implements IDisposable

    ''' <summary>
    ''' IClassFixture keeps one server process for the whole test class, and Dispose kills it.
    ''' </summary>
    Private ReadOnly m_Server As Process

    Public Sub New()
        ' Binding to port 0 lets the system choose a free port. The listener is stopped so the
        ' server process can bind that port itself.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        m_Server = Process.Start(New ProcessStartInfo(Path.Combine(Folder, "SqlServerStandIn.exe"), "labelprint " & port & " sa secret labelprint") With
                                 {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The server prints its first line only after it has started listening, so this read
        ' blocks until connections can succeed.
        m_Server.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' WaitForExit after Kill ensures the process has ended before disposal returns.
        m_Server.Kill()
        m_Server.WaitForExit()
    End Sub

End Class
