Imports System.Data

Partial Public Class clsList
    '''-------------------------------------------------------------------------------------------------
    ''' <summary>DetailDisp List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/MainForm.vb(6464-6509))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class DetailDisp


#Region "■ データテーブル取得 ■"
        '''-------------------------------------------------------------------------------------------------
        ''' <summary>
        ''' 汎用テーブルからデータテーブルを取得する
        ''' </summary>
        ''' <param name="p_dtShapeInfo">汎用テーブル</param>
        ''' <returns>データテーブル</returns>
        '''-------------------------------------------------------------------------------------------------
        Public Shared Function getDataTableFromShapeInfo(ByVal p_dtShapeInfo As DataTable) As DataTable

            ' Makes one unchecked row per shape info row, copying Id and ListDispName. The input
            ' must have both columns. STARTNO and FINALNO are left null here. An empty input gives
            ' an empty table.
            Dim objDtDetailSettingInfo As DataTable = New DataTable
            Dim objRowDetailSetting As DataRow
            ' Columns are added in the order CHECKED, SHAPEID, SHAPENAME, STARTNO, FINALNO, so
            ' anything that binds to this table sees them in that order, and their names come from
            ' Column so that readers use the same keys.
            objDtDetailSettingInfo.Columns.Add(Column.CHECKED, GetType(Boolean))
            ' SHAPEID is typed String, so the Id value copied in below is stored as text whatever
            ' its type is in the input table.
            objDtDetailSettingInfo.Columns.Add(Column.SHAPEID, GetType(String))
            objDtDetailSettingInfo.Columns.Add(Column.SHAPENAME, GetType(String))
            ' STARTNO and FINALNO are String columns, so any number range written to them later is
            ' held as text, not as an integer.
            objDtDetailSettingInfo.Columns.Add(Column.STARTNO, GetType(String))
            objDtDetailSettingInfo.Columns.Add(Column.FINALNO, GetType(String))

            ' The output rows are built in the input table's row order, so row N of the result
            ' describes row N of p_dtShapeInfo.
            For Each objRowMain As DataRow In p_dtShapeInfo.Rows

                ' NewRow gives a row with this table's schema that is not yet part of the table;
                ' it joins only at Rows.Add below.
                objRowDetailSetting = objDtDetailSettingInfo.NewRow
                ' CHECKED is set to an explicit False rather than left null, so readers of the
                ' Boolean cell get a value without a DBNull check.
                objRowDetailSetting.Item(Column.CHECKED) = False
                objRowDetailSetting.Item(Column.SHAPEID) = objRowMain.Item("Id")
                objRowDetailSetting.Item(Column.SHAPENAME) = objRowMain.Item("ListDispName")
                objDtDetailSettingInfo.Rows.Add(objRowDetailSetting)

            Next

            ' The returned table and its rows are newly created, so adding, removing or checking
            ' rows in it leaves p_dtShapeInfo unchanged.
            Return objDtDetailSettingInfo

        End Function
#End Region

#Region "列定数定義"
        Public Class Column
            ' シェイプ指定用列名
            Public Const CHECKED As String = "CHECKED"
            ''' <summary>
            ''' SHAPEID is filled from the input's Id column and SHAPENAME from its ListDispName
            ''' column, not from columns with these names.
            ''' </summary>
            Public Const SHAPEID As String = "SHAPEID"
            Public Const SHAPENAME As String = "SHAPENAME"
            Public Const STARTNO As String = "STARTNO"
            Public Const FINALNO As String = "FINALNO"
        End Class
#End Region
    End Class
End Class
