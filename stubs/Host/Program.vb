' Stand-in for the host program (the diagram program that loads BrideNo), which can't be had
' here. It opens its sample document, starts the add-in through its start class, raises UserEvent
' as the host does when a user picks a menu entry, and prints what the job changed.
' Run: mono BrideNoHost.exe <EventIdentifier> [name=value ...]
Public Module Program

    <STAThread>
    Public Function Main(args As String()) As Integer
        If args.Length = 0 Then
            Console.WriteLine("usage: BrideNoHost.exe <EventIdentifier> [name=value ...]")
            Return 2
        End If
        ' Without an X display (jobs that open no window), Mono's Windows Forms can't start.
        If Environment.OSVersion.Platform = PlatformID.Win32NT OrElse Environment.GetEnvironmentVariable("DISPLAY") <> "" Then Application.EnableVisualStyles()
        Dim run As New HostRun(args.Skip(1).ToArray())
        run.Raise(args(0))
        For Each line In run.Report()
            Console.WriteLine(line)
        Next
        Return 0
    End Function

End Module

''' <summary>
''' One run of the host: the sample document, the parameter object, the add-in's start and the
''' event. The tests use it as the program does.
''' </summary>
Public Class HostRun
    Public ReadOnly Property Data As HostData
    Public ReadOnly Property App As IGrafx.Application
    Public ReadOnly Property FLX_Parameter As HostParameter
    Public ReadOnly Property Parameter As New HostEventParameter
    Private ReadOnly _before As Dictionary(Of String, String)

    ''' <param name="args">name=value pairs: target=ObjectName picks the target shape, the rest go
    ''' to the parameter object's Args.</param>
    Public Sub New(args As String(), Optional dataFile As String = Nothing)
        Data = New HostData(If(dataFile, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HostData.xml")))
        App = Data.OpenDocuments()
        FLX_Parameter = New HostParameter(Data, App)
        For Each a In args
            Dim i = a.IndexOf("="c)
            If i > 0 Then FLX_Parameter.Args(a.Substring(0, i)) = a.Substring(i + 1)
        Next
        If FLX_Parameter.Args.ContainsKey("target") Then
            FLX_Parameter.TargetIgrafxObj = Data.FindObject(App, FLX_Parameter.Args("target"))
        End If
        If FLX_Parameter.Args.ContainsKey("formula") Then Parameter("AutoComputeFormula") = FLX_Parameter.Args("formula")
        _before = Data.Snapshot(App)
        ' The add-in's start class takes the application, as when the host loads it.
        Dim addIn As New BrideNo.Connect
        addIn.OnConnection(App)
    End Sub

    Public Sub Raise(eventIdentifier As String)
        Parameter("FLX_Parameter") = FLX_Parameter
        FLX_Parameter.ErrorInfo = New HostErrorInfo
        App.RaiseUserEvent(eventIdentifier, Parameter)
    End Sub

    ''' <summary>What the job changed: ErrorInfo, custom data and property lists, what was handed.</summary>
    Public Function Changes() As List(Of String)
        Return Data.Compare(_before, Data.Snapshot(App))
    End Function

    Public Function Report() As List(Of String)
        Dim lines As New List(Of String)
        If FLX_Parameter.ErrorInfo Is Nothing Then
            lines.Add("ErrorInfo: cleared")
        Else
            lines.Add("ErrorInfo: Number=" & FLX_Parameter.ErrorInfo.Number & " Description=" & FLX_Parameter.ErrorInfo.Description)
        End If
        If Parameter.Contains("AutoComputeResult") Then lines.Add("AutoComputeResult: " & CStr(Parameter("AutoComputeResult")))
        For Each c In Changes()
            lines.Add("changed: " & c)
        Next
        For Each h In FLX_Parameter.Handed
            lines.Add("handed: " & h)
        Next
        Return lines
    End Function
End Class

''' <summary>The event's parameter object, indexed by name.</summary>
Public Class HostEventParameter
    Private ReadOnly _values As New Dictionary(Of String, Object)
    Default Public Property Item(name As String) As Object
        Get
            Dim value As Object = Nothing
            _values.TryGetValue(name, value)
            Return value
        End Get
        Set(value As Object)
            _values(name) = value
        End Set
    End Property
    Public Function Contains(name As String) As Boolean
        Return _values.ContainsKey(name)
    End Function
End Class

Public Class HostErrorInfo
    Public Property Number As String = ""
    Public Property Description As String = ""
    Public Property Source As String = ""
End Class
