' Part of the host stand-in's parameter object: renumbering shapes (SPS.COM.showRenumberList:
' frmRenumber, SPS.COM.showRenumberSelect: frmRenumberSelect). The shape number check and padding
' are in HostParameter.ExtItems.vb.
Partial Public Class HostParameter

    ''' <summary>iGrafx's own shape numbers that renumberiGrafxShapeNumber gave.</summary>
    Private ReadOnly _iGrafxNumbers As New Dictionary(Of IGrafx.DiagramObject, Integer)

    ''' <summary>The shape types that carry a shape number (all shape table rows but the diagram's, ShapeTypeId 1).</summary>
    Public Function getShapes4frmRenumber() As Object
        Dim dt = Data.Rows("Shape", "ShapeTypeId <> '1'", "DisplayOrder")
        Return HostData.ToRecordset(dt.DefaultView.ToTable(False, "Id", "ShapeTypeId", "ListDispName"))
    End Function

    ''' <summary>The start number that the target keeps for a shape type (custom data bp_StartNumber + Id); 1 when none.</summary>
    Public Function getDiagramSettingStartNo(shapeId As Object) As String
        Dim startNo = getCustomDataValue("bp_StartNumber" & CStr(shapeId))
        Return If(startNo = "", "1", startNo)
    End Function

    ''' <summary>An activity's shape number padded (the activity's shape Id is 3).</summary>
    Public Function getZeroPaddingActivityShapeNo(no As Object) As String
        Return getZeroPaddingShapeNo(no, "3")
    End Function

    ''' <summary>iGrafx's own shape number: as renumbered, else the shape's place in its diagram.</summary>
    Private Function IGrafxNumberOf(o As IGrafx.DiagramObject) As Integer
        If _iGrafxNumbers.ContainsKey(o) Then Return _iGrafxNumbers(o)
        Return o.Diagram.DiagramObjects.Cast(Of IGrafx.DiagramObject).ToList().IndexOf(o) + 1
    End Function

    ''' <summary>Renumbers iGrafx's own shape numbers of the target's diagram by layout, row by row.</summary>
    Public Sub renumberiGrafxShapeNumber()
        Dim shapes = ByLayout(TargetDiagram().DiagramObjects.Cast(Of IGrafx.DiagramObject), False)
        For i = 0 To shapes.Count - 1
            _iGrafxNumbers(shapes(i)) = i + 1
        Next
        Handed.Add("iGrafx shape numbers of " & TargetDiagram().Name & ": " &
                   String.Join(", ", shapes.Select(Function(o) _iGrafxNumbers(o) & " " & o.ObjectName)))
    End Sub

    ''' <summary>
    ''' For each shape Id (key) of the dictionary: the shape numbers (custom data bp_ShapeNumber) of
    ''' that Id's shapes on the target's diagram, in the order of iGrafx's shape numbers, from the
    ''' start number (value) up by one.
    ''' </summary>
    Public Sub renumberShapeNumber(startNumbers As Object)
        Dim shapes = TargetDiagram().DiagramObjects.Cast(Of IGrafx.DiagramObject).OrderBy(AddressOf IGrafxNumberOf).ToList()
        For Each shapeId In startNumbers.Keys()
            Dim n = CInt(startNumbers(shapeId))
            For Each o In shapes.Where(Function(s) getTargetCustomDataValue(s, "bp_ShapeTypeID") = CStr(shapeId))
                o.CustomData("bp_ShapeNumber") = getZeroPaddingShapeNo(CStr(n), shapeId)
                n += 1
            Next
        Next
    End Sub

    ''' <summary>
    ''' Renumbers the host's selection (argument select=: diagram or shape names joined by ";"; else
    ''' the target): the activities of a selected diagram in layout order (row by row, or column by
    ''' column when vertical), and selected shapes, from the start number up by the step. A shape
    ''' that is no activity or whose number gets longer than a shape number is in error: skipped when
    ''' skipErrors, else its message is shown and nothing changes.
    ''' </summary>
    Public Sub execRenumberSelect(startNo As String, stepNo As String, vertical As Boolean, skipErrors As Boolean)
        Handed.Add("execRenumberSelect: start " & startNo & ", step " & stepNo & If(vertical, ", vertical", ", horizontal") &
                   If(skipErrors, ", skip errors", ""))
        Dim selected As New List(Of Object)
        If Args.ContainsKey("select") Then
            selected.AddRange(Args("select").Split(F_DELIM_STRINGS).Select(Function(name) HostData.FindObject(App, name)))
        Else
            selected.Add(TargetIgrafxObj)
        End If
        Dim numbers As New Dictionary(Of IGrafx.DiagramObject, String)
        Dim n = CInt(startNo)
        For Each sel In selected
            Dim shapes = If(TypeOf sel Is IGrafx3.Diagram,
                            ByLayout(CType(sel, IGrafx3.Diagram).DiagramObjects.Cast(Of IGrafx.DiagramObject).Where(Function(o) ShapeTypeOf(o) = 3), vertical),
                            New List(Of IGrafx.DiagramObject) From {CType(sel, IGrafx.DiagramObject)})
            For Each o In shapes
                Dim no = getZeroPaddingActivityShapeNo(CStr(n))
                If ShapeTypeOf(o) = 3 AndAlso no.Length <= System.getValue("0001").Length Then
                    numbers(o) = no
                    n += CInt(stepNo)
                ElseIf skipErrors Then
                    Handed.Add("skipped " & o.ObjectName)
                Else
                    Message.dspMessage("3404", {o.ObjectName})
                    Exit Sub
                End If
            Next
        Next
        For Each kv In numbers
            kv.Key.CustomData("bp_ShapeNumber") = kv.Value
        Next
    End Sub

    ''' <summary>Shapes by where they sit (table DocShapePosition): row by row left to right, or column by column top down; unplaced ones last.</summary>
    Private Function ByLayout(shapes As IEnumerable(Of IGrafx.DiagramObject), vertical As Boolean) As List(Of IGrafx.DiagramObject)
        Dim at = shapes.ToDictionary(Function(o) o, AddressOf PositionOf)
        If vertical Then Return shapes.OrderBy(Function(o) at(o).X).ThenBy(Function(o) at(o).Y).ToList()
        Return shapes.OrderBy(Function(o) at(o).Y).ThenBy(Function(o) at(o).X).ToList()
    End Function

    Private Function PositionOf(o As IGrafx.DiagramObject) As Drawing.Point
        Dim doc = o.Diagram.Document
        Dim docNo = App.Documents.Cast(Of IGrafx3.Document).ToList().IndexOf(doc) + 1
        Dim diagramNo = doc.Diagrams.Cast(Of IGrafx3.Diagram).ToList().IndexOf(o.Diagram) + 1
        For Each r As DataRow In Data.AllRows("DocShapePosition")
            If CInt(r("Document")) = docNo AndAlso CInt(r("Diagram")) = diagramNo AndAlso CInt(r("ID")) = o.ID Then
                Return New Drawing.Point(CInt(r("X")), CInt(r("Y")))
            End If
        Next
        Return New Drawing.Point(Integer.MaxValue, Integer.MaxValue)
    End Function

End Class
