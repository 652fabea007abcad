' Column names for the shape link list. DOCUMENT_INDEX, DIAGRAM_INDEX and DIAGRAMOBJECT_ID equal
' the literal names getShapeFromList reads to locate a shape, so their text has to stay the same.
Partial Public Class clsList

    '''-------------------------------------------------------------------------------------------------
    ''' <summary>ShapeLink List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/MainForm.vb(1351-1373))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class ShapeLinkList
        '''-------------------------------------------------------------------------------------------------
#Region "■ Column ■"
        '''-------------------------------------------------------------------------------------------------
        Public Class Column
            Public Const DOCUMENT_INDEX As String = "DOCUMENT_INDEX"
            Public Const DIAGRAM_INDEX As String = "DIAGRAM_INDEX"
            Public Const DIAGRAMOBJECT_ID As String = "DIAGRAMOBJECT_ID"
            Public Const DIAGRAM_ID As String = "DIAGRAM_ID"
            Public Const SHAPETYPE_ID As String = "SHAPETYPE_ID"
            Public Const SHAPETYPE_NAME As String = "SHAPETYPE_NAME"
            Public Const SHAPE_ID As String = "SHAPE_ID"
            Public Const SHAPENUMBER As String = "SHAPENUMBER"
            Public Const SHAPENUMBER_SORT As String = "SHAPENUMBER_SORT"
            ''' <summary>
            ''' The three LINK_ names appear only in this list; the other names carry the same text
            ''' as in ShapeList.Column.
            ''' </summary>
            Public Const LINK_TYPE As String = "LINK_TYPE"
            Public Const LINK_INDEX As String = "LINK_INDEX"
            Public Const LINK_INFO As String = "LINK_INFO"
            Public Const SHAPEDISPLAYORDER As String = "SHAPEDISPLAYORDER"
        End Class
#End Region
    End Class

End Class
