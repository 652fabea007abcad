''' <summary>
''' Holds the DiagramType table name and its column names as constants for code that reads or writes
''' that table's rows.
''' </summary>
Public Class clsTableDiagramType

    Public Const TABLENAME As String = "DiagramType"

    Public Class Column
        Public Const ID As String = "Id"
        Public Const Name As String = "Name"
        Public Const UseType As String = "UseType"
        Public Const DefaultPalette As String = "DefaultPalette"
        Public Const SystemDefaultPalette As String = "SystemDefaultPalette"
        Public Const DeleteFlag As String = "DeleteFlag"
    End Class
End Class
