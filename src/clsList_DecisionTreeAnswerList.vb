Imports System.Data
Imports System.Windows.Forms

Partial Public Class clsList

    '''-------------------------------------------------------------------------------------------------
    ''' <summary>DecisionTree Answer List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/frmBaseShapeItemIO.vb(565-594))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class DecisionTreeAnswerList
        ''' <summary>
        ''' Adds the QuestionOrderNo and Answer columns to the given table. The table must not
        ''' already have them, since DataTable rejects duplicate column names.
        ''' </summary>
        Public Shared Sub setListData(ByVal p_dgvList As DataGridView,
                                      ByVal p_dtDataTable As DataTable,
                                      ByVal p_strQuestionOrderID As String,
                                      ByVal p_strDispYes As String,
                                      ByVal p_strDispNo As String)

            Dim bdsList As New BindingSource
            Dim intNum As Integer = 1
            Dim strAns As String = ""
            p_dtDataTable.Columns.Add("QuestionOrderNo")
            p_dtDataTable.Columns.Add("Answer")

            For Each rowData As DataRow In p_dtDataTable.Rows

                ' The answer digit sits in p_strQuestionOrderID two places past the length of the
                ' row's QuestionOrderID. For example, row ID "12" reads position 4. "1" shows the
                ' Yes text, "2" shows the No text and anything else, or none, shows no answer.
                Dim strYesNo As String = Mid(p_strQuestionOrderID, Len(rowData("QuestionOrderID")) + 2, 1)

                Select Case strYesNo
                    Case "1"
                        strAns = p_strDispYes
                    Case "2"
                        strAns = p_strDispNo
                    Case Else
                        strAns = ""
                End Select

                ' QuestionOrderNo numbers the rows 1, 2, 3 in table order.
                rowData("QuestionOrderNo") = intNum
                rowData("Answer") = strAns
                intNum = intNum + 1

            Next rowData

            bdsList.DataSource = p_dtDataTable
            p_dgvList.DataSource = bdsList

        End Sub
    End Class
End Class
