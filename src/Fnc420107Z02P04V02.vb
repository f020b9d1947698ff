' Launches separate dialog programs for the installer, user maintenance, the data migration tool,
' label settings and printer settings. Each one is loaded from an executable in the startup folder
' through reflection and shown as a modal dialog. Every launcher except the installer first reads
' the "yprins" file in the application directory into SystemContext, and the form is created only
' if that read succeeds. User maintenance rewrites yprins on OK, so later launches read the
' updated values. Each launcher returns 0 for success and -1 otherwise, and two message-box
' helpers ask the user to confirm an abort or announce completion.
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports jp.pelrora.LabelPrintClient.Z01I01V01
Public Class Fnc420107Z02P04V02
    Public Const mConfigurationFolder As String = "Configuration"
    Public Const mXmlFile As String = "Settings.xml"

    ''' <summary>
    ''' Each exe/assembly pair gives an executable file name, resolved against
    ''' Application.StartupPath, and the full type name of the BaseControl form to create from it.
    ''' </summary>
    Public Const exeNM_420107Z02P04V01 As String = "420107Z02P04V01.exe"
    Public Const assemblyNM_420107Z02P04V01 As String = "jp.pelrora.LabelPrintClient.Z02P04V01.Frm420107Z02P04V01Main"

    Public Const exeNM_420107M27P01V01 As String = "420107M27P01V01.exe"
    Public Const assemblyNM_420107M27P01V01 As String = "jp.pelrora.LabelPrintClient.M27P01V01.Frm420107M27P01V01"

    ''' <summary>
    ''' This name is combined with the startup path as it stands, with no extension added.
    ''' </summary>
    Public Const exeNM_IKO_TOOL As String = "ikotool"
    Public Const assemblyNM_IKO_TOOL As String = ""

    Public Const exeNM_420107M06P01V01 As String = "420107M06P01V01.exe"
    Public Const assemblyNM_420107M06P01V01 As String = "jp.pelrora.LabelPrintClient.M06P01V01.Frm420107M06P01V01"

    Public Const exeNM_420107M07P01V01 As String = "420107M07P01V01.exe"
    Public Const assemblyNM_420107M07P01V01 As String = "jp.pelrora.LabelPrintClient.M07P01V01.Frm420107M07P01V01"

    ''' <summary>
    ''' 民間プリント用:インストーラーメイン処理
    ''' </summary>
    ''' <returns>0:正常終了　その他異常終了</returns>
    ''' <remarks>バージョン情報１（初版）</remarks>
    Public Function ExecInstallerMain() As Integer
        Dim retFRM As System.Windows.Forms.DialogResult
        Dim rtnResult As String
        ' The installer skips LoadSystemContextDataFromYprins and loads its form straight away, so
        ' it runs even when no yprins file exists.
        Dim otherFRM As Z01I01V01.BaseControl = GetOtherProgramForm(exeNM_420107Z02P04V01, assemblyNM_420107Z02P04V01)

        If Not otherFRM Is Nothing Then
            retFRM = otherFRM.ShowDialog()
            rtnResult = otherFRM.retResult
            otherFRM.Close()
        Else
            retFRM = Windows.Forms.DialogResult.None
            rtnResult = Nothing
        End If

        ' Success here depends on the form's retResult being "0", not on the DialogResult. When no
        ' form was created, rtnResult is Nothing, which does not equal "0", so the result is -1.
        If rtnResult = "0" Then
            Return 0
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' ユーザーメンテナンス起動
    ''' </summary>
    ''' <returns>0:正常終了　その他異常終了</returns>
    ''' <remarks>バージョン情報１（初版）</remarks>
    Public Function ExecUserMasterMaintenance() As Integer
        Dim retFRM As System.Windows.Forms.DialogResult
        Dim rtnResult As String
        Dim otherFRM As Z01I01V01.BaseControl

        otherFRM = Nothing

        ' The form is created only when yprins was read successfully. Otherwise retFRM stays None
        ' and the method returns -1.
        If LoadSystemContextDataFromYprins() = True Then
            otherFRM = GetOtherProgramForm(exeNM_420107M27P01V01, assemblyNM_420107M27P01V01)
        End If

        If Not otherFRM Is Nothing Then
            retFRM = otherFRM.ShowDialog()
            rtnResult = otherFRM.retResult
            otherFRM.Close()
        Else
            retFRM = Windows.Forms.DialogResult.None
            rtnResult = Nothing
        End If


        ' Only an OK close rewrites yprins. Any other result leaves the file as it was and returns
        ' -1.
        If retFRM = Windows.Forms.DialogResult.OK Then
            Dim yprinsPath As String = GetYprinsPath()
            ' The old file is deleted and a new one is written as UTF-8 without a BOM, the same
            ' encoding the loader reads. For example, member "M1", PC "P1" and result "U1" produce
            ' the single line "M1,P1,U1".
            If System.IO.File.Exists(yprinsPath) Then
                System.IO.File.Delete(yprinsPath)
            End If
            Dim writeValue As String = String.Empty
            writeValue &= SystemContext.ComMemberID & ","
            writeValue &= SystemContext.ComPcID & ","
            ' The loader takes the login user ID and name from fields 2 and 3 only when a line has
            ' at least four fields. This third field therefore supplies them only if rtnResult
            ' itself contains a comma.
            writeValue &= rtnResult
            Dim enc As New System.Text.UTF8Encoding(False)
            Dim sw = New System.IO.StreamWriter(yprinsPath, False, enc)
            sw.WriteLine(writeValue)
            sw.Close()

            Return 0
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' 反映ツールの実行
    ''' </summary>
    ''' <returns>0:正常終了　その他異常終了</returns>
    ''' <remarks>バージョン情報２（初版）</remarks>
    Public Function ExecDataMigrationTool() As Integer
        Dim retFRM As System.Windows.Forms.DialogResult
        Dim rtnResult As String
        Dim otherFRM As Z01I01V01.BaseControl

        otherFRM = Nothing

        If LoadSystemContextDataFromYprins() = True Then
            otherFRM = GetOtherProgramForm(exeNM_IKO_TOOL, assemblyNM_IKO_TOOL)
        End If


        If Not otherFRM Is Nothing Then
            retFRM = otherFRM.ShowDialog()
            rtnResult = otherFRM.retResult
            otherFRM.Close()
        Else
            retFRM = Windows.Forms.DialogResult.None
            rtnResult = Nothing
        End If

        ' For this launcher and the two that follow, only the DialogResult decides the return
        ' value. retResult is read but not used in the decision.
        If retFRM = Windows.Forms.DialogResult.OK Then
            Return 0
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' ラベル設定画面の起動
    ''' </summary>
    ''' <returns>0:正常終了 その他異常終了</returns>
    ''' <remarks>バージョン情報３（初版）</remarks>
    Public Function ExecLabelSetting() As Integer
        Dim retFRM As System.Windows.Forms.DialogResult
        Dim rtnResult As String
        Dim otherFRM As Z01I01V01.BaseControl

        otherFRM = Nothing

        If LoadSystemContextDataFromYprins() = True Then
            otherFRM = GetOtherProgramForm(exeNM_420107M06P01V01, assemblyNM_420107M06P01V01)
        End If

        If Not otherFRM Is Nothing Then
            retFRM = otherFRM.ShowDialog()
            rtnResult = otherFRM.retResult
            otherFRM.Close()
        Else
            retFRM = Windows.Forms.DialogResult.None
            rtnResult = Nothing
        End If

        If retFRM = Windows.Forms.DialogResult.OK Then
            Return 0
        Else
            Return -1
        End If


    End Function

    ''' <summary>
    ''' プリンター設定
    ''' </summary>
    ''' <returns>0:正常終了 その他異常終了</returns>
    ''' <remarks></remarks>
    Public Function ExecPrinterSetting() As Integer
        Dim retFRM As System.Windows.Forms.DialogResult
        Dim rtnResult As String
        Dim otherFRM As Z01I01V01.BaseControl

        otherFRM = Nothing

        If LoadSystemContextDataFromYprins() = True Then
            otherFRM = GetOtherProgramForm(exeNM_420107M07P01V01, assemblyNM_420107M07P01V01)
        End If

        If Not otherFRM Is Nothing Then
            retFRM = otherFRM.ShowDialog()
            rtnResult = otherFRM.retResult
            otherFRM.Close()
        Else
            retFRM = Windows.Forms.DialogResult.None
            rtnResult = Nothing
        End If

        If retFRM = Windows.Forms.DialogResult.OK Then
            Return 0
        Else
            Return -1
        End If

    End Function


    ''' <summary>
    ''' システムコンテキストデータ取得
    ''' </summary>
    ''' <returns>True:正常終了 False:異常終了</returns>
    ''' <remarks></remarks>
    Private Function LoadSystemContextDataFromYprins() As Boolean
        ' GetYprinsPath returns Nothing when the file is missing, which ends the load with False.
        Dim yprinsPath As String = GetYprinsPath()

        If yprinsPath = Nothing Then Return False

        Dim r As System.IO.StreamReader
        Dim enc As System.Text.Encoding
        Dim rData As String

        enc = New System.Text.UTF8Encoding(False)
        r = New System.IO.StreamReader(yprinsPath, enc)
        ' Only the first line is read. On an empty file ReadLine gives Nothing, and in VB Nothing
        ' compares equal to String.Empty, so the method returns False.
        rData = r.ReadLine()
        r.Close()

        If rData = String.Empty Then
            Return False
        Else
            ' At least two comma-separated fields are needed. For example, "M1,P1" sets member M1
            ' and PC P1 and clears the login user. "M1,P1,U1,Taro" also sets user ID U1 and name
            ' Taro. "M1,P1,U1" has only three fields, so the login values are cleared.
            If rData.Split(","c).Length < 2 Then
                Return False
            End If
        End If

        SystemContext.ComMemberID = rData.Split(","c)(0)
        SystemContext.ComPcID = rData.Split(","c)(1)

        If rData.Split(","c).Length < 4 Then
            SystemContext.LoginUserID = String.Empty
            SystemContext.LoginUserNM = String.Empty
        Else
            SystemContext.LoginUserID = rData.Split(","c)(2)
            SystemContext.LoginUserNM = rData.Split(","c)(3)
        End If

        ' Every successful load resets the group to a single-space ID and an empty name, whatever
        ' the file contains.
        SystemContext.LoginGroupID = " "
        SystemContext.LoginGroupNM = String.Empty

        Return True
    End Function

    ''' <summary>
    ''' Returns the full path only when the file exists, so callers can treat Nothing as "no yprins
    ''' file".
    ''' </summary>
    Private Function GetYprinsPath() As String
        Dim companyDir As String = My.Application.Info.DirectoryPath
        Dim yprinsFilename As String = "yprins"
        Dim yprinsPath As String = System.IO.Path.Combine(companyDir, yprinsFilename)

        If System.IO.File.Exists(yprinsPath) = False Then
            Return Nothing
        Else
            Return yprinsPath
        End If

    End Function

    ''' <summary>
    ''' 他プログラム起動
    ''' </summary>
    ''' <param name="exeNM">EXE名</param>
    ''' <param name="assemblyNM">アセンブリ名</param>
    ''' <returns>フォーム</returns>
    ''' <remarks>各プログラムロード時に別プログラム起動の場合</remarks>
    <STAThread()> Private Function GetOtherProgramForm(ByVal exeNM As String, ByVal assemblyNM As String, Optional ByVal param As Object() = Nothing) As System.Windows.Forms.Form
        ' Assembly.LoadFrom, GetType and CreateInstance have no error handling here, so a failure
        ' to load or create the form propagates to the Exec method that called this one. When
        ' param is given, its items are passed as constructor arguments. DirectCast throws if the
        ' created object is not a BaseControl.
        Dim otherAssembly As System.Reflection.Assembly = Nothing
        Dim _form As Z01I01V01.BaseControl = Nothing
        otherAssembly = System.Reflection.Assembly.LoadFrom(System.IO.Path.Combine(Application.StartupPath, exeNM))
        If param Is Nothing Then
            _form = DirectCast(Activator.CreateInstance(otherAssembly.GetType(assemblyNM)), Z01I01V01.BaseControl)
        Else
            _form = DirectCast(Activator.CreateInstance(otherAssembly.GetType(assemblyNM), param), Z01I01V01.BaseControl)
        End If

        Return _form
    End Function
    ''' <summary>
    ''' 中断確認メッセージ
    ''' </summary>
    ''' <returns>True:OK False:NG</returns>
    ''' <remarks></remarks>
    Public Function MessageAbort() As Boolean
        '2012.10.10 メッセージの内容を変更
        Dim ret As Integer = MsgBox("ゆうプリRの初期設定を終了しますがよろしいですか" & vbNewLine & _
                                    "終了する場合は、ゆうプリRのメニューから再設定を行ってください。", _
                                    MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, _
                                    "終了確認")

        ' Returns True only when the user presses OK in the OK/Cancel prompt; Cancel or closing
        ' the box gives False.
        If ret = MsgBoxResult.Ok Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' 完了メッセージポップアップ
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MessageSuccess() As Boolean
        '2012.10.10 メッセージの内容を変更
        Dim ret As Integer = MsgBox("ゆうプリRの初期設定が終了しました。" & vbNewLine & _
                                    "終了する場合は、ゆうプリRを利用する場合は、ゆうプリRメニューを起動してください。", _
                                    MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "ゆうプリR 初期設定完了")

        ' The box offers only an OK button, so the user's only choice is OK.
        If ret = MsgBoxResult.Ok Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
