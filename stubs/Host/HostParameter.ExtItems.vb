' Part of the host stand-in's parameter object: shape numbers and the detail display shape
' (frmDetailDisp), and the extended items of the input forms (uctExtendItemInput, decision trees,
' cross matrices, dictionary data).
Partial Public Class HostParameter

    ''' <summary>The digits of a shape number: as many as the System setting "0001" has.</summary>
    Private ReadOnly Property ShapeNoLength As Integer
        Get
            Return System.getValue("0001").Length
        End Get
    End Property

    ''' <summary>A number of digits padded with zeros to the shape number's length; other text as it is.</summary>
    Public Function getZeroPaddingShapeNo(no As Object, shapeTypeId As Object) As String
        Dim s As String = If(no Is Nothing OrElse IsDBNull(no), "", CStr(no).Trim)
        If s = "" OrElse Not s.All(AddressOf Char.IsDigit) Then Return s
        Return s.PadLeft(ShapeNoLength, "0"c)
    End Function

    ''' <summary>
    ''' The lowest and highest shape number of each shape type on the target's diagram, keyed
    ''' "MIN" or "MAX" and the shape type's Id.
    ''' </summary>
    Public Function getDicShapeNoMinMax() As Object
        Dim dic As Object = CreateObject("Scripting.Dictionary")
        For Each o As IGrafx.DiagramObject In TargetDiagram().DiagramObjects
            Dim no As String = getTargetCustomDataValue(o, "bp_ShapeNumber")
            If no = "" OrElse Not no.All(AddressOf Char.IsDigit) Then Continue For
            Dim n = CInt(no)
            Dim type = ShapeTypeOf(o)
            If Not dic.Exists("MIN" & type) OrElse n < dic("MIN" & type) Then dic("MIN" & type) = n
            If Not dic.Exists("MAX" & type) OrElse n > dic("MAX" & type) Then dic("MAX" & type) = n
        Next
        Return dic
    End Function

    ''' <summary>
    ''' Writes the text that the detail display shape shows, one line per chosen shape type
    ''' (its list name and number range), into its custom data bp_DetailDispString.
    ''' </summary>
    Public Sub setDetailDispString()
        Dim ids = Split(getCustomDataValue("bp_DetailShapeID"), F_DELIM_STRINGS)
        Dim starts = Split(getCustomDataValue("bp_DetailStartNo"), F_DELIM_STRINGS)
        Dim finals = Split(getCustomDataValue("bp_DetailFinalNo"), F_DELIM_STRINGS)
        Dim lines As New List(Of String)
        For i = 0 To ids.Length - 1
            If ids(i) = "" Then Continue For
            Dim shape = Data.Rows("Shape", "Id = '" & ids(i).Replace("'", "''") & "'")
            Dim name = If(shape.Rows.Count = 0, ids(i), CStr(shape.Rows(0)("ListDispName")))
            lines.Add(name & " " & getZeroPaddingShapeNo(starts(i), ids(i)) & "-" & getZeroPaddingShapeNo(finals(i), ids(i)))
        Next
        setCustomDataValue("bp_DetailDispString", String.Join(" / ", lines))
    End Sub

    ''' <summary>
    ''' Checks a shape number: given, digits only, at most the shape number's length. Returns the
    ''' message text ("" when it passes) and shows it when asked to.
    ''' </summary>
    Public Function checkShapeNumber(no As String, Optional showMessage As Boolean = True, Optional itemName As String = "") As String
        If itemName = "" Then itemName = Localize.getValue("3401")
        Dim code As String = ""
        If no = "" Then
            code = "3401"
        ElseIf Not no.All(AddressOf Char.IsDigit) Then
            code = "3402"
        ElseIf no.Length > ShapeNoLength Then
            code = "3403"
        End If
        Return CheckMessage(code, showMessage, itemName, no, ShapeNoLength.ToString)
    End Function

    ''' <summary>
    ''' Checks that the first value is not after the second (ordinal text order; equal passes when
    ''' allowEqual). names are the two items' names for the message.
    ''' </summary>
    Public Function checkCompareTo(first As String, second As String, allowEqual As Boolean, Optional showMessage As Boolean = True, Optional names As String() = Nothing) As String
        Dim c = String.CompareOrdinal(first, second)
        Dim code = If(c > 0 OrElse (c = 0 AndAlso Not allowEqual), "0501", "")
        If names Is Nothing Then names = {"", ""}
        Return CheckMessage(code, showMessage, names)
    End Function

    ''' <summary>
    ''' After an input form saved a diagram: the diagram's custom data values are copied to the
    ''' shapes of the diagram that carry a custom data of the same name. Nothing for a shape.
    ''' </summary>
    Public Sub execCopyDiagramInfo2DiagramObject()
        If Not TypeOf TargetIgrafxObj Is IGrafx3.Diagram Then Exit Sub
        Dim dia = TargetDiagram()
        For Each o As IGrafx.DiagramObject In dia.DiagramObjects
            For Each kv In dia.CustomData
                If kv.Key <> "bp_ShapeTypeID" AndAlso o.CustomData.ContainsKey(kv.Key) Then o.CustomData(kv.Key) = kv.Value
            Next
        Next
    End Sub

    ''' <summary>After an input form saved: the host redraws the target's memo (number and name).</summary>
    Public Sub execUpdateMemo()
        Handed.Add("memo " & If(TypeOf TargetIgrafxObj Is IGrafx3.Diagram, TargetDiagram().Name, CType(TargetIgrafxObj, IGrafx.DiagramObject).ObjectName) &
                   ": " & getCustomDataValue("bp_ShapeNumber") & " " & getCustomDataValue("bp_ShapeName"))
    End Sub

    ''' <summary>The extended classifications (Type 18) of the target's shape type.</summary>
    Public Function getExtendClassificationItems() As Object
        Return ItemRecords("ShapeId = '" & getTargetShapeType() & "' AND Type = '18'")
    End Function

    ''' <summary>The extended items (Types 10-14, 22, 23, 100-102) of the target's shape type.</summary>
    Public Function getExtendItems() As Object
        Return ItemRecords("ShapeId = '" & getTargetShapeType() & "' AND Type IN ('10','11','12','13','14','22','23','100','101','102')")
    End Function

    ''' <summary>The cross matrix of the item (shapeId, itemId): table ItemCrossMatrix.</summary>
    Public Function getCrossMatrixRec(shapeId As Object, itemId As Object) As Object
        Return HostData.ToRecordset(Data.Rows("ItemCrossMatrix", "ShapeId = '" & CStr(shapeId) & "' AND ItemId = '" & CStr(itemId) & "'"))
    End Function

    ''' <summary>The questions of a decision tree item (table QuestionOrder) of the target's shape type.</summary>
    Private Function Questions(itemId As Object, Optional andFilter As String = "") As DataTable
        Return Data.Rows("QuestionOrder", "ShapeId = '" & getTargetShapeType() & "' AND ItemID = '" & CStr(itemId) & "'" & andFilter, "QuestionOrderID")
    End Function

    ''' <summary>
    ''' The questions answered on the way to a route ("1-1-2": the questions "1" and "1-1"), in
    ''' the order they were asked.
    ''' </summary>
    Public Function getDecTreeRouteRec(itemId As Object, route As Object) As Object
        Dim path = CStr(route) & "-"
        Dim dt = Questions(itemId)
        For Each r In dt.Select().Where(Function(q) Not path.StartsWith(CStr(q("QuestionOrderID")) & "-") OrElse path = CStr(q("QuestionOrderID")) & "-")
            dt.Rows.Remove(r)
        Next
        Return HostData.ToRecordset(dt)
    End Function

    ''' <summary>The question asked at a route; none where the route ends in an answer.</summary>
    Public Function getQuestionOrderRec(itemId As Object, route As Object) As Object
        Return HostData.ToRecordset(Questions(itemId, " AND QuestionOrderID = '" & CStr(route).Replace("'", "''") & "'"))
    End Function

    ''' <summary>The answer a route ends in: its last question's YesValue ("-1") or NoValue ("-2").</summary>
    Public Function getQuestionAnswer(itemId As Object, route As Object) As String
        Dim r = CStr(route)
        If r.Length < 3 Then Return ""
        Dim last = Questions(itemId, " AND QuestionOrderID = '" & r.Substring(0, r.Length - 2).Replace("'", "''") & "'")
        If last.Rows.Count = 0 Then Return ""
        Return CStr(last.Rows(0)(If(r.EndsWith("-1"), "YesValue", "NoValue")))
    End Function

    ''' <summary>
    ''' Where a decision tree item's answer is kept: the decision tree's custom data name with the
    ''' result prefix (bp_DecTree1: bp_ResultDecTree1); "" for a name without the decision tree prefix.
    ''' </summary>
    Public Function getDecTreeResultCoustomDataName(customDataName As String) As String
        If Not customDataName.StartsWith("bp_DecTree") Then Return ""
        Return "bp_ResultDecTree" & customDataName.Substring("bp_DecTree".Length)
    End Function

    ''' <summary>The dictionary entries of the target's shape type (table DictionaryData), by entry.</summary>
    Public Function getAllDictionaryDataRec() As Object
        Return HostData.ToRecordset(Data.Rows("DictionaryData", "ShapeId = '" & getTargetShapeType() & "'", "DictionaryId"))
    End Function

    ''' <summary>The items of the target's shape type that the dictionary holds values of.</summary>
    Public Function getDictionaryItemRec() As Object
        Dim names = Data.Rows("DictionaryData", "ShapeId = '" & getTargetShapeType() & "'").Rows.Cast(Of DataRow).
            Select(Function(r) "'" & CStr(r("CustomDataName")).Replace("'", "''") & "'").Distinct()
        Return ItemRecords("ShapeId = '" & getTargetShapeType() & "' AND CustomDataName IN (" & String.Join(",", names.DefaultIfEmpty("''")) & ")")
    End Function

    ''' <summary>
    ''' A dictionary entry's value of a custom data name (its dictionary number for
    ''' bp_DictionaryNumber); the default where the entry has none.
    ''' </summary>
    Public Function getDictionaryCustomDataValue(dictionaryId As String, customDataName As String, defaultValue As String) As String
        If customDataName = "bp_DictionaryNumber" Then Return dictionaryId
        Dim rows = Data("DictionaryData").Select("ShapeId = '" & getTargetShapeType() & "' AND DictionaryId = '" & dictionaryId.Replace("'", "''") &
                                                 "' AND CustomDataName = '" & customDataName.Replace("'", "''") & "'")
        Return If(rows.Length = 0, defaultValue, CStr(rows(0)("Value")))
    End Function

    ''' <summary>The message's text for a failed check ("" for none), shown when asked to.</summary>
    Private Function CheckMessage(code As String, showMessage As Boolean, ParamArray values As String()) As String
        If code = "" Then Return ""
        Dim text = String.Format(CStr(Data.Rows("Message", "Code = '" & code & "'").Rows(0)("Text")), values)
        If showMessage Then Message.dspMessage(code, values)
        Return text
    End Function

End Class
