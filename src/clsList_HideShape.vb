' Builds a checklist table of chosen shapes from a general shape table. getDataTableFromShapeInfo
' keeps the rows of p_dtShapeInfo whose Id text equals one of p_strTargetShapeIDs, in the source
' table's order. It copies Id and ListDispName into a new three-column table with CHECKED set to
' False.
Imports System.Data

Partial Public Class clsList
    '''-------------------------------------------------------------------------------------------------
    ''' <summary>HideShape List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/MainForm.vb(6571-6652))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class HideShape

#Region "■ データテーブル取得 ■"
        '''-------------------------------------------------------------------------------------------------
        ''' <summary>
        ''' 汎用テーブルからデータテーブルを取得する
        ''' </summary>
        ''' <param name="p_dtShapeInfo">汎用テーブル</param>
        ''' <param name="p_strTargetShapeIDs">対象にするShapeID</param>
        ''' <returns>データテーブル</returns>
        '''-------------------------------------------------------------------------------------------------
        Public Shared Function getDataTableFromShapeInfo(ByVal p_dtShapeInfo As DataTable, ByVal p_strTargetShapeIDs As String()) As DataTable

            Dim objDtShapeTypeSetting As DataTable = New DataTable
            Dim objRowShapeTypeSetting As DataRow
            objDtShapeTypeSetting.Columns.Add(Column.CHECKED, GetType(Boolean))
            objDtShapeTypeSetting.Columns.Add(Column.SHAPEID, GetType(String))
            objDtShapeTypeSetting.Columns.Add(Column.SHAPENAME, GetType(String))
            ' The outer loop over source rows fixes the output order; the inner loop only tests
            ' membership. For example, targets {"3","1"} against rows with Id 1, 2, 3 give rows 1
            ' then 3.
            For Each objRowMain As DataRow In p_dtShapeInfo.Rows
                For Each strTargetShapeID In p_strTargetShapeIDs
                    ' String.Equals is ordinal and case-sensitive, compared against the Id's
                    ' ToString text.
                    If strTargetShapeID.Equals(objRowMain.Item("Id").ToString) Then
                        objRowShapeTypeSetting = objDtShapeTypeSetting.NewRow
                        objRowShapeTypeSetting.Item(Column.CHECKED) = False
                        objRowShapeTypeSetting.Item(Column.SHAPEID) = objRowMain.Item("Id")
                        objRowShapeTypeSetting.Item(Column.SHAPENAME) = objRowMain.Item("ListDispName")
                        objDtShapeTypeSetting.Rows.Add(objRowShapeTypeSetting)
                        ' Exit For stops at the first match, so a target ID listed twice still
                        ' adds the row once. An empty target array gives an empty table.
                        Exit For
                    End If
                Next
            Next

            Return objDtShapeTypeSetting

        End Function
#End Region

#Region "列定数定義"
        Public Class Column
            ' Shape情報項目
            Public Const CHECKED As String = "CHECKED"
            Public Const SHAPEID As String = "SHAPEID"
            Public Const SHAPENAME As String = "SHAPENAME"
        End Class
#End Region

    End Class
End Class
