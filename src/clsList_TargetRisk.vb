' Creates the empty schema for the target risk list: each getDataTable call returns a new table
' with five String columns and no rows.
Imports System.Data

Partial Public Class clsList

    '''-------------------------------------------------------------------------------------------------
    ''' <summary>TargetRisk List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/MainForm.vb(2308-2319))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class TargetRisk

        Public Shared Function getDataTable() As DataTable

            Dim objDtTargetRisks As DataTable = New DataTable
            ' The order of Columns.Add is the table's column order, so DIAGRAM_ID is first and
            ' RISKOBJECTID is last.
            objDtTargetRisks.Columns.Add(Column.DIAGRAM_ID, GetType(String))
            objDtTargetRisks.Columns.Add(Column.RISKNO, GetType(String))
            objDtTargetRisks.Columns.Add(Column.RISK_INFO, GetType(String))
            objDtTargetRisks.Columns.Add(Column.RISK_DETAIL, GetType(String))
            objDtTargetRisks.Columns.Add(Column.RISKOBJECTID, GetType(String))
            Return objDtTargetRisks

        End Function

#Region " 列定数定義"
        ''' <summary>
        ''' These names differ from Risk.Column (RISKNO against RISK_NO, RISKOBJECTID against
        ''' RISK_OBJECTID), so code copying between the two tables must map them.
        ''' </summary>
        Class Column
            Public Const DIAGRAM_ID As String = "DIAGRAM_ID"
            Public Const RISKNO As String = "RISKNO"
            Public Const RISK_INFO As String = "RISK_INFO"
            Public Const RISK_DETAIL As String = "RISK_DETAIL"
            Public Const RISKOBJECTID As String = "RISKOBJECTID"
        End Class
#End Region

    End Class
End Class
