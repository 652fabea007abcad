''' <summary>
''' Wraps a drop-down list of diagram types and re-raises its selection change as
''' DiagramType_SelectedValueChanged, with this control as the sender. Call init first: it binds the
''' list to the parent form's diagram list and sets the localized label. After that,
''' selectTargetDigaramTypeRow reads the "bp_DiagramType" custom data of a diagram and selects the
''' item whose Id matches. If init is never called, or the parent form is not a cmpFormBase, the
''' list is empty and no selection can be made.
''' </summary>
Public Class uctDiagramTypeDDL
    Public Event DiagramType_SelectedValueChanged As EventHandler
    Private Sub ddlDiagramType_SelectedValueChanged(sender As Object, e As EventArgs) Handles ddlDiagramType.SelectedValueChanged
        RaiseEvent DiagramType_SelectedValueChanged(Me, EventArgs.Empty)
    End Sub

    '-------------------------------------------------------------------------------
    ' (Function) initialize 
    '
    ' <Argument>    none
    ' <Return>      void
    ' 
    '-------------------------------------------------------------------------------
    Public Sub init()
        ' The control gets its data only through a cmpFormBase parent; any other parent leaves the
        ' list unbound and the label unchanged.
        Dim l_frmParent As cmpFormBase
        l_frmParent = TryCast(Me.ParentForm, cmpFormBase)
        If l_frmParent IsNot Nothing Then
            With Me.ddlDiagramType
                .DisplayMember = "Name"
                .ValueMember = "Id"
                ' DisplayMember and ValueMember are set before DataSource, so the list binds
                ' directly to the "Name" and "Id" columns.
                .DataSource = clsDataTable2ADORecordset.reverse(l_frmParent.FLX_Parameter.getDiagramList)
            End With
            Me.lblDiagramType.Text = l_frmParent.FLX_Parameter.Localize.getValue("1010")
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' (Function) selectTargetDigaramTypeRow : Set BpDiagramType to Diagram Type
    '
    ' <Argument>    p_objDiagram : Current Diagram
    ' <Return>      Void
    ' 
    '-------------------------------------------------------------------------------
    Public Sub selectTargetDigaramTypeRow(Optional p_objDiagram As IGrafx3.Diagram = Nothing)
        ' The active diagram is the default; a diagram passed by the caller overrides it.
        Dim objDiagram As IGrafx3.Diagram = IGrafxApp.ActiveDiagram
        Dim l_strBpDiagramType As String
        Dim l_drvDiagramType As DataRowView
        Dim l_Form As cmpFormBase
        l_Form = TryCast(Me.ParentForm, cmpFormBase)
        If p_objDiagram IsNot Nothing Then
            objDiagram = p_objDiagram
        End If

        l_strBpDiagramType = l_Form.FLX_Parameter.getTargetCustomDataValue(objDiagram, "bp_DiagramType")

        ' Items are matched by Id compared as text, and the first match wins; with no match the
        ' current selection stays unchanged.
        For Each l_objItem As Object In Me.ddlDiagramType.Items
            l_drvDiagramType = TryCast(l_objItem, DataRowView)
            If (l_drvDiagramType IsNot Nothing) Then
                If (l_drvDiagramType("Id").ToString = l_strBpDiagramType) Then
                    ' Changing the selection here can fire SelectedValueChanged, which forwards
                    ' the control's own event.
                    Me.ddlDiagramType.SelectedItem = l_objItem
                    Exit For
                End If
            End If
        Next
    End Sub
End Class
