' Builds the table of copyable values shown in the copy dialog. getDataTableCopyPropInfo walks the
' form's TargetControlKeys in order and looks up each control in TargetControls. For a visible,
' usable text box whose Tag is a DataRow from a table with a CustomDataName column, it adds an
' unchecked row. That row holds the key and the custom data value read through the form's
' parameter object. Column names the three result columns.
Imports System.Data

Partial Public Class clsList
    '''-------------------------------------------------------------------------------------------------
    ''' <summary>CopyProp List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/clsInputFormFunction.vb(241-274))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class CopyProp

        Public Shared Function getDataTableCopyPropInfo(ByVal p_frmCopyInfo As frmCopyInfo) As DataTable

            Dim objDtCopysInfo As DataTable = New DataTable
            Dim objRowCopy As DataRow
            Dim objControl As Windows.Forms.Control
            Dim strKey As String

            objDtCopysInfo.Columns.Add(Column.CHECKED, GetType(Boolean))
            objDtCopysInfo.Columns.Add(Column.COPYITEMNAME, GetType(String))
            objDtCopysInfo.Columns.Add(Column.COPYITEMVALUE, GetType(String))

            ' 対象コントロールの数だけループする。
            With p_frmCopyInfo
                ' TargetControlKeys is read from index 1 up to Count, so an empty key set gives an
                ' empty table.
                For intRow = 1 To .TargetControlKeys.Count

                    strKey = .TargetControlKeys.Item(intRow).ToString

                    ' A key with no control, or with a non-Control value, gives Nothing. Nothing
                    ' fails the TextBox test below and is skipped.
                    objControl = TryCast(.TargetControls(strKey), Windows.Forms.Control)

                    If TypeOf (objControl) Is Windows.Forms.TextBox Then

                        Dim objTextBox As Windows.Forms.TextBox = TryCast(objControl, Windows.Forms.TextBox)
                        Dim drText As DataRow = TryCast(objTextBox.Tag, DataRow)

                        ' Text boxes without a DataRow in Tag are not copy targets.
                        If Not (drText Is Nothing) Then
                            ' Visible is False while the form or any parent is hidden, so such
                            ' boxes are left out. The input form below this dialog is already
                            ' disabled for the modal dialog, so only a box disabled on an enabled
                            ' form is left out as disabled.
                            If (objTextBox.Enabled = True Or objTextBox.FindForm.Enabled = False) And objTextBox.Visible = True Then
                                ' Only rows whose table has a CustomDataName column are copied.
                                ' That column's text names the custom data read with the
                                ' "AttachTo" argument, and the key becomes the item name.
                                If drText.Table.Columns.Contains("CustomDataName") Then
                                    objRowCopy = objDtCopysInfo.NewRow
                                    objRowCopy.Item(Column.CHECKED) = False
                                    objRowCopy.Item(Column.COPYITEMNAME) = strKey
                                    objRowCopy.Item(Column.COPYITEMVALUE) = p_frmCopyInfo.FLX_Parameter.getCustomDataValue(drText.Item("CustomDataName").ToString, "AttachTo")
                                    objDtCopysInfo.Rows.Add(objRowCopy)
                                End If
                            End If
                        End If

                    End If

                Next
            End With

            Return objDtCopysInfo

        End Function


#Region " 列定数定義"
        Class Column
            Public Const CHECKED As String = "CHECKED"
            Public Const COPYITEMNAME As String = "COPYITEMNAME"
            Public Const COPYITEMVALUE As String = "COPYITEMVALUE"
        End Class
#End Region

    End Class
End Class
