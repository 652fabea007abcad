''' <summary>
''' Names the Item table's columns and defines the numeric codes for item types, input checks and
''' attribute values, then classifies item types. Item types arrive as numeric strings. Most
''' predicates test them in Select Case against enum members, which compares numbers, while
''' isDecisionTree and isCrossMatrixAxisItemInputType compare text against CStr of a member. The
''' list predicates split the list types: single-select holds TYPE_EXT_RADIO, TYPE_DROPDOWN and
''' TYPE_LISTBOX_OPTION, multi-select holds TYPE_EXT_CHECK and TYPE_LISTBOX, and TYPE_COMBO is in
''' neither.
''' </summary>
Public Class clsTableItem

    ''' <summary>
    ''' Separator between the codes in an InputCondition value; isExistsCheckInput splits on exactly
    ''' one space.
    ''' </summary>
    Public Const INPUT_CONDITION_DELIMITER As String = " "

    Public Const EXTITEM_TABPAGE_NAME_PREFIX As String = "ExtItem"

    Public Class Column
        Public Const ShapeId As String = "ShapeId"
        Public Const ID As String = "Id"
        Public Const Genre As String = "Genre"
        Public Const Name As String = "Name"
        Public Const DispName As String = "DispName"
        Public Const ItemType As String = "Type"
        Public Const ItemAttribute As String = "Attribute"
        Public Const InputCondition As String = "InputCondition"
        Public Const Format As String = "Format"
        Public Const Length As String = "Length"
        Public Const CustomDataName As String = "CustomDataName"
        Public Const DisplayOrder As String = "DisplayOrder"
        Public Const ReferenceShapeID As String = "ReferenceShapeID"
        Public Const ReferenceItemId As String = "ReferenceItemId"
        Public Const ParentItemShapeId As String = "ParentItemShapeId"
        Public Const ParentItemId As String = "ParentItemId"
        Public Const ReportCondition As String = "ReportCondition"
        Public Const Explanation As String = "Explanation"
        Public Const FormalDispName As String = "FormalDispName"

        Public Const KeywordQuery As String = "KeywordQuery"
        Public Const CustomDataValue As String = "CustomDataValue"
        Public Const CustomDataValueDisp As String = "CustomDataValueDisp"

        Public Const ShapeName As String = "ShapeName"
    End Class

    ''' <summary>
    ''' Numbered kinds of input check, starting at 1, with no member for zero.
    ''' </summary>
    Public Enum InputType
        TYPE_NECESSARY = 1
        TYPE_NUMERIC = 2
        TYPE_DUPLICATE = 3
        TYPE_ALPHANUMERIC = 4
        TYPE_DECIMAL = 5
        TYPE_DATE = 6
        TYPE_ALPHANUM_MARK = 7
        TYPE_DROPLIST = 8
        TYPE_DROPLIST_NUM_CHECK = 9
        TYPE_LIST = 10
        TYPE_NO_SPECIAL = 11
    End Enum

    ''' <summary>
    ''' Type codes 1 to 23 are ordinary and extended controls, while the decision tree, auto compute
    ''' and cross matrix types sit apart at 100 to 102. These numbers are the text the predicates
    ''' below receive, so renumbering changes how every predicate classifies the same input.
    ''' </summary>
    Public Enum ItemType
        TYPE_LABEL = 1
        TYPE_TEXTBOX_SINGLE = 2
        TYPE_LISTBOX = 3
        TYPE_COMBO = 4
        TYPE_OPTION = 5
        TYPE_CHECK = 6
        TYPE_COMMAND = 7
        TYPE_FRAME = 8
        TYPE_PAGE = 9

        TYPE_EXT_SINGLE_TEXT = 10
        TYPE_EXT_MULTI_TEXT = 11
        TYPE_EXT_COMBO = 12
        TYPE_EXT_CHECK = 13
        TYPE_EXT_RADIO = 14

        TYPE_PROCESS_INFO = 15
        TYPE_PROCESS_INFO_ID = 16
        TYPE_PROCESS_INFO_NAME = 17

        TYPE_EXT_CLASSIFICATION = 18
        TYPE_DROPDOWN = 19

        TYPE_TEXTBOX_MULTI = 20
        TYPE_LISTBOX_OPTION = 21

        TYPE_EXT_CHECK_AND_FREE = 22
        TYPE_EXT_RADIO_AND_FREE = 23

        TYPE_EXT_DECISION_TREE = 100
        TYPE_EXT_AUTO_COMPUTE = 101

        TYPE_EXT_CROSSMATRIX = 102

    End Enum

    ''' <summary>
    ''' Attribute values are held as text constants rather than as an enum.
    ''' </summary>
    Public Class Attribute
        Public Const Enable As String = "Enable"
        Public Const Disable As String = "Disable"
        Public Const Hide As String = "Hide"
        Public Const Display As String = "Display"

    End Class

    ''' <summary>
    ''' True for the six list-backed types: TYPE_LISTBOX, TYPE_COMBO, TYPE_EXT_CHECK,
    ''' TYPE_EXT_RADIO, TYPE_DROPDOWN and TYPE_LISTBOX_OPTION. Passing p_blExCombo removes
    ''' TYPE_COMBO, so "4" gives True normally and False with the flag. TYPE_EXT_COMBO (12) is never
    ''' counted.
    ''' </summary>
    Public Shared Function isListDataInputType(p_strItemType As String, Optional p_blExCombo As Boolean = False) As Boolean

        Dim isListDataInputTypeForRtn As Boolean = False

        Select Case p_strItemType
            Case clsTableItem.ItemType.TYPE_LISTBOX, clsTableItem.ItemType.TYPE_COMBO,
                 clsTableItem.ItemType.TYPE_EXT_CHECK, clsTableItem.ItemType.TYPE_EXT_RADIO,
                 clsTableItem.ItemType.TYPE_DROPDOWN,
                 clsTableItem.ItemType.TYPE_LISTBOX_OPTION
                isListDataInputTypeForRtn = True
        End Select

        If p_blExCombo AndAlso p_strItemType = ItemType.TYPE_COMBO Then
            isListDataInputTypeForRtn = False
        End If

        Return isListDataInputTypeForRtn

    End Function

    ''' <summary>
    ''' True for ten item types: the extended controls plus the decision tree, auto compute and
    ''' cross matrix types. TYPE_EXT_CLASSIFICATION is not among them, and isNotInputItem treats it
    ''' as taking no input.
    ''' </summary>
    Public Shared Function isExtItem(p_strItemType As String) As Boolean
        Dim isExtItemForRtn As Boolean = False

        Select Case p_strItemType
            Case clsTableItem.ItemType.TYPE_EXT_AUTO_COMPUTE, clsTableItem.ItemType.TYPE_EXT_CHECK,
                clsTableItem.ItemType.TYPE_EXT_CHECK_AND_FREE,
                clsTableItem.ItemType.TYPE_EXT_COMBO,
                clsTableItem.ItemType.TYPE_EXT_DECISION_TREE,
                clsTableItem.ItemType.TYPE_EXT_MULTI_TEXT,
                clsTableItem.ItemType.TYPE_EXT_RADIO, clsTableItem.ItemType.TYPE_EXT_RADIO_AND_FREE,
                clsTableItem.ItemType.TYPE_EXT_SINGLE_TEXT,
                clsTableItem.ItemType.TYPE_EXT_CROSSMATRIX
                isExtItemForRtn = True
        End Select

        Return isExtItemForRtn
    End Function

    ''' <summary>
    ''' Unlike the other checks, this is an instance method. It splits the condition on single
    ''' spaces and looks for an exact, case-sensitive match of the mode. So "1 3" with mode "3"
    ''' gives True, "13" with mode "3" gives False, and doubled spaces only add empty tokens. A
    ''' blank or whitespace-only condition gives False without splitting.
    ''' </summary>
    Public Function isExistsCheckInput(p_strInputCondition As String, p_strCheckMode As String) As Boolean
        Dim blnExistsCheckInputForRtn = False

        If Trim(p_strInputCondition) <> "" Then
            Dim strInputCondition As String
            For Each strInputCondition In Split(p_strInputCondition, clsTableItem.INPUT_CONDITION_DELIMITER)
                If p_strCheckMode = strInputCondition Then
                    blnExistsCheckInputForRtn = True
                    Exit For
                End If
            Next
        End If

        Return blnExistsCheckInputForRtn
    End Function

    ''' <summary>
    ''' True only for the two multi-line text types, TYPE_TEXTBOX_MULTI (20) and TYPE_EXT_MULTI_TEXT
    ''' (11).
    ''' </summary>
    Public Shared Function isMultiLineItem(p_strItemType As String) As Boolean

        Dim isMultiLineItemForRtn As Boolean = False

        Select Case p_strItemType
            Case clsTableItem.ItemType.TYPE_TEXTBOX_MULTI, clsTableItem.ItemType.TYPE_EXT_MULTI_TEXT
                isMultiLineItemForRtn = True
        End Select

        Return isMultiLineItemForRtn
    End Function

    ''' <summary>
    ''' True for the six types that hold no value: command, process info, page, extended
    ''' classification, frame and label. The process info id and name types (16, 17) are not
    ''' included.
    ''' </summary>
    Public Shared Function isNotInputItem(p_strItemType As String) As Boolean

        Dim isNotInputItemForRtn As Boolean = False

        Select Case p_strItemType

            Case clsTableItem.ItemType.TYPE_COMMAND, clsTableItem.ItemType.TYPE_PROCESS_INFO,
                 clsTableItem.ItemType.TYPE_PAGE, clsTableItem.ItemType.TYPE_EXT_CLASSIFICATION,
                 clsTableItem.ItemType.TYPE_FRAME,
                 clsTableItem.ItemType.TYPE_LABEL
                isNotInputItemForRtn = True
        End Select

        Return isNotInputItemForRtn
    End Function

    ''' <summary>
    ''' The single-select half of the list types. Together with isMultiSelectListInputType it covers
    ''' every type that isListDataInputType accepts except TYPE_COMBO.
    ''' </summary>
    Public Shared Function isSingleSelectListInputType(p_strItemType As String) As Boolean

        Dim isSingleSelectListInputTypeForRtn As Boolean = False

        Select Case p_strItemType
            Case clsTableItem.ItemType.TYPE_EXT_RADIO, clsTableItem.ItemType.TYPE_DROPDOWN,
                 clsTableItem.ItemType.TYPE_LISTBOX_OPTION
                isSingleSelectListInputTypeForRtn = True
        End Select

        Return isSingleSelectListInputTypeForRtn
    End Function


    ''' <summary>
    ''' Compares as text against "100" rather than numerically as the Select Case checks do, so the
    ''' input must be exactly that string.
    ''' </summary>
    Public Shared Function isDecisionTree(p_strItemType As String) As Boolean

        Dim isDecisionTreeForRtn As Boolean = False

        If p_strItemType = CStr(clsTableItem.ItemType.TYPE_EXT_DECISION_TREE) Then
            isDecisionTreeForRtn = True
        End If

        Return isDecisionTreeForRtn
    End Function

    ''' <summary>
    ''' Only TYPE_EXT_RADIO, given as the exact text "14", counts as a cross matrix axis item.
    ''' </summary>
    Public Shared Function isCrossMatrixAxisItemInputType(p_strItemType As String) As Boolean

        Dim isCrossMatrixAxisItemInputTypeForRtn As Boolean = False

        If p_strItemType = CStr(clsTableItem.ItemType.TYPE_EXT_RADIO) Then
            isCrossMatrixAxisItemInputTypeForRtn = True
        End If
        Return isCrossMatrixAxisItemInputTypeForRtn
    End Function

    ''' <summary>
    ''' The multi-select half of the list types: TYPE_EXT_CHECK and TYPE_LISTBOX.
    ''' </summary>
    Public Shared Function isMultiSelectListInputType(p_strItemType As String) As Boolean

        Dim isMultiSelectListInputTypeForRtn As Boolean = False

        Select Case p_strItemType
            Case clsTableItem.ItemType.TYPE_EXT_CHECK, clsTableItem.ItemType.TYPE_LISTBOX
                isMultiSelectListInputTypeForRtn = True
        End Select

        Return isMultiSelectListInputTypeForRtn
    End Function


End Class
