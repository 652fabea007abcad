' Part of the host stand-in: the members of the host's parameter object (FLX_Parameter) that the
' report output and report import dialogs call (jobs 12-13), and the diagram lists they share.
Imports System.IO

Partial Public Class HostParameter
    Private _reportInfo As HostReportInfo
    ''' <summary>The report the user asked for; the host writes the Excel report from it.</summary>
    Public ReadOnly Property ReportInfo As HostReportInfo
        Get
            If _reportInfo Is Nothing Then _reportInfo = New HostReportInfo(Me)
            Return _reportInfo
        End Get
    End Property
    ''' <summary>Lists handed over for the report (TargetDiagramIDs, TargetSheetNames, ...).</summary>
    Public ReadOnly Property ReportParameters As New Dictionary(Of String, Object)

    ''' <summary>The diagram types (table DiagramType: Id, Name).</summary>
    Public Function getDiagramList() As Object
        Return HostData.ToRecordset(Data.Rows("DiagramType", "", "Id"))
    End Function

    ''' <summary>
    ''' The diagrams of the open documents, of one diagram type if given. Columns by position:
    ''' 0 diagram ID, 1 type ID, 2 type name, 3 name, 4 document index, 5 diagram index,
    ''' 6 object ID, 7 document name, 8 locked.
    ''' </summary>
    Public Function getDiagramListRec(Optional diagramType As String = "") As Object
        Dim dt As New DataTable
        For Each c In {"0", "1", "2", "3"}
            dt.Columns.Add(c, GetType(String))
        Next
        For Each c In {"4", "5", "6"}
            dt.Columns.Add(c, GetType(Integer))
        Next
        dt.Columns.Add("7", GetType(String))
        dt.Columns.Add("8", GetType(Boolean))
        For d = 1 To App.Documents.Count
            Dim doc = App.Documents(d)
            For i = 1 To doc.Diagrams.Count
                Dim dia = doc.Diagrams(i)
                Dim typeId = getTargetCustomDataValue(dia, "bp_DiagramType")
                If diagramType <> "" AndAlso typeId <> diagramType Then Continue For
                Dim types = Data("DiagramType").Select("Id = '" & typeId.Replace("'", "''") & "'")
                dt.Rows.Add(getTargetCustomDataValue(dia, "bp_DiagramID"), typeId,
                            If(types.Length = 0, "", CStr(types(0)("Name"))), dia.Name, d, i, 0, doc.Name, doc.Locked)
            Next
        Next
        Return HostData.ToRecordset(dt)
    End Function

    ''' <summary>The diagram's property list of pattern names (an empty one if it has none).</summary>
    Public Function getPropListPatternNames(Optional diagram As IGrafx3.Diagram = Nothing) As IGrafx.PropertyList
        Return getPropList("PATTERNNAMES", diagram)
    End Function
    ''' <summary>The diagram's property list of pattern display orders (an empty one if it has none).</summary>
    Public Function getPropListPatternDisplayOrders(Optional diagram As IGrafx3.Diagram = Nothing) As IGrafx.PropertyList
        Return getPropList("PATTERNDISPLAYORDERS", diagram)
    End Function

    ''' <summary>The report books of a diagram type (table ExcelFile).</summary>
    Public Function getExcelFiles(diagramType As String) As Object
        Return HostData.ToRecordset(Data.Rows("ExcelFile", "DiagramTypeID = '" & diagramType.Replace("'", "''") & "'", "Id"))
    End Function

    ''' <summary>The sheet names of a report book (table ExcelSheet: Book, Name, Import).</summary>
    Public Function getExcelSheets(book As String) As String()
        Return SheetNames("Book = '" & Path.GetFileName(book).Replace("'", "''") & "'")
    End Function

    ''' <summary>The import sheets of the books of the active diagram's type.</summary>
    Public Function getExcelSheetsImport() As String()
        Dim books = Data.Rows("ExcelFile", "DiagramTypeID = '" & Enviroment.DiagramType.Replace("'", "''") & "'").
            Rows.Cast(Of DataRow).Select(Function(r) "'" & CStr(r("Name")).Replace("'", "''") & "'").ToArray()
        If books.Length = 0 Then Return New String() {}
        Return SheetNames("Import = '1' AND Book IN (" & String.Join(",", books) & ")")
    End Function
    Private Function SheetNames(filter As String) As String()
        Return Data("ExcelSheet").Select(filter).Select(Function(r) CStr(r("Name"))).ToArray()
    End Function

    ''' <summary>The shape types a report condition can name (table Shape), for a diagram type.</summary>
    Public Function getShapes4frmOutputReport(diagramType As String) As Object
        Dim dt = Data.Rows("Shape", "", "DisplayOrder")
        dt.Columns.Add("DiagramTypeId", GetType(String))
        For Each r As DataRow In dt.Rows
            r("DiagramTypeId") = diagramType
        Next
        Return HostData.ToRecordset(dt)
    End Function

    ''' <summary>The items of a shape type that a report condition can test: those kept in custom data.</summary>
    Public Function getOutputConditionItemsRec(diagramType As String, shapeTypeId As String, shapeName As String) As Object
        Return HostData.ToRecordset(Data.Rows("Item", "ShapeId = '" & shapeTypeId.Replace("'", "''") & "' AND CustomDataName <> ''", "DisplayOrder"))
    End Function

    ''' <summary>The report's file name: book name, diagram ID and pattern, with the extension.</summary>
    Public Function getOutPutReportPath(book As String, extension As String, diagramId As String, patternId As String) As String
        Dim name = Path.GetFileNameWithoutExtension(book) & "_" & diagramId
        If patternId <> "" Then name &= "_" & patternId
        Return name & "." & extension
    End Function

    ''' <summary>
    ''' Checks the output path: its folder must exist, and an existing file is overwritten only if
    ''' the user agrees. Returns the full path, or "" when refused.
    ''' </summary>
    Public Function checkOutputReportPath(outputPath As String) As String
        Dim folder = If(String.IsNullOrWhiteSpace(outputPath), "", Path.GetDirectoryName(outputPath))
        If Path.GetFileNameWithoutExtension(outputPath) = "" OrElse folder = "" OrElse Not Directory.Exists(folder) Then
            Message.dspMessage("3101", {outputPath})
            Return ""
        End If
        If File.Exists(outputPath) AndAlso Message.dspMessage("3102", {outputPath}) <> MsgBoxResult.Yes Then Return ""
        Return Path.GetFullPath(outputPath)
    End Function

    ''' <summary>Keeps a list handed for the report under its name.</summary>
    Public Sub setReportParameterArray2Collection(name As String, values As Object())
        Dim list = values.Select(Function(v) CStr(v)).ToList()
        ReportParameters(name) = list
        Handed.Add(name & ": " & String.Join(", ", list))
    End Sub

    ''' <summary>Keeps, for a pattern report, the pattern's object IDs of one diagram.</summary>
    Public Sub setReportParameterPatternDictionary(name As String, diagramId As String)
        If Not ReportParameters.ContainsKey(name) Then ReportParameters(name) = New Dictionary(Of String, List(Of String))
        Dim ids = CType(ReportParameters("PatternDiagramObjectIDs"), List(Of String))
        CType(ReportParameters(name), Dictionary(Of String, List(Of String)))(diagramId) = ids
        Handed.Add(name & "(" & diagramId & "): " & String.Join(", ", ids))
    End Sub
