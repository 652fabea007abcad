' Part of the host stand-in: the members of the host's parameter object (FLX_Parameter) that the
' shape list, shape link list and consistency check list call (jobs 7-9).
Partial Public Class HostParameter

    ''' <summary>Each diagram (object ID 0) and shape of the open documents: {document index, diagram index, object}.</summary>
    Private Iterator Function DocumentObjects() As IEnumerable(Of Object())
        For d = 1 To App.Documents.Count
            For i = 1 To App.Documents(d).Diagrams.Count
                Dim dia = App.Documents(d).Diagrams(i)
                Yield {d, i, dia}
                For Each o As IGrafx.DiagramObject In dia.DiagramObjects
                    Yield {d, i, o}
                Next
            Next
        Next
    End Function

    ''' <summary>The columns that locate and name a listed object (clsList.*.Column), and the extra ones.</summary>
    Private Shared Function ObjectTable(ParamArray extra As String()) As DataTable
        Dim dt As New DataTable
        For Each c In {"DOCUMENT_INDEX", "DIAGRAM_INDEX", "DIAGRAMOBJECT_ID"}
            dt.Columns.Add(c, GetType(Integer))
        Next
        For Each c In {"DIAGRAM_ID", "SHAPETYPE_ID", "SHAPETYPE_NAME", "SHAPE_ID", "SHAPENUMBER", "SHAPENAME"}.Concat(extra)
            dt.Columns.Add(c, GetType(String))
        Next
        Return dt
    End Function

    ''' <summary>Adds the row of one diagram or shape: its indexes, diagram ID, shape type, number and name.</summary>
    Private Function AddObjectRow(dt As DataTable, o As Object()) As DataRow
        Dim dia = App.Documents(CInt(o(0))).Diagrams(CInt(o(1)))
        Dim shape = TryCast(o(2), IGrafx.DiagramObject)
        Dim typeId = ShapeTypeOf(o(2))
        Dim shapeRows = Data("Shape").Select("ShapeTypeId = '" & typeId & "'")
        Dim r = dt.NewRow()
        r("DOCUMENT_INDEX") = o(0)
        r("DIAGRAM_INDEX") = o(1)
        r("DIAGRAMOBJECT_ID") = If(shape Is Nothing, 0, shape.ID)
        r("DIAGRAM_ID") = getTargetCustomDataValue(dia, "bp_DiagramID")
        r("SHAPETYPE_ID") = typeId
        If shapeRows.Length > 0 Then
            r("SHAPETYPE_NAME") = shapeRows(0)("ListDispName")
            r("SHAPE_ID") = shapeRows(0)("Id")
        End If
        r("SHAPENUMBER") = getTargetCustomDataValue(o(2), "bp_ShapeNumber")
        r("SHAPENAME") = If(shape Is Nothing, dia.Name, getTargetCustomDataValue(shape, "bp_ShapeName"))
        dt.Rows.Add(r)
        Return r
    End Function

    ''' <summary>
    ''' The shape types to choose from in the shape list; DiagramTypeId is the active diagram's type
    ''' where the shape table has none.
    ''' </summary>
    Public Function getShapes4frmShapeList() As Object
        Dim dt = Data.Rows("Shape", "", "DisplayOrder")
        If Not dt.Columns.Contains("DiagramTypeId") Then dt.Columns.Add("DiagramTypeId", GetType(String), "'" & Enviroment.DiagramType.Replace("'", "''") & "'")
        Return HostData.ToRecordset(dt)
    End Function

    ''' <summary>The shape types to choose from in the shape link list.</summary>
    Public Function getShapes4frmLinkList() As Object
        Return getShapes4List()
    End Function

    ''' <summary>
    ''' The items of a shape type that hold a value (a custom data name), to query the shape list on
    ''' (table Item); FormalDispName is the DispName where the table has no formal name.
    ''' </summary>
    Public Function getQueryItemRec(diagramType As String, shapeTypeId As String, shapeName As String) As Object
        Dim dt = Data.Rows("Item", "ShapeId = '" & shapeTypeId.Replace("'", "''") & "' AND CustomDataName <> ''", "DisplayOrder")
        If Not dt.Columns.Contains("FormalDispName") Then dt.Columns.Add("FormalDispName", GetType(String), "DispName")
        Return HostData.ToRecordset(dt)
    End Function

    ''' <summary>
    ''' The diagrams and shapes of the open documents. With an item's custom data name, only those
    ''' whose value of that item equals the given value.
    ''' </summary>
    Public Function getShapeListRec(itemName As String, itemValue As String) As Object
        Dim dt = ObjectTable("SHAPEDETAIL")
        Dim isItem = Data("Item").Select("CustomDataName = '" & itemName.Replace("'", "''") & "'").Length > 0
        For Each o In DocumentObjects()
            If isItem AndAlso getTargetCustomDataValue(o(2), itemName) <> itemValue Then Continue For
            Dim r = AddObjectRow(dt, o)
            r("SHAPEDETAIL") = r("SHAPENAME")
        Next
        Return HostData.ToRecordset(dt)
    End Function

    ''' <summary>Every link of every shape, with the link's index on its shape and its description.</summary>
    Public Function getShapeLinkListRec() As Object
        Dim dt = ObjectTable("LINK_INFO")
        dt.Columns.Add("LINK_INDEX", GetType(Integer))
        For Each o In DocumentObjects()
            Dim shape = TryCast(o(2), IGrafx.DiagramObject)
            If shape Is Nothing Then Continue For
            For k = 1 To shape.Links.Count
                Dim r = AddObjectRow(dt, o)
                r("LINK_INDEX") = k
                r("LINK_INFO") = shape.Links(k).Description
            Next
        Next
        Return HostData.ToRecordset(dt)
    End Function

    Public Function getLink(shape As IGrafx.DiagramObject, index As Integer) As IGrafx.Link
        Return shape.Links(index)
    End Function

    ''' <summary>Opens a link's target: the host opens the file or page (recorded in Handed).</summary>
    Public Sub execLink(shape As IGrafx.DiagramObject, index As Integer)
        Handed.Add("execLink: " & shape.ObjectName & " -> " & getLink(shape, index).Target)
    End Sub

    Private _checkErrors As DataTable
    ''' <summary>The data errors that the last consistency check found (the check runs if none has).</summary>
    Public Function CheckErrorRec() As Object
        If _checkErrors Is Nothing Then reCheckConsistency()
        Return HostData.ToRecordset(_checkErrors)
    End Function

    ''' <summary>
    ''' Checks the shapes' numbers: each shape has one, and no earlier shape of the same type in the
    ''' same diagram has the same. True when the data has no error.
    ''' </summary>
    Public Function reCheckConsistency() As Boolean
        _checkErrors = ObjectTable("ERRORINFO")
        Dim numbers As New HashSet(Of String)
        For Each o In DocumentObjects()
            If Not TypeOf o(2) Is IGrafx.DiagramObject Then Continue For
            Dim number = getTargetCustomDataValue(o(2), "bp_ShapeNumber")
            Dim errorInfo = ""
            If number = "" Then
                errorInfo = "The shape number is not entered"
            ElseIf Not numbers.Add(o(0) & "/" & o(1) & "/" & ShapeTypeOf(o(2)) & "/" & number) Then
                errorInfo = "Shape number " & number & " is used twice"
            End If
            If errorInfo = "" Then Continue For
            ' This list names the shape by its type, as the other lists' Shape column does.
            Dim r = AddObjectRow(_checkErrors, o)
            r("SHAPENAME") = r("SHAPETYPE_NAME")
            r("ERRORINFO") = errorInfo
        Next
        Return _checkErrors.Rows.Count = 0
    End Function

End Class
