Namespace Forms

    ''' <summary>
    ''' 共通サブ画面：ボタン等の共通項目を m_Controls に持つ画面の基本クラス
    ''' </summary>
    Public Class BaseSubForm
        Inherits BaseControl

        ''' <summary>
        ''' 共通項目</summary>
        Protected m_Controls As New List(Of Control)

        ''' <summary>
        ''' 初期処理（画面ロード時）</summary>
        Protected Overridable Sub Initialize()
            ' The list is emptied on every load, so overrides that add after calling this base
            ' start from an empty list.
            m_Controls.Clear()
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
            ' Initialize runs before the base OnLoad, so Load event handlers already see what
            ' Initialize prepared.
            Initialize()
            MyBase.OnLoad(e)
        End Sub

    End Class

End Namespace
