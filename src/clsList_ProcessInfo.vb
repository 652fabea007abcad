' Adds two bookkeeping columns to a process sheet table: initSpecialColumn appends ItemLevel and
' RegistFlag and fills each existing row with its 1-based position and False.
Imports System.Data

Partial Public Class clsList
    '''-------------------------------------------------------------------------------------------------
    ''' <summary>Process Info List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/frmProcessInfo.vb(506-519))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class ProcessInfo
        '''-------------------------------------------------------------------------------------------------
        ''' <summary>
        ''' プロセスのシートリストに列を追加する
        ''' </summary>
        '''-------------------------------------------------------------------------------------------------
        Public Shared Sub initSpecialColumn(ByVal p_dtProcessInfo As DataTable)
            ' Numbering follows Rows order, so the first row gets ItemLevel 1 and the third gets
            ' 3. Rows added later keep DBNull in both columns.
            Dim intRow As Integer = 0

            ' A second call on the same table throws DuplicateNameException, because the columns
            ' already exist.
            p_dtProcessInfo.Columns.Add(Column.ItemLevel, Type.GetType("System.Int32"))
            p_dtProcessInfo.Columns.Add(Column.RegistFlag, Type.GetType("System.Boolean"))

            For Each rowCheck As DataRow In p_dtProcessInfo.Rows
                intRow = intRow + 1
                rowCheck.Item(Column.ItemLevel) = intRow
                rowCheck.Item(Column.RegistFlag) = False
            Next
        End Sub

#Region " 列定数定義 "
        Class Column
            Public Const ItemLevel As String = "ItemLevel"
            Public Const RegistFlag As String = "RegistFlag"
        End Class
#End Region
    End Class
End Class