End Class

''' <summary>
''' The report settings the add-in fills in. Setting IsExecute starts the report: the host then
''' writes it (not rebuilt here) and records the settings in Handed.
''' </summary>
Public Class HostReportInfo
    Private ReadOnly _host As HostParameter
    Public Sub New(host As HostParameter)
        _host = host
    End Sub
    Public Property DiagramType As String = ""
    Public Property PatternName As String = ""
    Public Property ConditionShape As String = ""
    Public Property ConditionItem As String = ""
    Public Property ConditionValue As String = ""
    Public Property OutputFileName As String = ""
    Public Property ReportFileName As String = ""
    Public Property HierarchyFlag As Boolean
    Public Property DeleteShapePreImport As Boolean
    Public Property TargetRiskNotUpdate As Boolean
    Public Property OutputNotExistHazard As Boolean

    Private _isExecute As Boolean
    Public Property IsExecute As Boolean
        Get
            Return _isExecute
        End Get
        Set(value As Boolean)
            _isExecute = value
            If value Then
                _host.Handed.Add(String.Format("ReportInfo: DiagramType={0} ReportFileName={1} OutputFileName={2} PatternName={3} Condition={4}/{5}/{6} HierarchyFlag={7} DeleteShapePreImport={8} TargetRiskNotUpdate={9} OutputNotExistHazard={10}",
                    DiagramType, ReportFileName, OutputFileName, PatternName, ConditionShape, ConditionItem, ConditionValue,
                    HierarchyFlag, DeleteShapePreImport, TargetRiskNotUpdate, OutputNotExistHazard))
            End If
        End Set
    End Property
End Class
