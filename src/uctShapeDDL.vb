' Shows a localized label and a shape drop-down whose rows come from the host cmpFormBase's
' FLX_Parameter, and re-raises selection changes as Shape_SelectedValueChanged. The host form's
' type decides which shape query fills the list. Both init and refreshList need the control placed
' on a cmpFormBase first.
Imports System.Windows.Forms

Public Class uctShapeDDL
    Public Event Shape_SelectedValueChanged As EventHandler
    ''' <summary>
    ''' This is read again from ParentForm on every use, and the setter discards its value.
    ''' </summary>
    Private Property ParentBaseForm As cmpFormBase
        Get
            Return TryCast(Me.ParentForm, cmpFormBase)
        End Get
        Set(ByVal value As cmpFormBase)

        End Set
    End Property
    Public Sub init()

        Me.lblShape.Text = Me.ParentBaseForm.FLX_Parameter.Localize.getValue("1043")
    End Sub
    ''' <summary>
    ''' Rebinds the list and then clears its selection, so callers always start from no chosen
    ''' shape.
    ''' </summary>
    Public Sub refreshList(Optional ByVal p_blAddAll As Boolean = True)
        Dim lc_objData As DataTable = Nothing
        Dim lc_objBS As New BindingSource

        '20150115 Modify Start
        Select Case True
            ' The first matching form type wins; any other host leaves lc_objData as Nothing, so
            ' the earlier binding stays.
            Case TypeOf (Me.ParentForm) Is frmShapeList
                lc_objData = clsDataTable2ADORecordset.reverse(Me.ParentBaseForm.FLX_Parameter.getShapes4frmShapeList)
            Case TypeOf (Me.ParentForm) Is frmShapeLinkList
                lc_objData = clsDataTable2ADORecordset.reverse(Me.ParentBaseForm.FLX_Parameter.getShapes4frmLinkList)
            Case TypeOf (Me.ParentForm) Is frmOutputReport
                Dim lc_frmOutputReport As frmOutputReport = TryCast(Me.ParentForm, frmOutputReport)
                Dim lc_DiagramType As String = ""
                ' With no diagram type chosen, an empty string is passed to the query.
                If lc_frmOutputReport.uctDiagramTypeDDL.ddlDiagramType.SelectedItem IsNot Nothing Then
                    lc_DiagramType = lc_frmOutputReport.uctDiagramTypeDDL.ddlDiagramType.SelectedValue
                End If
                lc_objData = clsDataTable2ADORecordset.reverse( _
                                Me.ParentBaseForm.FLX_Parameter.getShapes4frmOutputReport(lc_DiagramType))

        End Select

        '20150115 Modify End
        If Not lc_objData Is Nothing Then
            ' A table without columns is not bound at all.
            If lc_objData.Columns.Count > 0 Then
                If p_blAddAll = True Then
                    ' Only ListDispName is set, so this extra row has no Id. For example, three
                    ' shapes give four entries, with this row at index 0.
                    Dim dtr As DataRow = lc_objData.NewRow
                    dtr.Item("ListDispName") = Me.ParentBaseForm.FLX_Parameter.Localize.getValue("2005")
                    lc_objData.Rows.InsertAt(dtr, 0)
                End If
                Me.ddlShape.DisplayMember = "ListDispName"
                Me.ddlShape.ValueMember = "Id"
                lc_objBS.DataSource = lc_objData
                Me.ddlShape.DataSource = lc_objBS
            End If
        End If
        ' This runs even when nothing was bound, and it leaves no item selected after binding.
        Me.ddlShape.SelectedIndex = -1

    End Sub

    Private Sub ddlShape_SelectedValueChanged(sender As Object, e As EventArgs) Handles ddlShape.SelectedValueChanged
        RaiseEvent Shape_SelectedValueChanged(Me, EventArgs.Empty)
    End Sub
End Class
