Namespace Controls

    ''' <summary>
    ''' 項目のグループ</summary>
    Public Enum GroupKey
        ''' <summary>
        ''' None is 0, the default of an unset Group. GroupA follows as 1.
        ''' </summary>
        None = 0
        GroupA
    End Enum

End Namespace
