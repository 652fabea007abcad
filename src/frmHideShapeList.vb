''' <summary>
''' The shape types whose shapes are hidden in the diagram: the candidates are the shape types
''' listed in System setting TargetSettingCode, the registered ones are kept in the target's custom
''' data CustomDataName.
''' </summary>
Public Class frmHideShapeList

    ''' <summary>
    ''' Overridden by frmDictionaryRefreshSkipShapeList, so both lists share this load and save
    ''' logic; init and cmdOk_Click take the setting and the custom data name only from these two
    ''' properties.
    ''' </summary>
    Protected Overridable ReadOnly Property CustomDataName As String = "bp_HideShapeID"
    Protected Overridable ReadOnly Property TargetSettingCode As String = "HIDESHAPE_TARGET"

    Private Sub frmHideShapeList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call init()
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        ' When the document is locked, OK closes without writing, which matches the read-only grid
        ' that init sets up.
        If FLX_Parameter.getIsLocked = False Then
            FLX_Parameter.setCustomDataValue(CustomDataName, getCheckedShapeIDs())
        End If
        Me.Close()
    End Sub

    Private Sub init()
        With Me.dgvShapeList
            .ReadOnly = FLX_Parameter.getIsLocked
            Me.dgvcChecked.ReadOnly = .ReadOnly
            Me.dgvcChecked.DataPropertyName = clsList.HideShape.Column.CHECKED
            Me.dgvcShapeNameLst.DataPropertyName = clsList.HideShape.Column.SHAPENAME
        End With
        Me.dgvcShapeNameLst.HeaderText = FLX_Parameter.Localize.getValue("1002")
        Me.cmdOk.Text = FLX_Parameter.Localize.getValue("1100")
        Me.cmdCancel.Text = FLX_Parameter.Localize.getValue("1101")
        ' The setting holds the candidate shape type IDs joined by F_DELIM_STRINGS.
        Dim strTargetShapeIds() As String = Split(FLX_Parameter.System.getValue(TargetSettingCode), FLX_Parameter.F_DELIM_STRINGS)
        Dim dt As DataTable = clsList.HideShape.getDataTableFromShapeInfo(clsDataTable2ADORecordset.reverse(FLX_Parameter.getShapes4List), strTargetShapeIds)
        ' A row is checked only when its SHAPEID text exactly matches a stored entry: stored "3"
        ' and "7" check the rows with IDs 3 and 7.
        Dim strCheckedShapeIds() As String = Split(FLX_Parameter.getCustomDataValue(CustomDataName), FLX_Parameter.F_DELIM_STRINGS)
        For Each r As DataRow In dt.Rows
            r(clsList.HideShape.Column.CHECKED) = strCheckedShapeIds.Contains(r(clsList.HideShape.Column.SHAPEID).ToString)
        Next
        Me.dgvShapeList.DataSource = clsFormControl.DataSource.getBindingSource(dt)
    End Sub

    ''' <summary>The checked rows' shape IDs, joined by the host's delimiter.</summary>
    Private Function getCheckedShapeIDs() As String
        ' EndEdit commits a checkbox still in edit, so a click that was never committed still
        ' reaches the DataRowView read below.
        Me.dgvShapeList.EndEdit()
        Dim strIds As New List(Of String)
        For Each row As DataGridViewRow In Me.dgvShapeList.Rows
            ' Rows without a bound DataRowView are skipped.
            Dim drv As DataRowView = TryCast(row.DataBoundItem, DataRowView)
            If drv IsNot Nothing AndAlso CBool(drv(clsList.HideShape.Column.CHECKED)) Then
                strIds.Add(drv(clsList.HideShape.Column.SHAPEID).ToString)
            End If
        Next
        ' Uses the same delimiter that init splits on, so the saved list reads back the same way.
        Return String.Join(CStr(FLX_Parameter.F_DELIM_STRINGS), strIds)
    End Function

End Class
