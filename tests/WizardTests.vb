Imports System.IO
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports jp.pelrora.LabelPrintClient.Z02P04V02
Imports Xunit

''' <summary>The steps after the database step, with the stand-ins beside the tests.</summary>
Public Class WizardTests

    ''' <summary>
    ''' This name is matched against process command lines to find the menu the wizard launches and
    ''' to kill it.
    ''' </summary>
    Private Const Menu As String = "420107K01P01V01.exe"

    <Fact>
    Public Sub WizardRunsFromTheInstallerToTheMenu()
        ' SQLType "0" means no database form appears, so the installer comes first. Deleting
        ' yprins makes the installer write a fresh one.
        WriteSettings("0")
        File.Delete(YprinsPath)
        Dim contexts As New List(Of String)
        ' This records the SystemContext fields at the moment a settings form opens, then accepts
        ' that form. It shows what the wizard loaded from yprins.
        Dim withContext = Sub(form As Form)
                              contexts.Add(SystemContext.ComMemberID & "," & SystemContext.ComPcID & "," &
                                           SystemContext.LoginUserID & "," & SystemContext.LoginUserNM)
                              form.DialogResult = DialogResult.OK
                          End Sub
        ' The ten answers match the ten entries of seen in order. The installer gets M1,P1 and the
        ' login user screen gets btnUserMaster. The user master gets U1,Name1, and Cancel on step
        ' 1 opens the abort question. Cancel there brings step 1 back for OK, and the two settings
        ' forms get withContext, separated by OK on step 2. The end screen gets btnEnd.
        Dim seen = Run(AddressOf Svc420107Z02P04V02.Main,
                       Type("M1", "P1"), Click("btnUserMaster"), Type("U1", "Name1"),
                       Press(DialogResult.Cancel), Press(DialogResult.Cancel), Press(DialogResult.OK),
                       withContext, Press(DialogResult.OK), withContext, Click("btnEnd"))
        Try
            ' Cancel on a step asks whether to abort; Cancel there shows the step again.
            Assert.Equal({"初期登録 (stand-in)", "ゆうプリR ログインユーザー設定", "ユーザー管理マスタ (stand-in)",
                          "ゆうプリR 初期設定(1／2)", seen(4), "ゆうプリR 初期設定(1／2)", "使用ラベル設定 (stand-in)",
                          "ゆうプリR 初期設定(2／2)", "プリンタ設定 (stand-in)", "設定終了"}, seen)
            Assert.StartsWith("ゆうプリRの初期設定を終了しますがよろしいですか", seen(4))
            ' The installer's pair and the user master's pair end up joined in one comma-separated
            ' line.
            Assert.Equal("M1,P1,U1,Name1", File.ReadAllText(YprinsPath).TrimEnd())
            Assert.Equal({"M1,P1,U1,Name1", "M1,P1,U1,Name1"}, contexts)
            ' The menu is started without waiting on it, so SpinUntil polls for up to 5000 ms
            ' until it appears.
            Assert.True(Threading.SpinWait.SpinUntil(Function() Processes(Menu).Any(), 5000))
        Finally
            ' Killing in Finally stops a launched menu from outliving the test even when an
            ' assertion fails.
            For Each id In Processes(Menu)
                Process.GetProcessById(id).Kill()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub InstallerFailureSkipsEveryLaterStep()
        WriteSettings("0")
        ' The installer stand-in answers a result other than "0" on Cancel.
        Assert.Equal({"初期登録 (stand-in)"}, Run(AddressOf Svc420107Z02P04V02.Main, Press(DialogResult.Cancel)))
    End Sub

    <Fact>
    Public Sub UserMasterMaintenanceNeedsYprinsAndOk()
        Dim fnc As New Fnc420107Z02P04V02
        Dim result As Integer
        File.Delete(YprinsPath)
        ' With no yprins, the method returns -1 without opening any form.
        Assert.Empty(Run(Sub() result = fnc.ExecUserMasterMaintenance()))
        Assert.Equal(-1, result)

        File.WriteAllText(YprinsPath, "M1,P1" & vbCrLf)
        ' With yprins present, one form opens. Cancel on it gives -1 and leaves yprins as it was.
        Assert.Single(Run(Sub() result = fnc.ExecUserMasterMaintenance(), Press(DialogResult.Cancel)))
        Assert.Equal(-1, result)
        Assert.Equal("M1,P1", File.ReadAllText(YprinsPath).TrimEnd())
    End Sub

    <Fact>
    Public Sub UserMasterButtonIsDisabledWithoutItsProgram()
        Dim program As String = Path.Combine(Folder, "420107M27P01V01.exe")
        ' With the executable moved aside, the form disables btnUserMaster. Finally restores the
        ' file so later tests still find it.
        File.Move(program, program & ".away")
        Try
            Dim enabled As Boolean = True
            Run(Sub() Call New Frm420107Z02P04V02UserSetting().ShowDialog(),
                Sub(form)
                    enabled = form.Controls("btnUserMaster").Enabled
                    form.DialogResult = DialogResult.Cancel
                End Sub)
            Assert.False(enabled)
        Finally
            File.Move(program & ".away", program)
        End Try
    End Sub

    <Fact>
    Public Sub MigrationToolButtonClosesTheEndScreenWhenTheToolIsMissing()
        Dim result As DialogResult
        ' Clicking btnYPRTOOL ends the dialog with OK, and afterwards no process has YPRTOOL.exe
        ' in its command line.
        Run(Sub() result = New Frm420107Z02P04V02SettingEnd().ShowDialog(), Click("btnYPRTOOL"))
        Assert.Equal(DialogResult.OK, result)
        Assert.Empty(Processes("YPRTOOL.exe"))
    End Sub

    <Fact>
    Public Sub MessageAbortIsTrueOnlyOnOk()
        Dim fnc As New Fnc420107Z02P04V02
        Dim answer As Boolean
        ' OK on the message box gives True, and Cancel gives False.
        Run(Sub() answer = fnc.MessageAbort(), Press(DialogResult.OK))
        Assert.True(answer)
        Run(Sub() answer = fnc.MessageAbort(), Press(DialogResult.Cancel))
        Assert.False(answer)
    End Sub

End Class
