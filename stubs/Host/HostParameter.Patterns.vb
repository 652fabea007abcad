' Part of the host stand-in: the members of the host's parameter object (FLX_Parameter) that the
' pattern dialogs call (jobs 14-17). Patterns are kept as property lists on the active diagram:
' PATTERNNAMES, PATTERNDISPLAYORDERS and PATTERNCOLORS (property name = pattern ID),
' PATTERNDATA<ID> (the pattern line's object IDs), PATTERNEMPHASIS (PatternID, Display) and
' EMPHASISSHAPES (the emphasised shapes).
Partial Public Class HostParameter
    Public ReadOnly Property F_PATTERN_DISPLAY_ORDER_START_INDEX As Integer = 1

    ''' <summary>A property list of the diagram, added when it is missing or was deleted.</summary>
    Public Function getPropList(name As String, Optional diagram As IGrafx3.Diagram = Nothing) As IGrafx.PropertyList
        Dim dia = If(diagram, App.ActiveDiagram)
        Dim list As IGrafx.PropertyList = Nothing
        If Not dia.PropertyLists.TryGetValue(name, list) OrElse list.Deleted Then
            list = New IGrafx.PropertyList With {.Name = name, .Owner = dia}
            dia.PropertyLists(name) = list
        End If
        Return list
    End Function

    Public Function getPatternDataPropName(patternID As String) As String
        Return "PATTERNDATA" & patternID
    End Function

    ''' <summary>Colour (Win32 value as text) by pattern ID.</summary>
    Public Function getPatternColorDictionary() As Object
        Dim colors = getPropList("PATTERNCOLORS")
        Dim dict As New Dictionary(Of String, String)
        For i = 1 To colors.Count
            dict(colors(i).Name) = CStr(colors(i).Value)
        Next
        Return dict
    End Function

    ''' <summary>Adds a pattern (new ID when patternID is empty) or renames one; returns its ID.</summary>
    Public Function editPattern(name As String, Optional patternID As String = "") As String
        Dim names = getPropList("PATTERNNAMES")
        If patternID = "" Then
            Dim last = 0
            For i = 1 To names.Count
                last = Math.Max(last, CInt(names(i).Name))
            Next
            patternID = CStr(last + 1)
        End If
        names.SetValue(patternID, name)
        ShowPatterns()
        Return patternID
    End Function

    Public Sub editPatternColor(patternID As String, color As Integer)
        getPropList("PATTERNCOLORS").SetValue(patternID, CStr(color))
        ShowPatterns()
    End Sub

    Public Sub editDisplayOrder(patternID As String, order As Integer)
        getPropList("PATTERNDISPLAYORDERS").SetValue(patternID, CStr(order))
        ShowPatterns()
    End Sub

    Public Sub deletePattern(patternID As String)
        For Each list In {"PATTERNNAMES", "PATTERNDISPLAYORDERS", "PATTERNCOLORS"}
            getPropList(list).Remove(patternID)
        Next
        getPropList(getPatternDataPropName(patternID)).Delete()
        If isCurrentEmphasisPattern(patternID) Then
            emphasisPatternShape(String.Join(F_DELIM_STRINGS, EmphasisIDs().Where(Function(id) id <> patternID)))
        End If
        ShowPatterns()
    End Sub

    ''' <summary>Adds a shape (by object ID) to a pattern line's property list.</summary>
    Public Sub editPatternLine(propName As String, objectID As Object)
        getPropList(propName).SetValue(CStr(objectID), CStr(objectID))
        ShowPatterns()
    End Sub

    ''' <summary>Adds the selected shapes (argument select=Name;Name, else the target shape) to a pattern.</summary>
    Public Sub addSelectShape2Pattern(patternID As String)
        Dim selected As New List(Of Object)
        If Args.ContainsKey("select") Then
            selected.AddRange(Args("select").Split(F_DELIM_STRINGS).Select(Function(n) HostData.FindObject(App, n)))
        ElseIf TypeOf _target Is IGrafx.DiagramObject Then
            selected.Add(_target)
        End If
        For Each o As IGrafx.DiagramObject In selected
            editPatternLine(getPatternDataPropName(patternID), o.ID)
        Next
        If isCurrentEmphasisPattern(patternID) Then refreshEmphasisPatternShape()
    End Sub

    ''' <summary>
    ''' The active diagram's shapes (or those of the given diagram): DOCUMENT_INDEX, DIAGRAM_INDEX,
    ''' DIAGRAMOBJECT_ID, SHAPENUMBER (Localize HCP1106 when it has none), SHAPENAME.
    ''' </summary>
    Public Function getShapeListRec4PatternLine(Optional diagram As IGrafx3.Diagram = Nothing) As Object
        Dim dia = If(diagram, App.ActiveDiagram)
        Dim dt As New DataTable
        For Each c In {"DOCUMENT_INDEX", "DIAGRAM_INDEX", "DIAGRAMOBJECT_ID"}
            dt.Columns.Add(c, GetType(Integer))
        Next
        dt.Columns.Add("SHAPENUMBER", GetType(String))
        dt.Columns.Add("SHAPENAME", GetType(String))
        Dim docIndex = Enumerable.Range(1, App.Documents.Count).First(Function(i) App.Documents(i) Is dia.Document)
        Dim diaIndex = Enumerable.Range(1, dia.Document.Diagrams.Count).First(Function(i) dia.Document.Diagrams(i) Is dia)
        For Each o As IGrafx.DiagramObject In dia.DiagramObjects
            Dim number = getTargetCustomDataValue(o, "bp_ShapeNumber")
            dt.Rows.Add(docIndex, diaIndex, o.ID, If(number = "", Localize.getValue("HCP1106"), number), getTargetCustomDataValue(o, "bp_ShapeName"))
        Next
        Return HostData.ToRecordset(dt)
    End Function

    ''' <summary>The emphasised pattern IDs, joined by F_DELIM_STRINGS.</summary>
    Public Function getCurrentEmphasisPatternID() As String
        Dim setting = getPropList("PATTERNEMPHASIS")
        Return If(setting.ItemExists("PatternID"), CStr(setting("PatternID").Value), "")
    End Function
    Private Function EmphasisIDs() As String()
        Return getCurrentEmphasisPatternID().Split({F_DELIM_STRINGS}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Public Function isCurrentEmphasisPattern(patternID As String) As Boolean
        Return EmphasisIDs().Contains(patternID)
    End Function

    ''' <summary>Emphasises the shapes of the given patterns; IDs that are no pattern (the "none" text) are dropped.</summary>
    Public Sub emphasisPatternShape(patternIDs As String)
        Dim names = getPropList("PATTERNNAMES")
        Dim ids = patternIDs.Split({F_DELIM_STRINGS}, StringSplitOptions.RemoveEmptyEntries).Where(Function(id) names.ItemExists(id))
        getPropList("PATTERNEMPHASIS").SetValue("PatternID", String.Join(F_DELIM_STRINGS, ids))
        refreshEmphasisPatternShape()
    End Sub

    ''' <summary>Sets EMPHASISSHAPES anew from the shapes of the emphasised patterns.</summary>
    Public Sub refreshEmphasisPatternShape()
        getPropList("EMPHASISSHAPES").Delete()
        Dim shapes = getPropList("EMPHASISSHAPES")
        For Each id In EmphasisIDs()
            Dim line = getPropList(getPatternDataPropName(id))
            For i = 1 To line.Count
                Dim o = App.ActiveDiagram.Find(CInt(line(i).Value))
                If o IsNot Nothing Then shapes.SetValue(o.ObjectName, id)
            Next
        Next
        ShowPatterns()
    End Sub

    Public Function getPatternDisplay() As Boolean
        Dim setting = getPropList("PATTERNEMPHASIS")
        Return setting.ItemExists("Display") AndAlso CBool(setting("Display").Value)
    End Function

    ''' <summary>Shows or hides the pattern display of the given patterns.</summary>
    Public Sub patternDisplay(patternIDs As String, display As Boolean)
        getPropList("PATTERNEMPHASIS").SetValue("Display", CStr(display))
        ShowPatterns()
    End Sub

    ''' <summary>Keeps one readable line in Handed: the patterns in display order, and the emphasis.</summary>
    Private Sub ShowPatterns()
        Dim names = getPropList("PATTERNNAMES")
        Dim orders = getPropList("PATTERNDISPLAYORDERS")
        Dim colors = getPropList("PATTERNCOLORS")
        Dim rows As New List(Of Tuple(Of Integer, String))
        For i = 1 To names.Count
            Dim id = names(i).Name
            Dim line = getPropList(getPatternDataPropName(id))
            Dim shapes = Enumerable.Range(1, line.Count).Select(Function(k) App.ActiveDiagram.Find(CInt(line(k).Value))).
                Where(Function(o) o IsNot Nothing).Select(Function(o) o.ObjectName)
            Dim order = If(orders.ItemExists(id), CInt(orders(id).Value), Integer.MaxValue)
            rows.Add(Tuple.Create(order, String.Format("{0} {1} (ID {2}, colour {3}, shapes {4})",
                If(order = Integer.MaxValue, "-", CStr(order)), names(i).Value, id,
                If(colors.ItemExists(id), CStr(colors(id).Value), "-"), String.Join(",", shapes))))
        Next
        Dim emphasised = getPropList("EMPHASISSHAPES")
        Handed.RemoveAll(Function(h) h.StartsWith("patterns of "))
        Handed.Add("patterns of " & App.ActiveDiagram.Name & ": " & String.Join("; ", rows.OrderBy(Function(r) r.Item1).Select(Function(r) r.Item2)) &
                   " | emphasised patterns [" & getCurrentEmphasisPatternID() & "] shapes [" &
                   String.Join(",", Enumerable.Range(1, emphasised.Count).Select(Function(k) emphasised(k).Name)) &
                   "] | display " & getPatternDisplay())
    End Sub
End Class
