' Part of the host stand-in: the host's parameter object (FLX_Parameter) that the add-in's forms
' call. This file holds the members that every dialog needs; HostParameter.*.vb hold each job's.
Partial Public Class HostParameter
    Public ReadOnly Property Data As HostData
    Public ReadOnly Property App As IGrafx.Application
    ''' <summary>name=value arguments from the command line.</summary>
    Public ReadOnly Property Args As New Dictionary(Of String, String)
    ''' <summary>What the add-in handed to the host, printed when the event returns.</summary>
    Public ReadOnly Property Handed As New List(Of String)

    Public Property ErrorInfo As HostErrorInfo
    Public ReadOnly Property Localize As HostTexts
    Public ReadOnly Property Message As HostMessages
    Public ReadOnly Property System As HostSettings
    Public ReadOnly Property VariousSettingReport As HostVariousSettings
    Public ReadOnly Property ShapeInfo As HostShapeInfo
    Public Property Enviroment As HostEnvironment

    Public ReadOnly Property F_EXTENTION_PROJECT_NAME As String
        Get
            Return System.getValue("PROJECT_NAME")
        End Get
    End Property
    Public ReadOnly Property F_DELIM_STRINGS As String = ";"
    ' Keys of the dictionary that checkItemData hands over for one item.
    Public ReadOnly Property F_CHECK_CHECKTYPE As String = "CheckType"
    Public ReadOnly Property F_CHECK_ITEMNAME As String = "ItemName"
    Public ReadOnly Property F_CHECK_ITEMVALUE As String = "ItemValue"
    Public ReadOnly Property F_CHECK_ITEMLENGTH As String = "ItemLength"
    Public ReadOnly Property F_CHECK_MESSAGE As String = "Message"

    Public Sub New(data As HostData, app As IGrafx.Application)
        Me.Data = data
        Me.App = app
        Localize = New HostTexts(data)
        Message = New HostMessages(data)
        System = New HostSettings(data)
        VariousSettingReport = New HostVariousSettings(data)
        ShapeInfo = New HostShapeInfo(Me)
        Enviroment = New HostEnvironment(Me)
        _target = app.ActiveDiagram
    End Sub

    Private _target As Object
    ''' <summary>The diagram or shape that the job works on.</summary>
    Public Property TargetIgrafxObj As Object
        Get
            Return _target
        End Get
        Set(value As Object)
            _target = value
        End Set
    End Property

    Public Function TargetDiagram() As IGrafx3.Diagram
        If TypeOf _target Is IGrafx3.Diagram Then Return _target
        Return CType(_target, IGrafx.DiagramObject).Diagram
    End Function

    ''' <summary>The shape type of the target: its custom data bp_ShapeTypeID.</summary>
    Public Function getTargetShapeType() As Integer
        Return ShapeTypeOf(_target)
    End Function
    Public Function ShapeTypeOf(obj As Object) As Integer
        Dim value As String = getTargetCustomDataValue(obj, "bp_ShapeTypeID")
        Return If(value = "", 0, CInt(value))
    End Function

    ''' <summary>The target's object ID; 0 for a diagram.</summary>
    Public Function getTargetShapeID() As Integer
        If TypeOf _target Is IGrafx.DiagramObject Then Return CType(_target, IGrafx.DiagramObject).ID
        Return 0
    End Function

    Public Function getIsLocked() As Boolean
        Return TargetDiagram().Document.Locked
    End Function

    Public Function getCustomDataValue(name As String) As String
        Return getTargetCustomDataValue(_target, name)
    End Function
    Public Function getTargetCustomDataValue(obj As Object, name As String) As String
        Dim value As String = Nothing
        If HostData.CustomDataOf(obj).TryGetValue(name, value) Then Return value
        Return ""
    End Function
    Public Sub setCustomDataValue(name As String, value As Object)
        HostData.CustomDataOf(_target)(name) = If(value Is Nothing, "", value.ToString)
    End Sub

    ''' <summary>Selects the object in the host's window: its diagram becomes the active one.</summary>
    Public Sub setFocusiGrafxObject(obj As Object)
        If obj Is Nothing Then Exit Sub
        App.ActiveDiagram = If(TypeOf obj Is IGrafx3.Diagram, obj, CType(obj, IGrafx.DiagramObject).Diagram)
        Focused = obj
    End Sub
    Public Property Focused As Object

    ''' <summary>The shape table's rows (shape types with their list names), in display order.</summary>
    Public Function getShapes4List() As Object
        Return HostData.ToRecordset(Data.Rows("Shape", "", "DisplayOrder"))
    End Function

    ''' <summary>The item table (tblItem) rows of the target's shape type, as a record set.</summary>
    Public Function getAllItems() As Object
        Return HostData.ToRecordset(Data.Rows("Item", "ShapeId = '" & getTargetShapeType() & "'", "DisplayOrder"))
    End Function
