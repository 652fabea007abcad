''' <summary>
''' Defines the column names of tblExcelFile as string constants in a nested class, so code can
''' refer to its columns without literal strings. The columns cover the diagram type, analysis
''' target, sequential ID, stored and original file names, and several per-file flags.
''' </summary>
Public Class clsTableExcelFile
    ''' <summary> テーブルカラム定義クラス(tblExcelFile) </summary>
    Public Class Column
        '## 図式種類ID
        Public Const DiagramTypeID As String = "DiagramTypeID"
        '## 分析対象ID
        Public Const PurposeID As String = "PurposeID"
        '## 連番ID
        Public Const ID As String = "Id"
        '## ファイル名
        Public Const Name As String = "Name"
        '## オリジナルファイル名
        Public Const OrgName As String = "OrgName"
        '## 条件定義済みフラグ
        Public Const ConditionFlag As String = "ConditionFlag"

        '   追加START3.9 20170405
        '## 階層構造を表す図式
        Public Const HierarchyFlag As String = "HierarchyFlag"
        '   追加START3.22 20170711
        '## 「シェイプを削除する」で直下シェイプも削除するか
        '   デフォルト(0：しない) / 1:する
        Public Const DeleteShapeAllFlag As String = "DeleteShapeAllFlag"
        ''' <summary>
        ''' These two flag columns have no comment here, so their meaning is not defined in this
        ''' class.
        ''' </summary>
        Public Const TargetRiskNotUpdateFlag As String = "TargetRiskNotUpdateFlag"
        Public Const ExChangeOrderSettingFlag As String = "ExChangeOrderSettingFlag"
        '   追加END3.22 20170711
        '   追加END3.9 20170405
    End Class
End Class
