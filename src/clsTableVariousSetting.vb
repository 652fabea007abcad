''' <summary>
''' Holds the column names of tblVariousSetting in a nested class, plus code and subcode constants
''' for settings. Settings are grouped by Code and told apart by SubCode, with up to five value
''' columns. The constants below CODE_REPORT are the subcodes placed under the report-output group.
''' </summary>
Public Class clsTableVariousSetting
    ''' <summary> テーブルカラム定義クラス(tblVariousSetting) </summary>
    Public Class Column
        '## 設定分類コード
        Public Const Code As String = "Code"
        '## 設定項目コード
        Public Const SubCode As String = "SubCode"
        '## 表示順
        Public Const DisplayOrder As String = "DisplayOrder"

        '## 設定値一 (ex. ON / OFF)
        Public Const Value As String = "Value"
        '## 設定値二
        Public Const Value2 As String = "Value2"
        '## 設定値三
        Public Const Value3 As String = "Value3"
        '## 設定値四：追加START3.18 20170620
        Public Const Value4 As String = "Value4"
        '## 設定値五：追加START3.18 20170620
        Public Const Value5 As String = "Value5"
        '## コメント
        Public Const Comment As String = "Comment"
    End Class

    '#### Code (設定分類名) ####
    '### 追加START3.18 20170620
    ''' <summary> 設定分類:レポート出力 </summary>
    Public Const CODE_REPORT = "REPORT"
    ''' <summary>
    ''' Subcodes are string constants, so the leading zeros in "0001" and "0002" are kept.
    ''' </summary>
    Public Const SUBCODE_HAZARDDUMMY_OUTPUT = "0001"

    Public Const SUBCODE_DECTREE_STR = "0002"
    ''' <summary>
    ''' From here the subcodes are readable names rather than numbered codes.
    ''' </summary>
    Public Const SUBCODE_REPLACEVALUE = "DEF_CHECK_1"

    Public Const SUBCODE_DETAILDISP = "DETAILDISP"
    Public Const SUBCODE_EXREPORTNAME = "EXREPORTNAME"
    Public Const SUBCODE_HAZARD_DUMMY_SYMBOL = "HAZARD_DUMMY_SYMBOL"
    Public Const SUBCODE_HAZARD_REPORT_NAME = "HAZARD_REPORT_NAME"
    Public Const SUBCODE_PATTERNREPORTNAME = "PATTERNREPORTNAME"
    ''' <summary>
    ''' Last subcode in the report group. Like the others, it has no As clause and takes String from
    ''' its literal.
    ''' </summary>
    Public Const SUBCODE_SHAPENODISP = "SHAPENODISP"

End Class
