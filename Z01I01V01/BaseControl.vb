''' <summary>
''' 共通基本画面：他プログラムから呼び出される画面の基本クラス
''' </summary>
Public Class BaseControl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 呼出し元へ返す処理結果</summary>
    Public retResult As String

End Class
