''' <summary>
''' Gathers the string names under which per-shape values are stored as custom data, nearly all
''' beginning with "bp_", and derives the names that depend on context. getInsertCustomDataName
''' picks the name prefix for a newly inserted value from an item type.
''' getResultDecTreeCustomDataName turns a decision-tree name into its result name, and the two
''' target-risk helpers append a one-based number to a base name from Item. getExCustomDataNames
''' collects a fixed subset of the Item names into an array, and getAutoComputeResult evaluates a
''' formula string, yielding an empty string on any failure.
''' </summary>
Public Class clsCustomData

    ''' <summary>
    ''' Common leading text of the names below; every F_PREFIX_ constant in this class starts with
    ''' it.
    ''' </summary>
    Public Const F_PREFIX_CUSTOMDATA As String = "bp_"
    ''' <summary>
    ''' Fallback name used by getInsertCustomDataName for any item type it does not map to a
    ''' dedicated prefix.
    ''' </summary>
    Public Const F_PREFIX_USERDEFINE As String = "bp_UserDefine"
    Public Const F_PREFIX_DECISION_TREE As String = "bp_DecTree"
    ''' <summary>
    ''' Pairs with F_PREFIX_DECISION_TREE: getResultDecTreeCustomDataName swaps that prefix for this
    ''' one to form the result name of a tree.
    ''' </summary>
    Public Const F_PREFIX_DECISION_TREE_RESULT As String = "bp_ResultDecTree"

    Public Const F_PREFIX_AUTO_COMPUTE As String = "bp_AutoComp"

    Public Const F_PREFIX_PROCESSINFO_ID As String = "bp_ProcInfoId"
    Public Const F_PREFIX_PROCESSINFO_NAME As String = "bp_ProcInfoName"

    Public Const F_PREFIX_CROSSMATRIX As String = "bp_CrossMatrix"

    Public Const F_AUTOCOMPUTE_BRACKETS_START As String = "["
    Public Const F_AUTOCOMPUTE_BRACKETS_END As String = "]"

    ''' <summary>
    ''' Evaluates the expression with DataTable.Compute on an empty table with an empty filter, and
    ''' the Object result is converted to String, so "(2+3)*4" yields "20". Column references cannot
    ''' resolve on the empty table. Any syntax or evaluation error is swallowed and leaves the empty
    ''' string, so callers cannot tell a failure from an empty result.
    ''' </summary>
    Public Shared Function getAutoComputeResult(p_strFormula As String) As String
        Dim strResult As String = ""
        Try
            Dim dt As New DataTable
            strResult = dt.Compute(p_strFormula, "")
        Catch ex As Exception
        End Try

        Return strResult
    End Function

    ''' <summary>
    ''' Maps an item type, passed as its numeric text, to the prefix for a new custom data name:
    ''' "101" (TYPE_EXT_AUTO_COMPUTE) gives "bp_AutoComp", while "2" or any unlisted type gives
    ''' "bp_UserDefine". Select Case compares the string against the enum values numerically, so
    ''' text that is not a number cannot be converted and raises a cast error.
    ''' </summary>
    Public Shared Function getInsertCustomDataName(p_strItemType As String) As String
        Dim strInsertCustomDataName As String = F_PREFIX_USERDEFINE

        Select Case p_strItemType
            Case clsTableItem.ItemType.TYPE_PROCESS_INFO_ID
                strInsertCustomDataName = F_PREFIX_PROCESSINFO_ID
            Case clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME
                strInsertCustomDataName = F_PREFIX_PROCESSINFO_NAME
            Case clsTableItem.ItemType.TYPE_EXT_DECISION_TREE
                strInsertCustomDataName = F_PREFIX_DECISION_TREE
            Case clsTableItem.ItemType.TYPE_EXT_AUTO_COMPUTE
                strInsertCustomDataName = F_PREFIX_AUTO_COMPUTE
            Case clsTableItem.ItemType.TYPE_EXT_CROSSMATRIX
                strInsertCustomDataName = F_PREFIX_CROSSMATRIX
            Case Else
                strInsertCustomDataName = F_PREFIX_USERDEFINE
        End Select

        Return strInsertCustomDataName
    End Function

    ''' <summary>
    ''' Returns the result name for a decision-tree name, or an empty string when the name lacks the
    ''' "bp_DecTree" prefix. Replace swaps every occurrence, not only the leading one, so
    ''' "bp_DecTree3" becomes "bp_ResultDecTree3". A Nothing argument fails at StartsWith with a
    ''' NullReferenceException.
    ''' </summary>
    Public Shared Function getResultDecTreeCustomDataName(p_strDecTreeName As String) As String
        Dim strDecTreeResultName As String = ""

        If p_strDecTreeName.StartsWith(F_PREFIX_DECISION_TREE) Then
            strDecTreeResultName = Replace(p_strDecTreeName, F_PREFIX_DECISION_TREE, F_PREFIX_DECISION_TREE_RESULT)
        End If

        Return strDecTreeResultName
    End Function

    ''' <summary>
    ''' Builds a numbered target-risk diagram name from a zero-based index given as text. The +
    ''' operator adds numerically because one operand is an Integer, so "0" gives "bp_trFlow1" and
    ''' "4" gives "bp_trFlow5". Non-numeric text raises a cast error.
    ''' </summary>
    Public Shared Function getTargetRiskDiagramIDCustomDataName(p_strIndex As String) As String
        Return Item.F_CUSTOMDATANAME_TARGETRISK_DIAGRAM_ID & (p_strIndex + 1)
    End Function
    ''' <summary>
    ''' Uses the same numbering as the diagram-id variant, here for the object id: index "2" yields
    ''' "bp_trRisk3".
    ''' </summary>
    Public Shared Function getTargetRiskObjectIDCustomDataName(p_strIndex As String) As String
        Return Item.F_CUSTOMDATANAME_TARGETRISK_OBJECTID & (p_strIndex + 1)
    End Function

    ''' <summary>
    ''' Returns a new array on each call, holding 31 names from Item in a fixed order. It includes
    ''' the bare "bp_trFlow" and "bp_trRisk" base names, not their numbered forms. DIAGRAM_TYPE,
    ''' DIAGRAM_ID, SHAPENUMBER, SHAPENAME, SHAPEDETAIL, SHAPETYPE_ID and the two dictionary names
    ''' are left out.
    ''' </summary>
    Public Shared Function getExCustomDataNames() As String()
        Dim strCustomDataName As New List(Of String)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_SHAPETYPE)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_PREFIX)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_DISPLAYNUMBER)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_STARTNUMBER)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_USEPURPOSE)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_TARGETRISK_DIAGRAM_ID)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_TARGETRISK_OBJECTID)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_TARGETRISK_PREFIX)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_TARGETRISK_SHAPENUMBER)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_TARGETRISK_SHAPENUMBER_FULL)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_RULE_CLASSIFICATION_ID)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_RULE_ID)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_RULE_PARAMETERS_ID)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_RULE_PARAMETERS_VALUE)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_ATTACH_CONTENT)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_DEPARTMENT)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_DEPARTMENT_FULL)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_ADD_DEPT_NAME)

        strCustomDataName.Add(Item.F_CUSTOMDATANAME_DETAILDISP_SHAPEID)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_DETAILDISP_STARTNO)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_DETAILDISP_FINALNO)

        strCustomDataName.Add(Item.F_CUSTOMDATANAME_SHAPE_ID)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_SHAPE_OBJECTNAME)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_SHAPE_OBJECTID)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_ATTACHSHAPE_OBJECTID)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_ATTACHSHAPE_SHAPENO_FULL)

        strCustomDataName.Add(Item.F_CUSTOMDATANAME_HIGHCLASSSHAPE_OBJECTID)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_HIGHCLASSSHAPE_SHAPENO_FULL)

        strCustomDataName.Add(Item.F_CUSTOMDATANAME_SHAPE_PHASE)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_DOCUMENT_FILENAME)
        strCustomDataName.Add(Item.F_CUSTOMDATANAME_LASTUPDATE_DATE)

        Return strCustomDataName.ToArray
    End Function

    ''' <summary>
    ''' Nested holder of fixed custom data names, followed by F_DIAG_ names that carry no "bp_"
    ''' prefix. Each value is the exact key text, so spelling and case matter wherever these strings
    ''' are compared.
    ''' </summary>
    Public Class Item

        Public Const F_CUSTOMDATANAME_DIAGRAM_TYPE As String = "bp_DiagramType"
        Public Const F_CUSTOMDATANAME_DIAGRAM_ID As String = "bp_DiagramID"

        Public Const F_CUSTOMDATANAME_SHAPENUMBER As String = "bp_ShapeNumber"
        Public Const F_CUSTOMDATANAME_SHAPENAME As String = "bp_ShapeName"
        Public Const F_CUSTOMDATANAME_SHAPETYPE As String = "bp_ShapeType"
        Public Const F_CUSTOMDATANAME_PREFIX As String = "bp_Prefix"
        Public Const F_CUSTOMDATANAME_DISPLAYNUMBER As String = "bp_DisplayNumber"
        Public Const F_CUSTOMDATANAME_STARTNUMBER As String = "bp_StartNumber"
        ''' <summary>
        ''' The constant's name and its value differ: the stored key is "bp_Content".
        ''' </summary>
        Public Const F_CUSTOMDATANAME_SHAPEDETAIL As String = "bp_Content"

        Public Const F_CUSTOMDATANAME_USEPURPOSE As String = "bp_UsePurpose"

        ''' <summary>
        ''' These two are base names only; the target-risk helpers above append a one-based number
        ''' to them.
        ''' </summary>
        Public Const F_CUSTOMDATANAME_TARGETRISK_DIAGRAM_ID As String = "bp_trFlow"
        Public Const F_CUSTOMDATANAME_TARGETRISK_OBJECTID As String = "bp_trRisk"
        Public Const F_CUSTOMDATANAME_TARGETRISK_PREFIX As String = "bp_trPrefix"
        Public Const F_CUSTOMDATANAME_TARGETRISK_SHAPENUMBER As String = "bp_trShapeNumber"
        Public Const F_CUSTOMDATANAME_TARGETRISK_SHAPENUMBER_FULL As String = "bp_trShapeNumberFull"

        Public Const F_CUSTOMDATANAME_RULE_CLASSIFICATION_ID As String = "bp_RuleClassificationID"
        Public Const F_CUSTOMDATANAME_RULE_ID As String = "bp_RuleID"
        Public Const F_CUSTOMDATANAME_RULE_PARAMETERS_ID As String = "bp_RuleParametersID"
        Public Const F_CUSTOMDATANAME_RULE_PARAMETERS_VALUE As String = "bp_RuleParametersValue"

        Public Const F_CUSTOMDATANAME_ATTACH_CONTENT As String = "bp_AttachContent"
        Public Const F_CUSTOMDATANAME_DEPARTMENT As String = "bp_Department"
        Public Const F_CUSTOMDATANAME_DEPARTMENT_FULL As String = "bp_DepartmentFull"

        Public Const F_CUSTOMDATANAME_ADD_DEPT_NAME As String = "bp_AddedDeptName"

        Public Const F_CUSTOMDATANAME_DETAILDISP_SHAPEID As String = "bp_DetailShapeID"
        Public Const F_CUSTOMDATANAME_DETAILDISP_STARTNO As String = "bp_DetailStartNo"
        Public Const F_CUSTOMDATANAME_DETAILDISP_FINALNO As String = "bp_DetailFinalNo"

        Public Const F_CUSTOMDATANAME_SHAPE_ID As String = "bp_ShapeID"
        Public Const F_CUSTOMDATANAME_SHAPE_OBJECTNAME As String = "bp_ShapeObjectName"
        Public Const F_CUSTOMDATANAME_SHAPE_OBJECTID As String = "bp_ShapeObjectID"
        Public Const F_CUSTOMDATANAME_ATTACHSHAPE_OBJECTID As String = "bp_ShapeAttachObjectID"
        Public Const F_CUSTOMDATANAME_ATTACHSHAPE_SHAPENO_FULL As String = "bp_ShapeAttachShapeNoFull"

        Public Const F_CUSTOMDATANAME_HIGHCLASSSHAPE_OBJECTID As String = "bp_HighClassShapeObjectID"
        Public Const F_CUSTOMDATANAME_HIGHCLASSSHAPE_SHAPENO_FULL As String = "bp_HighClassShapeShapeNoFull"

        Public Const F_CUSTOMDATANAME_SHAPE_PHASE As String = "bp_ShapePhase"
        Public Const F_CUSTOMDATANAME_DOCUMENT_FILENAME As String = "bp_DocumentFileName"
        Public Const F_CUSTOMDATANAME_LASTUPDATE_DATE As String = "bp_LastUpdateDate"

        Public Const F_CUSTOMDATANAME_SHAPETYPE_ID As String = "bp_ShapeTypeID"

        ''' <summary>
        ''' Unlike every custom data name above, these lack the "bp_" prefix, and each plain name
        ''' has an LF counterpart.
        ''' </summary>
        Public Const F_DIAG_PROCESSNAME As String = "ProcessName"
        Public Const F_DIAG_PROCESSNAMELF As String = "ProcessNameLF"
        Public Const F_DIAG_DEPARTMENTNAME As String = "DepartmentName"
        Public Const F_DIAG_CANONICALNAME As String = "CanonicalName"
        Public Const F_DIAG_PHASENAME As String = "PhaseName"
        Public Const F_DIAG_DEPARTMENTNAMELF As String = "DepartmentNameLF"
        Public Const F_DIAG_CANONICALNAMELF As String = "CanonicalNameLF"
        Public Const F_DIAG_PHASENAMELF As String = "PhaseNameLF"

        Public Const F_DIAG_HIGHCLASSNAME As String = "HighClassName"
        Public Const F_DIAG_CONTAINERNAME As String = "ContainerName"

        Public Const F_CUSTOMDATANAME_DICTIONARYID As String = "bp_DictionaryNumber"
        Public Const F_CUSTOMDATANAME_DICTIONARYGROUPID As String = "bp_DictionaryGroupID"

    End Class

End Class
