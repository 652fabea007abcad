' Creates the empty schema for the risk list. getDataTable returns a new DataTable with the seven
' Column names, all String except RISK_NO_SORT, which is Integer. Each call returns a fresh table
' with no rows, so every caller fills its own copy.
Imports System.Data

Partial Public Class clsList
    '''-------------------------------------------------------------------------------------------------
    ''' <summary>Risk List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/MainForm.vb(3255-3268))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class Risk

        '''-------------------------------------------------------------------------------------------------
        ''' <summary>Riskのデータテーブルを取得する</summary>
        ''' <returns>Risk用データテーブル</returns>
        '''-------------------------------------------------------------------------------------------------
        Public Shared Function getDataTable() As DataTable

            Dim itblRisk As New DataTable

            itblRisk.Columns.Add(Column.RISK_DISP, GetType(String))
            itblRisk.Columns.Add(Column.RISK_NO, GetType(String))
            itblRisk.Columns.Add(Column.RISK_OBJECTID, GetType(String))
            itblRisk.Columns.Add(Column.RISK_DIAGRAM_ID, GetType(String))
            itblRisk.Columns.Add(Column.RISK_INFO, GetType(String))
            itblRisk.Columns.Add(Column.RISK_DETAIL, GetType(String))
            ' Being Integer, this column sorts numerically, so 2 comes before 10. The String
            ' RISK_NO column would put "10" before "2".
            itblRisk.Columns.Add(Column.RISK_NO_SORT, GetType(Integer))

            Return itblRisk

        End Function

#Region "列定数定義"
        ''' <summary>
        ''' Column names for the risk table; the order of Columns.Add in getDataTable, not this
        ''' list, sets the column positions.
        ''' </summary>
        Public Class Column
            '   文書項目
            ' 番号
            Public Const RISK_DISP As String = "RISK_DISP"
            ' 表示番号
            Public Const RISK_NO As String = "RISK_NO"
            ' ObjectID
            Public Const RISK_OBJECTID As String = "RISK_OBJECTID"
            ' DiagramID
            Public Const RISK_DIAGRAM_ID As String = "RISK_DIAGRAM_ID"
            ' 情報項目
            Public Const RISK_INFO As String = "RISK_INFO"
            ' プロセス詳細
            Public Const RISK_DETAIL As String = "RISK_DETAIL"
            ' 表示順ソート用
            Public Const RISK_NO_SORT As String = "RISK_NO_SORT"
        End Class
#End Region

    End Class
End Class
