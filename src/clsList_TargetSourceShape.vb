Partial Public Class clsList
    '''-------------------------------------------------------------------------------------------------
    ''' <summary>TargetSourceShape List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/PatternLine/frmAttachDefaultTargetSetting.vb(30-40))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class TargetSourceShape

#Region "■ 列定数定義 ■"

        ''' <summary>
        ''' Positional column names "0" to "4". getShapeFromList reads the first three for
        ''' dgvTargetSourceList.
        ''' </summary>
        Public Class Column

            ''' <summary>
            ''' Each value is a column index written as text, from "0" for the document index up to
            ''' "4" for the control display value, so the constants name positions rather than
            ''' headers.
            ''' </summary>
            Public Const F_COLUMN_TARGETCONTROL_DOCUMENT_INDEX As String = "0"
            Public Const F_COLUMN_TARGETCONTROL_DIAGRAM_INDEX As String = "1"
            Public Const F_COLUMN_TARGETCONTROL_DIAGRAMOBJECT_ID As String = "2"
            ''' <summary>
            ''' Columns "3" and "4" carry display text for the diagram and the control, next to the
            ''' index and id values in "0" to "2".
            ''' </summary>
            Public Const F_COLUMN_TARGETCONTROL_DIAGRAM_DISP As String = "3"
            Public Const F_COLUMN_TARGETCONTROL_CONTROL_DISP As String = "4"

        End Class

#End Region

    End Class
End Class
