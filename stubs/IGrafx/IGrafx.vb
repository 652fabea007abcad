' Stand-in for the host's type library, namespace IGrafx: the host program cannot be had here.
' An in-memory model of the application, diagram objects with their custom data, links and
' property lists. Only the members that BrideNo calls are here.
Namespace IGrafx

    Public Class Application
        Public Event UserEvent(EventIdentifier As String, Parameter As Object)

        Public ReadOnly Property Documents As New Collection(Of IGrafx3.Document)
        Public ReadOnly Property FontNames As New Collection(Of String)
        Public Property ActiveDiagram As IGrafx3.Diagram

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        ''' <summary>What the host does when a user picks a menu entry.</summary>
        Public Sub RaiseUserEvent(EventIdentifier As String, Parameter As Object)
            RaiseEvent UserEvent(EventIdentifier, Parameter)
        End Sub
    End Class

    ''' <summary>A one-based collection, as the host's collections are.</summary>
    Public Class Collection(Of T)
        Implements IEnumerable
        Private ReadOnly _items As New List(Of T)

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return _items(index - 1)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property
        Public Function Add(value As T) As T
            _items.Add(value)
            Return value
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

    Public Class DiagramObject
        Public Property ID As Integer
        Public Property ObjectName As String = ""
        Public Property Diagram As IGrafx3.Diagram
        ''' <summary>Custom data by name: the values the add-in reads and writes.</summary>
        Public ReadOnly Property CustomData As New Dictionary(Of String, String)
        Public ReadOnly Property Links As New Collection(Of Link)
    End Class

    Public Class Link
        Public Property Target As String = ""
        Public Property Description As String = ""
    End Class

    Public Class [Property]
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class PropertyList
        Private ReadOnly _items As New List(Of [Property])
        Public Property Name As String
        Public Property Owner As Object
        Public Property Deleted As Boolean

        Default Public ReadOnly Property Item(index As Object) As [Property]
            Get
                If TypeOf index Is String Then
                    Return _items.First(Function(p) p.Name = CStr(index))
                End If
                Return _items(CInt(index) - 1)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property
        Public Function ItemExists(name As String) As Boolean
            Return _items.Any(Function(p) p.Name = name)
        End Function
        ''' <summary>Sets a property, adding it when it is not there yet.</summary>
        Public Sub SetValue(name As String, value As Object)
            Dim p = _items.FirstOrDefault(Function(x) x.Name = name)
            If p Is Nothing Then
                _items.Add(New [Property] With {.Name = name, .Value = value})
            Else
                p.Value = value
            End If
        End Sub
        Public Sub Remove(name As String)
            _items.RemoveAll(Function(p) p.Name = name)
        End Sub
        ''' <summary>Removes the whole list from its owner.</summary>
        Public Sub Delete()
            _items.Clear()
            Deleted = True
        End Sub
    End Class

End Namespace

Namespace IGrafx3

    Public Class Document
        Public Property Name As String = ""
        Public Property Locked As Boolean
        Public ReadOnly Property Diagrams As New IGrafx.Collection(Of Diagram)
    End Class

    Public Class Diagram
        Public Property Name As String = ""
        Public Property Document As Document
        Public ReadOnly Property DiagramObjects As New IGrafx.Collection(Of IGrafx.DiagramObject)
        ''' <summary>The diagram's own custom data.</summary>
        Public ReadOnly Property CustomData As New Dictionary(Of String, String)
        ''' <summary>Property lists by name.</summary>
        Public ReadOnly Property PropertyLists As New Dictionary(Of String, IGrafx.PropertyList)

        Public Function Find(id As Integer) As IGrafx.DiagramObject
            For Each o As IGrafx.DiagramObject In DiagramObjects
                If o.ID = id Then Return o
            Next
            Return Nothing
        End Function
    End Class

End Namespace
