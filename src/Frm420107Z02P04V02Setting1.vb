' Subform whose initialization first runs the base setup, then appends its label-setting and
' cancel buttons to the inherited m_Controls collection.
Imports jp.pelrora.LabelPrintClient
Imports jp.pelrora.LabelPrintClient.Z01I01V01
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Forms

''' <summary>
''' ゆうプリR初期設定(1／2)：使用ラベルの設定を行うかを確認する
''' </summary>
Public Class Frm420107Z02P04V02Setting1
    Inherits BaseSubForm

    ''' <summary>
    ''' 初期処理
    ''' </summary>
    Protected Overrides Sub Initialize()
        '基本クラスへ
        MyBase.Initialize()

        '共通項目追加
        Me.m_Controls.Add(btnLabelSetting)
        ' Cancel is added after the label-setting button, so it follows that button in m_Controls.
        Me.m_Controls.Add(btnCancel)
    End Sub


End Class