End Class

''' <summary>Localized texts by code (table Localize: Code, Value, Value2, Value4).</summary>
Public Class HostTexts
    Private ReadOnly _data As HostData
    Public Sub New(data As HostData)
        _data = data
    End Sub
    Private Function Lookup(code As String, column As String) As String
        Dim rows = _data("Localize").Select("Code = '" & code.Replace("'", "''") & "'")
        If rows.Length = 0 OrElse rows(0).IsNull(column) Then Return ""
        Return CStr(rows(0)(column))
    End Function
    Public Function getValue(code As String) As String
        Return Lookup(code, "Value")
    End Function
    Public Function getValue2(code As String) As String
        Return Lookup(code, "Value2")
    End Function
    Public Function getValue3(code As String) As String
        Return Lookup(code, "Value3")
    End Function
    Public Function getValue4(code As String) As String
        Return Lookup(code, "Value4")
    End Function
End Class

''' <summary>
''' The host's messages (table Message: Code, Text, Buttons). dspMessage shows the text in a
''' message box and returns the user's answer. A test may set Answer: the box is then not shown
''' and that answer is given.
''' </summary>
Public Class HostMessages
    Private ReadOnly _data As HostData
    Public ReadOnly Property Shown As New List(Of String)
    Public Property Answer As MsgBoxResult?
    Public Sub New(data As HostData)
        _data = data
    End Sub
    Public Function dspMessage(code As String, Optional values As String() = Nothing) As MsgBoxResult
        Dim rows = _data("Message").Select("Code = '" & code.Replace("'", "''") & "'")
        If rows.Length = 0 Then Throw New ArgumentException("No message " & code)
        Dim text = CStr(rows(0)("Text"))
        If values IsNot Nothing Then text = String.Format(text, values.Cast(Of Object).ToArray())
        Shown.Add(code & ": " & text)
        Dim buttons = CType(CInt(rows(0)("Buttons")), MsgBoxStyle)
        If Answer.HasValue Then Return Answer.Value
        Return MsgBox(text, buttons, code)
    End Function
End Class

''' <summary>System settings by code (table System: Code, Value).</summary>
Public Class HostSettings
    Private ReadOnly _data As HostData
    Public Sub New(data As HostData)
        _data = data
    End Sub
    Public Function getValue(code As String) As String
        Dim rows = _data("System").Select("Code = '" & code.Replace("'", "''") & "'")
        Return If(rows.Length = 0, "", CStr(rows(0)("Value")))
    End Function
End Class

''' <summary>The report settings: rows of VariousSetting with Code REPORT, by SubCode.</summary>
Public Class HostVariousSettings
    Private ReadOnly _data As HostData
    Public Sub New(data As HostData)
        _data = data
    End Sub
    Private Function Lookup(subCode As String, column As String) As String
        Dim rows = _data("VariousSetting").Select("Code = 'REPORT' AND SubCode = '" & subCode.Replace("'", "''") & "'")
        If rows.Length = 0 OrElse rows(0).IsNull(column) Then Return ""
        Return CStr(rows(0)(column))
    End Function
    Public Function getValue(subCode As String) As String
        Return Lookup(subCode, "Value")
    End Function
    Public Function getValue2(subCode As String) As String
        Return Lookup(subCode, "Value2")
    End Function
End Class

''' <summary>The shape table's row for the target's shape type.</summary>
Public Class HostShapeInfo
    Private ReadOnly _host As HostParameter
    Public Sub New(host As HostParameter)
        _host = host
    End Sub
    Public Function getShapeInfo() As Object
        Return HostData.ToRecordset(_host.Data.Rows("Shape", "Id = '" & _host.getTargetShapeType() & "'"))
    End Function
End Class

Public Class HostEnvironment
    Private ReadOnly _host As HostParameter
    Public Sub New(host As HostParameter)
        _host = host
    End Sub
    ''' <summary>The active diagram's diagram type (its custom data bp_DiagramType), until a job sets another.</summary>
    Private _diagramType As String
    Public Property DiagramType As String
        Get
            Return If(_diagramType, _host.getTargetCustomDataValue(_host.App.ActiveDiagram, "bp_DiagramType"))
        End Get
        Set(value As String)
            _diagramType = value
        End Set
    End Property
End Class
