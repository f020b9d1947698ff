Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports jp.pelrora.LabelPrintClient.Z02P04V02
Imports Xunit

''' <summary>The start-up check of Configuration\Settings.xml in MainSequence.</summary>
Public Class StartupTests

    <Fact>
    Public Sub SettingsFileDecidesWhetherTheDatabaseStepShows()
        ' With no file, the wizard shows only the not-found message, and one OK ends it.
        IO.File.Delete(SettingsPath)
        Assert.Equal({"xmlファイルが見つかりませんでした。環境を確認してください。"},
                     Run(AddressOf Svc420107Z02P04V02.Main, Press(DialogResult.OK)))

        ' With the file present but no SQLType node, the message names that node.
        WriteSettings(Nothing)
        Assert.Equal({"指定したNodeが見つかりませんでした。 (Node=SQLType)"},
                     Run(AddressOf Svc420107Z02P04V02.Main, Press(DialogResult.OK)))

        ' The database form comes first; closing it asks whether to abort, and OK ends the wizard.
        WriteSettings("1")
        Dim seen = Run(AddressOf Svc420107Z02P04V02.Main, Press(DialogResult.Cancel), Press(DialogResult.OK))
        ' Exactly two entries are seen, because after OK on the abort question no other form
        ' opens.
        Assert.Equal(2, seen.Count)
        Assert.Equal("Sql Server 接続設定", seen(0))
        Assert.StartsWith("ゆうプリRの初期設定を終了しますがよろしいですか", seen(1))
    End Sub

    <Fact>
    Public Sub SystemContextInitializeNeedsTheSettingsFile()
        IO.File.Delete(SettingsPath)
        ' Initialize returns False with no file. Once WriteSettings has written one, it returns
        ' True and has also cleared the ComMemberID preset just before.
        Assert.False(SystemContext.Initialize())
        WriteSettings("1")
        SystemContext.ComMemberID = "M1"
        Assert.True(SystemContext.Initialize())
        Assert.Equal(String.Empty, SystemContext.ComMemberID)
    End Sub

End Class
