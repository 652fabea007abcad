' Part of the host stand-in: the host's tables and its sample document, read from HostData.xml.
''' <summary>The host's tables (items, shape types, texts, ...) and the sample document.</summary>
Public Class HostData
    Public ReadOnly Property Tables As New DataSet

    Public Sub New(path As String)
        Tables.ReadXml(path)
    End Sub

    ''' <summary>The rows of a table; none where the data file has no such table.</summary>
    Public Function AllRows(name As String) As DataRowCollection
        If Table(name) Is Nothing Then Return New DataTable().Rows
        Return Table(name).Rows
    End Function

    Default Public ReadOnly Property Table(name As String) As DataTable
        Get
            Return Tables.Tables(name)
        End Get
    End Property

    ''' <summary>Builds the documents, diagrams, shapes, custom data, links and property lists.</summary>
    Public Function OpenDocuments() As IGrafx.Application
        Dim app As New IGrafx.Application
        For Each r As DataRow In AllRows("Font")
            app.FontNames.Add(CStr(r("Name")))
        Next
        For Each r As DataRow In AllRows("DocDocument")
            app.Documents.Add(New IGrafx3.Document With {.Name = CStr(r("Name")), .Locked = CBool(r("Locked"))})
        Next
        For Each r As DataRow In AllRows("DocDiagram")
            Dim doc = app.Documents(CInt(r("Document")))
            Dim dia = doc.Diagrams.Add(New IGrafx3.Diagram With {.Name = CStr(r("Name")), .Document = doc})
            If app.ActiveDiagram Is Nothing Then app.ActiveDiagram = dia
        Next
        For Each r As DataRow In AllRows("DocShape")
            Dim dia = DiagramOf(app, r)
            dia.DiagramObjects.Add(New IGrafx.DiagramObject With {.ID = CInt(r("ID")), .ObjectName = CStr(r("ObjectName")), .Diagram = dia})
        Next
        For Each r As DataRow In AllRows("DocCustomData")
            CustomDataOf(ObjectOf(app, r))(CStr(r("Name"))) = If(r.IsNull("Value"), "", CStr(r("Value")))
        Next
        For Each r As DataRow In AllRows("DocLink")
            CType(ObjectOf(app, r), IGrafx.DiagramObject).Links.Add(New IGrafx.Link With {.Target = CStr(r("Target")), .Description = CStr(r("Description"))})
        Next
        For Each r As DataRow In AllRows("DocPropertyList")
            Dim dia = DiagramOf(app, r)
            Dim listName = CStr(r("List"))
            If Not dia.PropertyLists.ContainsKey(listName) Then
                dia.PropertyLists(listName) = New IGrafx.PropertyList With {.Name = listName, .Owner = dia}
            End If
            dia.PropertyLists(listName).SetValue(CStr(r("Name")), CStr(r("Value")))
        Next
        Return app
    End Function

    Private Shared Function DiagramOf(app As IGrafx.Application, r As DataRow) As IGrafx3.Diagram
        Return app.Documents(CInt(r("Document"))).Diagrams(CInt(r("Diagram")))
    End Function

    ''' <summary>The diagram itself for object ID 0, else the shape with that ID.</summary>
    Private Shared Function ObjectOf(app As IGrafx.Application, r As DataRow) As Object
        Dim dia = DiagramOf(app, r)
        Dim id = CInt(r("Object"))
        Return If(id = 0, CObj(dia), dia.Find(id))
    End Function

    Public Shared Function CustomDataOf(obj As Object) As Dictionary(Of String, String)
        If TypeOf obj Is IGrafx3.Diagram Then Return CType(obj, IGrafx3.Diagram).CustomData
        Return CType(obj, IGrafx.DiagramObject).CustomData
    End Function

    ''' <summary>A diagram by its name or a shape by its ObjectName, in any document.</summary>
    Public Shared Function FindObject(app As IGrafx.Application, name As String) As Object
        For Each doc As IGrafx3.Document In app.Documents
            For Each dia As IGrafx3.Diagram In doc.Diagrams
                If dia.Name = name Then Return dia
                For Each o As IGrafx.DiagramObject In dia.DiagramObjects
                    If o.ObjectName = name Then Return o
                Next
            Next
        Next
        Throw New ArgumentException("No diagram or shape named " & name)
    End Function

    ''' <summary>Every custom data value, link and property of the documents, by a readable key.</summary>
    Public Function Snapshot(app As IGrafx.Application) As Dictionary(Of String, String)
        Dim s As New Dictionary(Of String, String)
        For Each doc As IGrafx3.Document In app.Documents
            For Each dia As IGrafx3.Diagram In doc.Diagrams
                For Each kv In dia.CustomData
                    s(dia.Name & " " & kv.Key) = kv.Value
                Next
                For Each pl In dia.PropertyLists.Values
                    If pl.Deleted Then Continue For
                    For i = 1 To pl.Count
                        s(dia.Name & " list " & pl.Name & " " & pl(i).Name) = CStr(pl(i).Value)
                    Next
                Next
                For Each o As IGrafx.DiagramObject In dia.DiagramObjects
                    For Each kv In o.CustomData
                        s(dia.Name & "/" & o.ObjectName & " " & kv.Key) = kv.Value
                    Next
                    For i = 1 To o.Links.Count
                        s(dia.Name & "/" & o.ObjectName & " link" & i) = o.Links(i).Target & " (" & o.Links(i).Description & ")"
                    Next
                Next
            Next
        Next
        Return s
    End Function

    Public Function Compare(before As Dictionary(Of String, String), after As Dictionary(Of String, String)) As List(Of String)
        Dim lines As New List(Of String)
        For Each kv In after
            Dim old As String = Nothing
            If Not before.TryGetValue(kv.Key, old) Then
                lines.Add(kv.Key & " = " & kv.Value)
            ElseIf old <> kv.Value Then
                lines.Add(kv.Key & ": " & old & " -> " & kv.Value)
            End If
        Next
        For Each kv In before
            If Not after.ContainsKey(kv.Key) Then lines.Add(kv.Key & " removed")
        Next
        Return lines
    End Function

    ''' <summary>A record set as the host hands them: an ADODB recordset of the table's rows.</summary>
    Public Shared Function ToRecordset(dt As DataTable) As Object
        Dim rs As Object = CreateObject("ADODB.Recordset")
        For Each c As DataColumn In dt.Columns
            Select Case Type.GetTypeCode(c.DataType)
                Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64
                    rs.Fields.Append(c.ColumnName, 3)
                Case TypeCode.Double
                    rs.Fields.Append(c.ColumnName, 5)
                Case TypeCode.Boolean
                    rs.Fields.Append(c.ColumnName, 11)
                Case Else
                    rs.Fields.Append(c.ColumnName, 202, 256)
            End Select
        Next
        rs.Open()
        For Each r As DataRow In dt.Rows
            rs.AddNew()
            For Each c As DataColumn In dt.Columns
                If Not r.IsNull(c) Then rs.collect(c.ColumnName) = r(c)
            Next
        Next
        rs.Update()
        If dt.Rows.Count > 0 Then rs.MoveFirst()
        Return rs
    End Function

    ''' <summary>The rows of a table that pass a filter, as a new table with the same columns.</summary>
    Public Function Rows(tableName As String, Optional filter As String = "", Optional sort As String = "") As DataTable
        Dim dt = Table(tableName).Clone()
        ' The item tables' IDs and types are numbers in the host's database (the add-in filters
        ' them with numeric literals, e.g. "Type=101"); empty ones are null.
        If tableName.StartsWith("Item") Then
            For Each c As DataColumn In dt.Columns
                If {"ShapeId", "Id", "ItemId", "Type", "ParentItemShapeId", "ParentItemId", "X_ItemId", "Y_ItemId"}.Contains(c.ColumnName) Then c.DataType = GetType(Integer)
            Next
        End If
        For Each r In Table(tableName).Select(filter, sort)
            dt.Rows.Add(dt.Columns.Cast(Of DataColumn).Select(Function(c) If(c.DataType Is GetType(Integer) AndAlso r(c.Ordinal).ToString = "", DBNull.Value, r(c.Ordinal))).ToArray())
        Next
        Return dt
    End Function
End Class
