' Part of the host stand-in's parameter object: what the shape input forms call (jobs 1-4:
' frmBaseShapeItemIO, frmDiagramInfo, frmActivityInfo, frmIncidentInfo with frmCopyInfo,
' frmActivityMap and their sub-dialogs).
Partial Public Class HostParameter

    ''' <summary>The dictionary entry whose values the forms load; empty: they load the shape's own.</summary>
    Public Property DictionaryID As String = ""

    ''' <summary>Rows of the item table (tblItem) that pass the filter, in display order.</summary>
    Private Function ItemRecords(filter As String) As Object
        Return HostData.ToRecordset(Data.Rows("Item", filter, "DisplayOrder"))
    End Function

    ''' <summary>The tab pages (Type 9) of the target's shape type.</summary>
    Public Function getTabPageItems() As Object
        Return ItemRecords("ShapeId = '" & getTargetShapeType() & "' AND Type = '9'")
    End Function

    ''' <summary>The process info items (Type 15) of the target's shape type.</summary>
    Public Function getProcessInfoItems() As Object
        Return ItemRecords("ShapeId = '" & getTargetShapeType() & "' AND Type = '15'")
    End Function

    ''' <summary>The items whose parent is the item (shapeId, id).</summary>
    Public Function getItemsByParentId(shapeId As Object, id As Object) As Object
        Return ItemRecords("ParentItemShapeId = '" & CStr(shapeId) & "' AND ParentItemId = '" & CStr(id) & "'")
    End Function

    ''' <summary>The choices of the item (shapeId, itemId): table ItemList, in display order.</summary>
    Public Function getItemListByID(shapeId As Object, itemId As Object) As Object
        Return HostData.ToRecordset(Data.Rows("ItemList", "ShapeId = '" & CStr(shapeId) & "' AND ItemId = '" & CStr(itemId) & "'", "DispOrder"))
    End Function

    ''' <summary>"Me": the target; "AttachTo": the shape the target is attached to (its bp_AttachShapeID).</summary>
    Private Function RelatedObject(objectType As String) As Object
        If objectType <> "AttachTo" Then Return TargetIgrafxObj
        Dim shape = TryCast(TargetIgrafxObj, IGrafx.DiagramObject)
        Dim id As String = getCustomDataValue("bp_AttachShapeID")
        If shape Is Nothing OrElse id = "" Then Return Nothing
        Return shape.Diagram.Find(CInt(id))
    End Function

    Public Function getCustomDataValue(name As String, objectType As String) As String
        Dim obj = RelatedObject(objectType)
        Return If(obj Is Nothing, "", getTargetCustomDataValue(obj, name))
    End Function

    Public Function isEmptyCustomData(name As String) As Boolean
        Return getCustomDataValue(name) = ""
    End Function

    Public Function isDefineCustomData(name As String) As Boolean
        Return HostData.CustomDataOf(TargetIgrafxObj).ContainsKey(name)
    End Function

    ''' <summary>The target's value; where it has none, the value of its diagram (the higher level).</summary>
    Public Function inheritHighShapeValue(name As String) As String
        Dim value = getCustomDataValue(name)
        Return If(value <> "", value, getTargetCustomDataValue(TargetDiagram(), name))
    End Function

    ''' <summary>
    ''' Names of the target ("Me") or the shape it is attached to ("AttachTo"): "CanonicalName" is
    ''' diagram name/object name, "HighClassName" the name of its diagram; else the default.
    ''' </summary>
    Public Function getDiagramObjectName(kind As String, defaultName As String, objectType As String) As String
        Dim shape = TryCast(RelatedObject(objectType), IGrafx.DiagramObject)
        If shape Is Nothing Then Return defaultName
        Select Case kind
            Case "CanonicalName"
                Return shape.Diagram.Name & "/" & shape.ObjectName
            Case "HighClassName"
                Return shape.Diagram.Name
        End Select
        Return defaultName
    End Function

    ''' <summary>
    ''' Checks one item's value (a dictionary with the F_CHECK_* keys) against its input conditions
    ''' (space separated: 1 required, 2 digits, 4 letters and digits) and its length. Returns the
    ''' message text ("" when it passes) and shows it when F_CHECK_MESSAGE is set.
    ''' </summary>
    Public Function checkItemData(check As Object) As String
        Dim value As String = CStr(check(F_CHECK_ITEMVALUE))
        Dim length As String = CStr(check(F_CHECK_ITEMLENGTH))
        Dim code As String = ""
        For Each condition In CStr(check(F_CHECK_CHECKTYPE)).Split(" "c)
            If condition = "1" AndAlso value.Trim = "" Then code = "0101"
            If condition = "2" AndAlso Not value.All(AddressOf Char.IsDigit) Then code = "0102"
            If condition = "4" AndAlso Not value.All(AddressOf Char.IsLetterOrDigit) Then code = "0103"
            If code <> "" Then Exit For
        Next
        If code = "" AndAlso Val(length) > 0 AndAlso value.Length > Val(length) Then code = "0104"
        Return CheckMessage(code, CBool(check(F_CHECK_MESSAGE)), CStr(check(F_CHECK_ITEMNAME)), length)
    End Function

    ''' <summary>False, with the host's message, when another diagram already has that diagram ID.</summary>
    Public Function checkDuplicateDiagramID(id As String) As Boolean
        For Each doc As IGrafx3.Document In App.Documents
            For Each dia As IGrafx3.Diagram In doc.Diagrams
                If dia IsNot TargetDiagram() AndAlso getTargetCustomDataValue(dia, "bp_DiagramID") = id Then
                    Message.dspMessage("0105", {id, dia.Name})
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    ''' <summary>Shapes whose target risks (bp_trFlowN) point at the old diagram ID get the new one.</summary>
    Public Sub changeTargetRiskDiagramID(oldId As String, newId As String)
        For Each doc As IGrafx3.Document In App.Documents
            For Each dia As IGrafx3.Diagram In doc.Diagrams
                For Each o As IGrafx.DiagramObject In dia.DiagramObjects
                    For Each key In o.CustomData.Keys.Where(Function(k) k.StartsWith("bp_trFlow") AndAlso o.CustomData(k) = oldId).ToList()
                        o.CustomData(key) = newId
                    Next
                Next
            Next
        Next
    End Sub

    ''' <summary>The shapes of the target's diagram that are attached to the target (bp_AttachShapeID).</summary>
    Public Function getAttachIncidentList() As Object
        Dim dt As New DataTable
        For Each c In {"DIAGRAMOBJECT_ID", "SHAPETYPE_ID", "SHAPETYPE_NAME", "SHAPENUMBER", "SHAPENAME", "SHAPEDETAIL"}
            dt.Columns.Add(c, GetType(String))
        Next
        For Each o As IGrafx.DiagramObject In TargetDiagram().DiagramObjects
            If getTargetCustomDataValue(o, "bp_AttachShapeID") = CStr(getTargetShapeID()) Then
                Dim type = ShapeTypeOf(o)
                Dim shapeRows = Data.Rows("Shape", "Id = '" & type & "'")
                dt.Rows.Add(CStr(o.ID), CStr(type), If(shapeRows.Rows.Count = 0, "", CStr(shapeRows.Rows(0)("ListDispName"))),
                            getTargetCustomDataValue(o, "bp_ShapeNumber"), getTargetCustomDataValue(o, "bp_ShapeName"),
                            getTargetCustomDataValue(o, "bp_ShapeDetail"))
            End If
        Next
        Return HostData.ToRecordset(dt)
    End Function

    ''' <summary>
    ''' The shapes of the open documents that name the target as a target risk (bp_trFlowN = its
    ''' diagram's ID, bp_trRiskN = its ID). Columns by position: 0 document index, 1 diagram index,
    ''' 2 object ID, 3 diagram, 4 shape.
    ''' </summary>
    Public Function getTargetSourceShapeListRec() As Object
        Dim dt As New DataTable
        For Each c In {"0", "1", "2", "3", "4"}
            dt.Columns.Add(c, GetType(String))
        Next
        Dim diagramId = getTargetCustomDataValue(TargetDiagram(), "bp_DiagramID")
        For docIndex = 1 To App.Documents.Count
            Dim doc = App.Documents(docIndex)
            For diaIndex = 1 To doc.Diagrams.Count
                Dim dia = doc.Diagrams(diaIndex)
                For Each o As IGrafx.DiagramObject In dia.DiagramObjects
                    Dim i = 1
                    Do While o.CustomData.ContainsKey("bp_trFlow" & i)
                        If o.CustomData("bp_trFlow" & i) = diagramId AndAlso getTargetCustomDataValue(o, "bp_trRisk" & i) = CStr(getTargetShapeID()) Then
                            dt.Rows.Add(CStr(docIndex), CStr(diaIndex), CStr(o.ID), getTargetCustomDataValue(dia, "bp_DiagramID") & "  " & dia.Name,
                                        getTargetCustomDataValue(o, "bp_ShapeNumber") & "  " & getTargetCustomDataValue(o, "bp_ShapeName"))
                            Exit Do
                        End If
                        i += 1
                    Loop
                Next
            Next
        Next
        Return HostData.ToRecordset(dt)
    End Function

    ''' <summary>The shape with that object ID on the diagram with that diagram ID (bp_DiagramID).</summary>
    Public Function getPCDiagramObjectFromID(diagramId As String, objectId As String) As Object
        For Each doc As IGrafx3.Document In App.Documents
            For Each dia As IGrafx3.Diagram In doc.Diagrams
                If getTargetCustomDataValue(dia, "bp_DiagramID") = diagramId Then Return dia.Find(CInt(objectId))
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>A diagram of the add-in: it carries the add-in's shape type.</summary>
    Public Function isBPMPlusDocument(dia As IGrafx3.Diagram) As Boolean
        Return getTargetCustomDataValue(dia, "bp_ShapeTypeID") <> ""
    End Function

    ''' <summary>The risk shapes (shape type 7) of the open documents, by their ObjectName (column Name).</summary>
    Public Function getRiskShapeInfo() As Object
        Dim dt As New DataTable
        dt.Columns.Add("Name", GetType(String))
        For Each doc As IGrafx3.Document In App.Documents
            For Each dia As IGrafx3.Diagram In doc.Diagrams
                For Each o As IGrafx.DiagramObject In dia.DiagramObjects
                    If ShapeTypeOf(o) = 7 Then dt.Rows.Add(o.ObjectName)
                Next
            Next
        Next
        Return HostData.ToRecordset(dt)
    End Function

    ''' <summary>What a risk shape says: its name.</summary>
    Public Function getRiskInfo(risk As IGrafx.DiagramObject) As String
        Return getTargetCustomDataValue(risk, "bp_ShapeName")
    End Function

    ''' <summary>The number and name of the activity a shape is attached to (bp_AttachShapeID).</summary>
    Public Function getAttachActivityInfo(shape As IGrafx.DiagramObject) As String
        Dim id = getTargetCustomDataValue(shape, "bp_AttachShapeID")
        Dim activity = If(id = "", Nothing, shape.Diagram.Find(CInt(id)))
        If activity Is Nothing Then Return ""
        Return getTargetCustomDataValue(activity, "bp_ShapeNumber") & " " & getTargetCustomDataValue(activity, "bp_ShapeName")
    End Function

    ' Names in the document's save info (property list DocumentSaveInfo of its first diagram).
    Public ReadOnly Property F_PROP_ITEM_DETAIL_VERSION_NO As String = "DetailVersionNo"
    Public ReadOnly Property F_PROP_ITEM_DIST_CREATEDATE As String = "DistCreateDate"

    ''' <summary>What the host saved into the target's document: its property list DocumentSaveInfo.</summary>
    Public Function getDocumentSaveInfo(name As String) As String
        Dim lists = TargetDiagram().Document.Diagrams(1).PropertyLists
        If Not lists.ContainsKey("DocumentSaveInfo") OrElse Not lists("DocumentSaveInfo").ItemExists(name) Then Return ""
        Return CStr(lists("DocumentSaveInfo")(name).Value)
    End Function

End Class
