Imports System.IO
Imports System.Xml

Namespace Configuration

    ''' <summary>
    ''' システムコンテキスト：会員、PC、ログインユーザーの情報
    ''' </summary>
    Public Class SystemContext

        ''' <summary>
        ''' Process-wide shared fields. Initialize resets them, the test code sets and reads
        ''' ComMemberID, and StandIn.ShowContext reads the member, PC and login user fields.
        ''' </summary>
        Public Shared ComMemberID As String
        Public Shared ComPcID As String
        Public Shared LoginUserID As String
        Public Shared LoginUserNM As String
        Public Shared LoginGroupID As String
        Public Shared LoginGroupNM As String

        ''' <summary>
        ''' 初期化</summary>
        ''' <returns>True:正常終了 False:設定ファイルを読み込めない</returns>
        Public Shared Function Initialize() As Boolean
            ' Every field is cleared before the file check, so the fields end empty even when
            ' False is returned. A ComMemberID of "M1" set beforehand reads as empty afterwards.
            ComMemberID = String.Empty
            ComPcID = String.Empty
            LoginUserID = String.Empty
            LoginUserNM = String.Empty
            LoginGroupID = String.Empty
            LoginGroupNM = String.Empty

            Dim xmlPath As String = Path.Combine(Application.StartupPath, Path.Combine("Configuration", "Settings.xml"))
            Try
                ' The document is parsed only to prove that the file exists and is well-formed
                ' XML. Nothing is read from it, and the parsed document is dropped.
                Call New XmlDocument().Load(xmlPath)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is XmlException OrElse TypeOf ex Is UnauthorizedAccessException
                ' A missing file, malformed XML or denied access gives False. Any other exception
                ' reaches the caller.
                Return False
            End Try
            Return True
        End Function

    End Class

End Namespace
