' Stand-in for the COM library Scripting (CreateObject("Scripting.Dictionary")), which can't be
' had here: a keyed dictionary with the members that BrideNo and the host stand-in call.
Imports System.Runtime.InteropServices

Namespace Scripting

    <ProgId("Scripting.Dictionary")>
    Public Class Dictionary
        Implements IEnumerable
        Private ReadOnly _items As New Specialized.OrderedDictionary

        ''' <summary>Reading a missing key adds it with an empty value, as the COM dictionary does.</summary>
        Default Public Property Item(key As Object) As Object
            Get
                If Not _items.Contains(key) Then _items.Add(key, Nothing)
                Return _items(key)
            End Get
            Set(value As Object)
                _items(key) = value
            End Set
        End Property
        Public Sub Add(key As Object, value As Object)
            _items.Add(key, value)
        End Sub
        Public Function Exists(key As Object) As Boolean
            Return _items.Contains(key)
        End Function
        Public Sub Remove(key As Object)
            _items.Remove(key)
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property
        Public Function Keys() As Object()
            Return _items.Keys.Cast(Of Object).ToArray()
        End Function
        Public Function Items() As Object()
            Return _items.Values.Cast(Of Object).ToArray()
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.Keys.GetEnumerator()
        End Function
    End Class

End Namespace
