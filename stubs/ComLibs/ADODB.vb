' Stand-in for the COM library ADODB (CreateObject("ADODB.Recordset")), which can't be had here:
' an in-memory recordset with the members that BrideNo and the host stand-in call.
Imports System.Runtime.InteropServices

Namespace ADODB

    Public Class Field
        Public Property Name As String
        Public Property Type As Integer
        Public Property DefinedSize As Integer
    End Class

    Public Class Fields
        Implements IEnumerable
        Private ReadOnly _items As New List(Of Field)

        Public Sub Append(Name As String, Type As Integer, Optional DefinedSize As Integer = 0)
            _items.Add(New Field With {.Name = Name, .Type = Type, .DefinedSize = DefinedSize})
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property
        Public Function Contains(name As String) As Boolean
            Return _items.Any(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

    <ProgId("ADODB.Recordset")>
    Public Class Recordset
        Private ReadOnly _rows As New List(Of Dictionary(Of String, Object))
        Private _position As Integer
        Private _isOpen As Boolean
        Public ReadOnly Property Fields As New Fields

        Public Sub Open()
            _isOpen = True
        End Sub
        Public Sub AddNew()
            If Not _isOpen Then Throw New InvalidOperationException("The recordset is not open.")
            _rows.Add(New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase))
            _position = _rows.Count - 1
        End Sub
        ''' <summary>
        ''' Saves nothing in this stub, because the collect setter writes straight into the row; ADO
        ''' keeps an added record pending until Update or a move.
        ''' </summary>
        Public Sub Update()
        End Sub

        ''' <summary>The current record's value of a field; Nothing where it holds none.</summary>
        Public Property collect(name As String) As Object
            Get
                If Not Fields.Contains(name) Then Throw New ArgumentException("No field " & name)
                Dim value As Object = Nothing
                _rows(_position).TryGetValue(name, value)
                Return value
            End Get
            Set(value As Object)
                If Not Fields.Contains(name) Then Throw New ArgumentException("No field " & name)
                _rows(_position)(name) = value
            End Set
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                Return _rows.Count
            End Get
        End Property
        Public ReadOnly Property EOF As Boolean
            Get
                Return _position >= _rows.Count
            End Get
        End Property
        Public Sub MoveFirst()
            _position = 0
        End Sub
        Public Sub MoveNext()
            ' Moving past the end only raises the position here, whereas ADO raises an error when
            ' MoveNext is called with EOF already True.
            _position += 1
        End Sub
    End Class

End Namespace
