Imports System.ComponentModel

Namespace Controls

    ''' <summary>
    ''' 共通ファンクションボタン</summary>
    Public Class FunctionButton
        Inherits Button
        Implements ISupportInitialize

        ''' <summary>
        ''' Group, GuideText and Value match the properties of LabelEx, so both controls can be
        ''' sorted by GroupKey. The remaining string properties carry no behaviour in this class.
        ''' </summary>
        Public Property Group As GroupKey
        Public Property GuideText As String
        Public Property Value As String
        Public Property [Assembly] As String
        Public Property CanCustomilze As Boolean
        Public Property Method As String
        Public Property Parameter As String

        ''' <summary>
        ''' BeginInit and EndInit do nothing, so designer initialisation brackets have no effect.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
