' Column names for the shape list. DOCUMENT_INDEX, DIAGRAM_INDEX and DIAGRAMOBJECT_ID equal the
' literal names getShapeFromList reads to find a row's document, diagram and object.
' AttachIncidentList, ShapeLinkList and CheckConsistencyList use the same text for the fields they
' share with this list.
Partial Public Class clsList
    '''-------------------------------------------------------------------------------------------------
    ''' <summary>Shape List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/MainForm.vb(451-456))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class ShapeList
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
            Public Const SHAPENAME As String = "SHAPENAME"
            Public Const SHAPEDETAIL As String = "SHAPEDETAIL"
            Public Const SHAPEDISPLAYORDER As String = "SHAPEDISPLAYORDER"
            ''' <summary>
            ''' IGX_SHAPENUMBER is a separate column from SHAPENUMBER and SHAPENUMBER_SORT.
            ''' </summary>
            Public Const IGX_SHAPENUMBER As String = "IGX_SHAPENUMBER"
            ''' <summary>
            ''' Same text as PatternNameList.column.PatternLineCheck.
            ''' </summary>
            Public Const PatternLineCheck As String = "PatternLineCheck"
        End Class
#End Region
    End Class
End Class
