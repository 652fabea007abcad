''' <summary>
''' Holds names and sentinel strings for dictionary data. These are the maximum group ID length, two
''' group-ID column names (an unprefixed one and a bp_ one), dropdown entries meaning "all" and
''' "blank", and a nested class with further column names.
''' </summary>
Public Class clsTableDictionaryData
    Public Const F_DICTIONARY_GROUPID_MAXLENGTH As Integer = 20    '中項目グループIDの最大文字数

    Public Const F_DICTIONARY_COLUMN_OLD_GROUPID_NAME As String = "DictionaryGroupId"
    Public Const F_DICTIONARY_COLUMN_GROUPID_NAME As String = "bp_DictionaryGroupID"  '項目グループIDカラム名
    ''' <summary>
    ''' Display text for the "(All)" and "(Blank)" dropdown entries.
    ''' </summary>
    Public Const F_DICTIONARY_DDL_ALLBALUE As String = "(全て)"
    Public Const F_DICTIONARY_DDL_BLANKBALUE As String = "(空白)"
    Public Const F_DICTIONARY_COLUMN_DICTIONARYID_NAME As String = "bp_DictionaryNumber"    'DictionaryID
    ''' <summary>
    ''' テーブルカラム定義クラス(DictionaryData)
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Column
        ' シェイプID
        Public Const ShapeId As String = "ShapeId"
        ' ユーザー定義名
        Public Const CustomDataName As String = "CustomDataName"
        ' 辞書番号(旧辞書ID)
        Public Const DictionaryId As String = "DictionaryId"
        ' 値
        Public Const Value As String = "Value"
    End Class
End Class
