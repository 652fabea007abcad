' Binds the attach-incident grid to the attach-incident data held by a form's parameter object.
' setList takes that list, passes it through clsDataTable2ADORecordset.reverse, wraps it with
' getBindingSource from clsFormControl.DataSource and assigns it as the grid's DataSource. Column
' names the fields of those rows.
Imports System.Data
Imports System.Windows.Forms
Imports BrideNo.clsFormControl.DataSource


Partial Public Class clsList

    '''-------------------------------------------------------------------------------------------------
    ''' <summary>Attach Incident List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/MainForm.vb(1453-1465))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class AttachIncidentList


#Region "■ set list ■"


        ''' <summary>
        ''' Each call replaces the grid's DataSource, so the grid shows whatever
        ''' getAttachIncidentList returns at that moment.
        ''' </summary>
        Public Shared Sub setList(ByVal p_frmActivity As cmpFormBase, ByVal p_dgvList As cmpDataGridView4List)

            p_dgvList.DataSource = getBindingSource(clsDataTable2ADORecordset.reverse(p_frmActivity.FLX_Parameter.getAttachIncidentList()))

        End Sub
#End Region

        ''' <summary>
        ''' Column names for attach-incident rows. Those shared with ShapeList.Column carry the same
        ''' text, such as DIAGRAMOBJECT_ID and SHAPENAME.
        ''' </summary>
        Public Class Column

            Public Const F_SHAPE_COLUMN_DIAGRAMOBJECT_ID As String = "DIAGRAMOBJECT_ID"
            Public Const F_SHAPE_COLUMN_DIAGRAM_ID As String = "DIAGRAM_ID"
            Public Const F_SHAPE_COLUMN_SHAPETYPE_ID As String = "SHAPETYPE_ID"
            Public Const F_SHAPE_COLUMN_SHAPETYPE_NAME As String = "SHAPETYPE_NAME"
            Public Const F_SHAPE_COLUMN_SHAPE_ID As String = "SHAPE_ID"
            Public Const F_SHAPE_COLUMN_SHAPENUMBER As String = "SHAPENUMBER"
            Public Const F_SHAPE_COLUMN_SHAPENUMBER_SORT As String = "SHAPENUMBER_SORT"
            Public Const F_SHAPE_COLUMN_SHAPENAME As String = "SHAPENAME"
            Public Const F_SHAPE_COLUMN_SHAPEDETAIL As String = "SHAPEDETAIL"
            Public Const F_SHAPE_COLUMN_SHAPEDISPLAYORDER As String = "SHAPEDISPLAYORDER"

        End Class
    End Class
End Class
