' Column names for the consistency-check list. DOCUMENT_INDEX, DIAGRAM_INDEX and DIAGRAMOBJECT_ID
' equal the literal names getShapeFromList reads to locate a shape, so their text has to stay the
' same. The remaining names describe the diagram, the shape and its check result.
Partial Public Class clsList

    '''-------------------------------------------------------------------------------------------------
    ''' <summary>Check Consistency List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/MainForm.vb(1603-1622))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class CheckConsistencyList
        '''-------------------------------------------------------------------------------------------------
#Region "■ Column ■"
        '''-------------------------------------------------------------------------------------------------
        Public Class Column
            Public Const DOCUMENT_INDEX As String = "DOCUMENT_INDEX"
            Public Const DIAGRAM_INDEX As String = "DIAGRAM_INDEX"
            Public Const DIAGRAMOBJECT_ID As String = "DIAGRAMOBJECT_ID"
            ''' <summary>
            ''' DIAGRAM_TYPE and the two SHAPE_DIAGRAM names appear in no other column set here.
            ''' </summary>
            Public Const DIAGRAM_TYPE As String = "DIAGRAM_TYPE"
            Public Const DIAGRAM_ID As String = "DIAGRAM_ID"
            Public Const SHAPE_DIAGRAM_USETYPE As String = "SHAPE_DIAGRAM_USETYPE"
            Public Const SHAPE_DIAGRAM_TYPE As String = "SHAPE_DIAGRAM_TYPE"
            Public Const SHAPETYPE_ID As String = "SHAPETYPE_ID"
            Public Const SHAPE_ID As String = "SHAPE_ID"
            Public Const SHAPENUMBER As String = "SHAPENUMBER"
            Public Const SHAPENUMBER_SORT As String = "SHAPENUMBER_SORT"
            Public Const SHAPENAME As String = "SHAPENAME"
            Public Const ERRORINFO As String = "ERRORINFO"
        End Class
#End Region
    End Class

End Class
