Imports System.IO
Imports System.Xml

Namespace Configuration

    ''' <summary>
    ''' システムコンテキスト：会員、PC、ログインユーザーの情報と設定ファイル
    ''' </summary>
    Public Class SystemContext

        Public Shared ComMemberID As String
        Public Shared ComPcID As String
        Public Shared LoginUserID As String
        Public Shared LoginUserNM As String
        Public Shared LoginGroupID As String
        Public Shared LoginGroupNM As String

        ''' <summary>
        ''' 設定ファイル(Configuration\Settings.xml)</summary>
        Private Shared m_Settings As XmlDocument

        ''' <summary>
        ''' 初期化</summary>
        ''' <returns>True:正常終了 False:設定ファイルを読み込めない</returns>
        Public Shared Function Initialize() As Boolean
            ComMemberID = String.Empty
            ComPcID = String.Empty
            LoginUserID = String.Empty
            LoginUserNM = String.Empty
            LoginGroupID = String.Empty
            LoginGroupNM = String.Empty
            m_Settings = Nothing

            Dim xmlPath As String = Path.Combine(Application.StartupPath, Path.Combine("Configuration", "Settings.xml"))
            Dim xmlDoc As New XmlDocument
            Try
                xmlDoc.Load(xmlPath)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is XmlException OrElse TypeOf ex Is UnauthorizedAccessException
                Return False
            End Try
            m_Settings = xmlDoc
            Return True
        End Function

    End Class

End Namespace
