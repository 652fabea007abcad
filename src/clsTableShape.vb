''' <summary>
''' Collects fixed identifiers for shape table data: a nested class of string constants that name
''' data columns, and an enumeration of numeric shape type codes. Nothing here holds state or runs
''' logic. Code that uses these members can write each column name and each type code in one place.
''' </summary>
Public Class clsTableShape

#Region "列挙体"
    ''' <summary>
    ''' Each constant's value is the exact column name text. Renaming a value changes which column a
    ''' lookup by that name matches. Names and values do not always agree in case: DiagramTypeID
    ''' holds "DiagramTypeId" and ID holds "Id".
    ''' </summary>
    Public Class Column
        Public Const UniqueNo As String = "UniqueNo"
        Public Const DiagramTypeID As String = "DiagramTypeId"
        Public Const PurposeId As String = "PurposeId"
        Public Const ShapeTypeId As String = "ShapeTypeId"
        Public Const ShapeTypeName As String = "ShapeTypeName"
        Public Const ID As String = "Id"
        Public Const Name As String = "Name"
        Public Const ListDispName As String = "ListDispName"
        ''' <summary>
        ''' ListDispName and ListDispName_Replace are two separate column names. Code that uses one
        ''' does not reach the other.
        ''' </summary>
        Public Const ListDispName_Replace As String = "ListDispName_Replace"
        Public Const Prefix As String = "Prefix"
        Public Const PurposeName As String = "PurposeName"
        Public Const DiagramTypeUseType As String = "DiagramTypeUseType"
        Public Const PurposeUseType As String = "PurposeUseType"
        Public Const NewPositionX As String = "NewPositionX"
        Public Const NewPositionY As String = "NewPositionY"
        Public Const DefaultColor As String = "DefaultColor"
        Public Const DeleteFlag As String = "DeleteFlag"
        Public Const DisplayOrder As String = "DisplayOrder"
        Public Const VertOffsetPositionX As String = "VertOffsetPositionX"
        Public Const VertOffsetPositionY As String = "VertOffsetPositionY"
        Public Const HorzOffsetPositionX As String = "HorzOffsetPositionX"
        Public Const HorzOffsetPositionY As String = "HorzOffsetPositionY"
        Public Const Memo As String = "Memo"
        Public Const MemoFlag As String = "MemoFlag"
        Public Const RenumberCheck As String = "RenumberCheck"
        Public Const RenumberStartNo As String = "RenumberStartNo"
    End Class

    ''' <summary>
    ''' Every member has an explicit value, so the number, not the declaration order, defines each
    ''' code. The values run 1 to 13 and then jump to 21; a stored 14 to 20 converts to an unnamed
    ''' ShapeType.
    ''' </summary>
    Public Enum ShapeType
        TYPE_DIAGRAM = 1
        TYPE_ACTIVITYMAP = 2
        TYPE_ACTIVITY = 3
        TYPE_INCIDENT_STRATEGY = 4
        TYPE_INCIDENT_KPI = 5
        TYPE_INCIDENT_ACCIDENT = 6
        TYPE_INCIDENT_RISK = 7
        TYPE_INCIDENT_CONTROL = 8
        TYPE_DETAILDISP = 9
        TYPE_ATTACH_DETAIL = 10
        TYPE_ATTACH_REGULATION = 11
        TYPE_ATTACH_DOCUMENT = 12
        TYPE_ATTACH_SYSTEM = 13
        TYPE_DIAGRAMINFO = 21
    End Enum

#End Region

End Class
