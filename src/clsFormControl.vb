' Binds item definition rows to Windows Forms controls on a cmpFormBase, and moves values between
' those controls and the custom data reached through the form's FLX_Parameter. setFormData drives
' the loading. For each row of getAllItems it finds the controls through getFormObjects, using a
' type prefix plus the item's Name. It then applies definitions and attributes, binds list data,
' fills in stored values and locks controls when the parameter reports a lock. The DataRow left in
' each control's Tag is the state that later passes share, so checkItemData and
' saveFormData2CustomData only see controls that setDefineData2Control has tagged, and setFormData
' must run before them. Grids recognised by getListBoxType are checked and saved row by row from
' their bound DataTable, which the nested DataSource class unwraps, while the Shared members are
' helpers that need no instance.
Option Explicit On

Imports System.Windows.Forms

''' <summary>
''' One instance serves one input form: every instance member reads InputForm, mainly its
''' FLX_Parameter, while the Shared members take everything they need as arguments.
''' </summary>
Public Class clsFormControl
    ''' <summary>
    ''' Kinds of list controls that getListBoxType recognises from a control's lowercased name.
    ''' Members without explicit values number from 0 upward in declaration order, and any unmapped
    ''' name falls to F_LISTTYPE_NORMAL (99). setListData, checkItemData and saveFormData2CustomData
    ''' each branch on this value.
    ''' </summary>
    Enum LISTBOX_TYPE
        F_LISTTYPE_EXTITEM
        F_LISTTYPE_REMARKS
        F_LISTTYPE_TARGET_RISK
        F_LISTTYPE_PROCESSINFO
        F_LISTTYPE_NUMBER_SETTING
        F_LISTTYPE_SHAPE
        F_LISTTYPE_RULEINFO
        F_LISTTYPE_RULE
        F_LISTTYPE_PARAMETER
        F_LISTTYPE_USEPURPOSE           '用途リスト
        F_LISTTYPE_DETAILDISP           '詳細展開リスト
        F_LISTTYPE_RENUMBER             'マップ再採番リスト
        F_LISTTYPE_EXTCLASS             '拡張分類情報リスト
        F_LISTTYPE_DIAGRAMTYPE          '図タイプドロップダウンリスト
        F_LISTTYPE_ACCIDENT_TARGET_RISK '事故ハザード設定リスト
        F_LISTTYPE_COMPLIANCE_LAW       'コンプライアンス法令情報一覧
        F_LISTTYPE_SHAPETYPE
        F_LISTTYPE_PROCESSLEVEL
        F_LISTTYPE_NORMAL = 99          '通常コントロール
    End Enum

    ''' <summary>
    ''' Form whose controls are bound, filled, checked and saved; it is also the source of
    ''' FLX_Parameter, through which item definitions, lists, custom data values and messages are
    ''' read or written.
    ''' </summary>
    Private _InputForm As cmpFormBase
    Public Property InputForm() As cmpFormBase
        Get
            Return _InputForm
        End Get
        Set(value As cmpFormBase)
            _InputForm = value
        End Set
    End Property

    ''' <summary>
    ''' Most instance members read InputForm.FLX_Parameter directly, so the form passed here is
    ''' expected to be non-null.
    ''' </summary>
    Public Sub New(ByVal p_objForm As cmpFormBase)
        Me.InputForm = p_objForm
    End Sub

    '-----------------------------------------------------------------------
    '処理    ：フォームアイテムの値をiGRAFX情報からフォームに設定する処理
    '-----------------------------------------------------------------------
    Public Sub setFormData()
        ' Each row of getAllItems is matched to its controls, which receive definitions, list
        ' data, attribute, stored value and, when the parameter reports a lock, a forced lock.
        ' Every control on the form is then swept through setControlLocked. This is the pass that
        ' places each definition DataRow in its control's Tag.
        Dim blLock As Boolean
        Dim alFormControls As ArrayList
        Dim objControl As Object

        ' Read once and converted with CBool; the same flag drives the forced lock per item below
        ' and the sweep over all controls at the end.
        blLock = CBool(InputForm.FLX_Parameter.getIsLocked)

        'アイテム定義ごとにコントロールへ定義情報とカスタムデータの値を設定する
        If InputForm IsNot Nothing Then
            For Each drItem As DataRow In InputForm.getAllItems.Rows
                ' Name and Type choose the control name prefix. An item can yield more than one
                ' object, for example a Label plus a DataGridView column for a label item, and a
                ' type with no prefix yields an empty list, so the row is skipped.
                alFormControls = getFormObjects(InputForm, CStr(drItem("Name")), CStr(drItem("Type")))
                For Each objControl In alFormControls
                    ' Must run before the value step: it stores drItem in the control's Tag and
                    ' binds list sources, and getCustomDataValue4Control only fills a control
                    ' whose Tag is this exact row and, for fixed lists, picks among the items
                    ' bound here.
                    setDefineData2Control(objControl, drItem)
                    getCustomDataValue4Control(objControl, drItem)
                    ' The attribute is applied a second time, now with the lock flag, so for a
                    ' locked item the unlock done by the Enable branch is overridden at once by
                    ' setControlLocked(True).
                    setControlAttribute(objControl, CStr(drItem("Attribute")), blLock)
                Next
            Next
        End If

        '保護のかかっているアイテムをロック状態に変更する
        If blLock Then
            ' The sweep also reaches controls tied to no item, such as the add, delete and
            ' decision buttons that setControlLocked recognises by name; types it does not handle
            ' are left alone.
            For Each objControl In getAllContorls(Me.InputForm)
                setControlLocked(objControl, blLock)
            Next
        End If
    End Sub

    '-------------------------------------------------------------------------------------------
    '処理    : フォーム，アイテム名，アイテムタイプから対象アイテムのコントロールを取得する処理
    '返り値  : ArrayList アイテムコントロールを格納したオブジェクト
    '-------------------------------------------------------------------------------------------
    Function getFormObjects(ByVal p_objForm As Form, ByVal p_strItemName As String, ByVal p_strItemType As String) As ArrayList
        Dim alFormObjs As New ArrayList
        Dim strHeadName As String = ""
        Dim alHeadeNames As New ArrayList
        Dim objTabPage As TabPage
        Dim objControls() As Control
        Dim objFoundControls() As Control

        Dim dgvcColumn As DataGridViewColumn

        'フォーム上の全コントロールを取得する
        objControls = getAllContorls(p_objForm)

        ' TYPE_DROPDOWN and TYPE_COMBO share the ddl prefix and so find the same ComboBox;
        ' setDefineData2Control later tells them apart through the row's Type.
        Select Case p_strItemType
            Case clsTableItem.ItemType.TYPE_CHECK
                'チェックボックスの場合
                alHeadeNames.Add("chk")
            Case clsTableItem.ItemType.TYPE_DROPDOWN
                'ドロップダウンリストボックスの場合
                alHeadeNames.Add("ddl")
            Case clsTableItem.ItemType.TYPE_COMMAND
                'ブラウザボタンの場合
                alHeadeNames.Add("cmd")
            Case clsTableItem.ItemType.TYPE_COMBO
                'プルダウンリストボックスの場合
                alHeadeNames.Add("ddl")
            Case clsTableItem.ItemType.TYPE_LABEL
                'ラベルの場合
                alHeadeNames.Add("lbl")
                alHeadeNames.Add("dgvc") 'DataGridViewComboBoxコントロールの場合のみ有効
            Case clsTableItem.ItemType.TYPE_LISTBOX
                'リストボックスの場合
                alHeadeNames.Add("lst")
            Case clsTableItem.ItemType.TYPE_OPTION
                'ラジオボタンの場合
                alHeadeNames.Add("opt")
            Case clsTableItem.ItemType.TYPE_TEXTBOX_MULTI,
                clsTableItem.ItemType.TYPE_TEXTBOX_SINGLE
                'テキストボックスの場合
                alHeadeNames.Add("txt")
            Case clsTableItem.ItemType.TYPE_FRAME
                'グループボックスの場合
                alHeadeNames.Add("grp")
            ' Extended-item pages are created on demand. For name ExtItem3 the key pagExtItem3
            ' starts with pagExtItem, so a cmpTabPage with that Name is added to the tabItem
            ' TabControl unless one exists. The lookup loop below then finds it like a designed
            ' page. Other page names are only looked up.
            Case clsTableItem.ItemType.TYPE_PAGE
                'タブページの場合
                alHeadeNames.Add("pag")

                ' strHeadName serves only the creation check here; the loop below rebuilds the
                ' name from each prefix.
                strHeadName = "pag" & p_strItemName

                If Left(strHeadName, Len("pagExtItem")) = "pagExtItem" Then
                    '拡張アイテムのタブページの場合
                    'タブページコントロールの取得
                    objFoundControls = p_objForm.Controls.Find("tabItem", True)
                    If objFoundControls.Length > 0 Then
                        'フォーム上にタブページが存在する場合
                        Dim objTabControl As TabControl = TryCast(objFoundControls(0), TabControl)

                        'タブページの追加
                        If objTabControl.TabPages.ContainsKey(strHeadName) = False Then
                            objTabPage = New cmpTabPage(objTabControl)
                            objTabPage.Name = strHeadName
                            objTabControl.Controls.Add(objTabPage)
                        End If
                    End If
                End If
            ' Unlisted types leave the prefix list empty, so the loop below does nothing and an
            ' empty list is returned.
            Case Else
        End Select
        ' One pass per prefix; a label item therefore runs twice, once as lbl and once as dgvc.
        For Each strItemHead As String In alHeadeNames
            strHeadName = strItemHead & p_strItemName
            'フォームコントロールの取得
            If strItemHead = "dgvc" Then
                'DataGridViewComboBoxコントロールに含まれるDataGridViewComboBoxカラムを取得する
                Dim blFind As Boolean = False

                ' Grid columns are not part of the Controls tree, so grids are scanned column by
                ' column. The first grid holding a column with the exact name ends both loops
                ' through blFind, and no match adds nothing.
                For Each objControl As Control In objControls
                    If TypeOf objControl Is DataGridView Then
                        'DataGridView(のコントロール)の場合
                        For Each dgvcColumn In TryCast(objControl, DataGridView).Columns
                            If dgvcColumn.Name = strHeadName Then
                                alFormObjs.Add(dgvcColumn)
                                blFind = True
                                Exit For
                            End If
                        Next
                    End If
                    If blFind Then
                        Exit For
                    End If
                Next
            Else
                'フォームコントロールの取得
                objFoundControls = p_objForm.Controls.Find(strHeadName, True)
                If objFoundControls.Length > 0 Then
                    alFormObjs.Add(objFoundControls(0))
                End If
            End If
        Next

        Return alFormObjs
    End Function

    '--------------------------------------------------------------------------
    '処理    : フォームアイテムコントロールに定義情報を設定する処理
    '--------------------------------------------------------------------------
    Public Sub setDefineData2Control(ByVal p_objFormControl As Object, ByVal p_drItem As DataRow)
        ' Applies the display attribute first without forced locking, then sets type-specific
        ' definition values. Text boxes, check boxes, radio buttons, combo boxes, tab pages and
        ' cmpCheckedListBox get the row in Tag. Labels, group boxes, buttons and grid columns only
        ' get display text, so later passes looking for a DataRow Tag ignore them. List data is
        ' bound last for every object.
        setControlAttribute(p_objFormControl, CStr(p_drItem("Attribute")))

        If TypeOf p_objFormControl Is TextBox Then
            '引数がテキストボックスの場合

            Dim objTextBox As TextBox = CType(p_objFormControl, TextBox)
            objTextBox.Tag = p_drItem
            ' The Length column must convert to Integer; it caps how many characters can be typed.
            objTextBox.MaxLength = CType(p_drItem("Length"), Integer)

            ' IME mode follows the space-separated input conditions; see setIMEModeFromCheckType.
            setIMEModeFromCheckType(objTextBox, CStr(p_drItem("InputCondition")))
            ' Pulls in the title label and command button with the same item name, so those
            ' companions follow this item's text, attribute and required colouring.
            setRelationControl(p_objFormControl, p_drItem)

        ElseIf TypeOf p_objFormControl Is Label Then
            CType(p_objFormControl, Label).Text = CStr(p_drItem("DispName"))

        ElseIf TypeOf p_objFormControl Is CheckBox Then
            Dim objCheckBox As CheckBox = CType(p_objFormControl, CheckBox)
            objCheckBox.Tag = p_drItem
            objCheckBox.Text = CStr(p_drItem("DispName"))

        ElseIf TypeOf p_objFormControl Is RadioButton Then
            Dim objRadioButton As RadioButton = CType(p_objFormControl, RadioButton)
            objRadioButton.Tag = p_drItem
            objRadioButton.Text = CStr(p_drItem("DispName"))

        ElseIf TypeOf p_objFormControl Is ComboBox Then
            Dim obbjComboBox As ComboBox = CType(p_objFormControl, ComboBox)

            obbjComboBox.Tag = p_drItem
            obbjComboBox.MaxLength = CType(p_drItem("Length"), Integer)

            ' TYPE_DROPDOWN becomes a fixed list and anything else an editable box. The chosen
            ' style is read back later to decide between SelectedValue and Text, both when filling
            ' and when reading the value.
            If p_drItem("Type") = clsTableItem.ItemType.TYPE_DROPDOWN Then
                'ドロップダウンリストの場合                
                obbjComboBox.DropDownStyle = ComboBoxStyle.DropDownList
            Else
                'その他のリスト
                obbjComboBox.DropDownStyle = ComboBoxStyle.DropDown
                ' Only the editable style gets an IME mode, since a DropDownList accepts no typed
                ' text.
                setIMEModeFromCheckType(obbjComboBox, CStr(p_drItem("InputCondition")))
            End If
            setRelationControl(p_objFormControl, p_drItem)
        ElseIf TypeOf p_objFormControl Is TabPage Then
            Dim objTabPage As TabPage = CType(p_objFormControl, TabPage)

            objTabPage.Tag = p_drItem
            objTabPage.Text = CStr(p_drItem("DispName"))
        ElseIf TypeOf p_objFormControl Is cmpCheckedListBox Then
            Dim objCheckedListBox As cmpCheckedListBox = CType(p_objFormControl, cmpCheckedListBox)
            objCheckedListBox.Tag = p_drItem

            setRelationControl(p_objFormControl, p_drItem)
        ElseIf TypeOf p_objFormControl Is cmpChecedListBoxRadio Then
            '処理なし
        ElseIf TypeOf p_objFormControl Is GroupBox Then
            Dim objGroupBox As GroupBox = TryCast(p_objFormControl, GroupBox)
            objGroupBox.Text = CStr(p_drItem("DispName"))

        ElseIf TypeOf p_objFormControl Is Button Then

            Dim objButton As Button = TryCast(p_objFormControl, Button)
            objButton.Text = CStr(p_drItem("DispName"))
        ElseIf TypeOf p_objFormControl Is DataGridViewColumn Then
            Dim objColumn As DataGridViewColumn = TryCast(p_objFormControl, DataGridViewColumn)
            objColumn.HeaderText = CStr(p_drItem("DispName"))
        End If

        ' Runs for every object; setListData filters for list-type controls itself, so labels or
        ' text boxes pass through untouched.
        setListData(p_objFormControl, p_drItem)
    End Sub

    '-----------------------------------------------------------------------
    '処理    ：関連コントロールを取得し，必須入力の場合はタイトル色を赤字にする処理
    '-----------------------------------------------------------------------
    Private Sub setRelationControl(ByVal p_objFormControl As Control, ByVal p_drItem As DataRow)
        ' The title label's text becomes DispName, it takes the item's attribute and turns red
        ' when the condition contains TYPE_NECESSARY; the command button takes only the attribute.
        ' Both lookups reuse getFormObjects with the label and command types, so lbl and cmd plus
        ' the item name are searched on the same form.
        Dim alControl As ArrayList

        alControl = getFormObjects(p_objFormControl.FindForm, CStr(p_drItem("Name")), clsTableItem.ItemType.TYPE_LABEL)
        For Each objTitleControl As Control In alControl
            'タイトルを設定する
            objTitleControl.Text = CStr(p_drItem("DispName"))
            setControlAttribute(objTitleControl, CStr(p_drItem("Attribute")))
            ' Token match on the space-separated condition string: a condition of A B includes B
            ' but not AB.
            If clsFormControl.isIncludeInputType(CStr(p_drItem("InputCondition")), clsTableItem.InputType.TYPE_NECESSARY) Then
                '必須入力の場合
                objTitleControl.ForeColor = System.Drawing.Color.Red
            End If
        Next
        alControl = getFormObjects(p_objFormControl.FindForm, CStr(p_drItem("Name")), clsTableItem.ItemType.TYPE_COMMAND)
        '関連ボタンを設定する
        For Each objButton As Control In alControl
            setControlAttribute(objButton, CStr(p_drItem("Attribute")))
        Next
    End Sub

    '-----------------------------------------------------------------------
    '処理    ：リストボックスにデータを設定する処理
    '-----------------------------------------------------------------------
    Private Sub setListData(ByVal p_objFormControl As Object, ByVal p_drItem As DataRow)
        ' Binds list sources only for ComboBox, ListBox (CheckedListBox included) and
        ' DataGridView, dispatching on getListBoxType, which looks at the name alone. Only
        ' diagram-type, process-level, shape-type and unmapped controls receive a source here; the
        ' other mapped lists keep whatever source they already have.
        If TypeOf p_objFormControl Is ComboBox Or
                TypeOf p_objFormControl Is CheckedListBox Or
                TypeOf p_objFormControl Is ListBox Or
                TypeOf p_objFormControl Is DataGridView Then
            '対象のコントロールがリストコントロールの場合

            Select Case getListBoxType(p_objFormControl)
                Case clsFormControl.LISTBOX_TYPE.F_LISTTYPE_ACCIDENT_TARGET_RISK,
                    clsFormControl.LISTBOX_TYPE.F_LISTTYPE_COMPLIANCE_LAW
                    '処理なし
                Case clsFormControl.LISTBOX_TYPE.F_LISTTYPE_DIAGRAMTYPE
                    '対象がドロップダウンリストの場合
                    'データソースを設定する
                    TryCast(p_objFormControl, ComboBox).DisplayMember = "Name"
                    ' Members are set before DataSource, so the first binding already shows the
                    ' Name column and returns the Id column as SelectedValue.
                    TryCast(p_objFormControl, ComboBox).ValueMember = "Id"
                    TryCast(p_objFormControl, ComboBox).DataSource = clsDataTable2ADORecordset.reverse(Me.InputForm.FLX_Parameter.getDiagramList)
                ' The process-level combo is bound through a BindingSource, with DispName shown
                ' and ItemLevel as value; DataSource.getDataTableFromDataSource can unwrap either
                ' form of binding.
                Case clsFormControl.LISTBOX_TYPE.F_LISTTYPE_PROCESSLEVEL
                    Dim objComboBox As ComboBox
                    Dim objBindingSource As BindingSource
                    Dim dtProcessInfoItems As DataTable

                    objComboBox = TryCast(p_objFormControl, ComboBox)
                    objBindingSource = New BindingSource

                    'コントロールのデータソースの設定
                    dtProcessInfoItems = clsDataTable2ADORecordset.reverse(InputForm.FLX_Parameter.getProcessInfoItems)

                    ' initSpecialColumn works on the table before it is bound, so the combo sees
                    ' its result from the first binding.
                    clsList.ProcessInfo.initSpecialColumn(dtProcessInfoItems)

                    objComboBox.DisplayMember = "DispName"
                    objComboBox.ValueMember = "ItemLevel"
                    objBindingSource.DataSource = dtProcessInfoItems
                    objComboBox.DataSource = objBindingSource
                ' Every unmapped ComboBox or CheckedListBox, such as an ordinary ddl item, gets
                ' its choices from getItemListByID with the row's ShapeId and Id. The Value column
                ' serves as both text and value, which is why the checked-list helpers read Value
                ' from each DataRowView. Unmapped grids and plain list boxes get nothing.
                Case clsFormControl.LISTBOX_TYPE.F_LISTTYPE_SHAPETYPE,
                    clsFormControl.LISTBOX_TYPE.F_LISTTYPE_NORMAL
                    'コントロールのデータソースの設定
                    If TypeOf p_objFormControl Is ComboBox Then
                        '対象がドロップダウンリストの場合
                        TryCast(p_objFormControl, ComboBox).DisplayMember = "Value"
                        TryCast(p_objFormControl, ComboBox).ValueMember = "Value"
                        TryCast(p_objFormControl, ComboBox).DataSource = clsDataTable2ADORecordset.reverse(InputForm.FLX_Parameter.getItemListByID(p_drItem("ShapeId"), p_drItem("Id")))
                    ElseIf TypeOf p_objFormControl Is CheckedListBox Then
                        '対象がチェックボックスリストの場合
                        Dim objChecedListBox As CheckedListBox

                        objChecedListBox = TryCast(p_objFormControl, CheckedListBox)
                        objChecedListBox.DataSource = clsDataTable2ADORecordset.reverse(InputForm.FLX_Parameter.getItemListByID(p_drItem("ShapeId"), p_drItem("Id")))
                        objChecedListBox.DisplayMember = "Value"
                        objChecedListBox.ValueMember = "Value"
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Maps a control, or any object with a Name read late-bound, to a LISTBOX_TYPE by comparing
    ''' lowercased names, so dgvItem and DGVITEM map alike. The result is returned as Integer, and
    ''' anything unmapped gives F_LISTTYPE_NORMAL.
    ''' </summary>
    Function getListBoxType(ByVal p_objControl As Object) As Integer
        Dim intReturnValue As Integer
        Dim strName As Object

        ' The Name member is resolved at run time, so an object without one raises an error here.
        strName = LCase(p_objControl.Name)

        Select Case strName
            Case LCase("lstUsePurpose")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_USEPURPOSE
            Case LCase("dgvItem")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_EXTITEM
            Case LCase("lstRemarks")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_REMARKS
            Case LCase("dgvRiskList")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_TARGET_RISK
            Case LCase("dgvProcessInfo")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_PROCESSINFO
            Case LCase("dgvNumSet")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_NUMBER_SETTING
            Case LCase("ddlShape")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_SHAPE
            Case LCase("dgvDetailDisp")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_DETAILDISP
            Case LCase("lstRenumber")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_RENUMBER
            Case LCase("lstExtClassification")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_EXTCLASS
            Case LCase("ddlDiagramType")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_DIAGRAMTYPE
            Case LCase("lstAccidentRiskList")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_ACCIDENT_TARGET_RISK
            Case LCase("lstLawInfo")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_COMPLIANCE_LAW
            ' Both names share one list type and so get the same list loading in setListData.
            Case LCase("ddlActivityType"), LCase("ddlShapeType")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_SHAPETYPE
            Case LCase("ddlProcessLevel")
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_PROCESSLEVEL
            Case Else
                intReturnValue = LISTBOX_TYPE.F_LISTTYPE_NORMAL
        End Select

        Return intReturnValue
    End Function

    '-----------------------------------------------------------------------
    '処理    ：フォームアイテムコントロールにカスタムデータの値を反映する処理
    '-----------------------------------------------------------------------
    Public Sub getCustomDataValue4Control(ByVal p_objFormControl As Object, ByVal p_drItem As DataRow)
        ' Fills a control only when its Tag is the very DataRow passed in. The stored value comes
        ' from getValueFromCustomDataOrDictionary, with the control's current content as default.
        ' Text boxes and editable combos take the returned text, fixed lists select the matching
        ' item, and cmpCheckedListBox ticks the matching entries. Check boxes and radio buttons
        ' are left as they are.
        Dim strValue As String 'カスタムデータの値

        ' Reference comparison through a late-bound Tag; a control tagged with another row, or
        ' with none, is skipped entirely.
        If TryCast(p_objFormControl.tag, DataRow) Is p_drItem Then
            'タグがデータアイテムと一致する場合
            'カスタムデータの設定
            If TypeOf p_objFormControl Is TextBox Then
                'テキストボックスの場合
                Dim objText As TextBox = TryCast(p_objFormControl, TextBox)

                objText.Text = getValueFromCustomDataOrDictionary(Me.InputForm, CStr(p_drItem("CustomDataName")), objText.Text)
            ElseIf TypeOf p_objFormControl Is CheckBox OrElse
                TypeOf p_objFormControl Is RadioButton Then
                'チェックボックス，ラジオボタンの場合
            ElseIf TypeOf p_objFormControl Is ComboBox Then
                'コンボボックスの場合
                Dim objComboBox As ComboBox = TryCast(p_objFormControl, ComboBox)
                strValue = ""

                ' Fixed lists cannot take arbitrary text, so the value is matched against the
                ' bound ValueMember column; when nothing matches, selectComboBoxItem leaves the
                ' list with no selection.
                If objComboBox.DropDownStyle = ComboBoxStyle.DropDownList Then
                    'ドロップダウンリストの場合
                    If objComboBox.SelectedItem IsNot Nothing Then
                        ' The current selection becomes the default passed on; with nothing
                        ' selected the default stays empty.
                        strValue = CStr(objComboBox.SelectedValue)
                    End If

                    ' The items matched here were bound by setListData during
                    ' setDefineData2Control, so they exist by the time this runs.
                    selectComboBoxItem(objComboBox, getValueFromCustomDataOrDictionary(Me.InputForm, CStr(p_drItem("CustomDataName")), strValue))
                Else
                    objComboBox.Text = getValueFromCustomDataOrDictionary(Me.InputForm, CStr(p_drItem("CustomDataName")), objComboBox.Text)
                End If
            ElseIf TypeOf p_objFormControl Is cmpCheckedListBox Then
                '複数選択可能なリスト（チェックボックス付きドロップダウン，チェックボックスリスト)の場合
                Dim objCheckedListBox As CheckedListBox = CType(p_objFormControl, CheckedListBox)
                ' The returned string is split on F_DELIM_STRINGS and each part ticks the item
                ' with that Value.
                setCustomDataValue2CheckedListBox(objCheckedListBox, getValueFromCustomDataOrDictionary(Me.InputForm, CStr(p_drItem("CustomDataName")), ""))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each item is first unchecked, then checked if its DataRowView Value equals any part of the
    ''' delimited string. With items A, B and C and a value of A and C joined by F_DELIM_STRINGS, A
    ''' and C end checked and B unchecked. An empty value still splits into one empty part, so only
    ''' an item whose Value is empty would be checked.
    ''' </summary>
    Private Sub setCustomDataValue2CheckedListBox(ByVal p_objCheckedListBox As CheckedListBox,
                                                 ByVal p_strValue As String)
        Dim strValues() As String

        ' The same delimiter joins ticked values in getInputValueFromCheckedListBox, so reading
        ' and writing round-trip.
        strValues = Split(p_strValue, Me.InputForm.FLX_Parameter.F_DELIM_STRINGS)

        For lngI As Integer = 0 To p_objCheckedListBox.Items.Count - 1
            p_objCheckedListBox.SetItemChecked(lngI, False)

            For Each strvalue As String In strValues
                If TryCast(p_objCheckedListBox.Items(lngI), DataRowView)("Value") = strvalue Then
                    p_objCheckedListBox.SetItemChecked(lngI, True)
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Applies a display attribute, compared case-insensitively. Enable unlocks and enables,
    ''' Disable disables, Hide hides, Display locks but keeps the control visible, and any other
    ''' value only affects visibility. Every call except Hide makes the control visible again.
    ''' Non-Control objects such as grid columns are ignored. p_blForceLock locks afterwards, and
    ''' p_blChild is passed on so group boxes and panels reach their descendants.
    ''' </summary>
    Public Shared Sub setControlAttribute(ByVal p_Control As Object,
                                          ByVal p_strAttr As String,
                                          Optional ByVal p_blForceLock As Boolean = False,
                                          Optional ByVal p_blChild As Boolean = False)
        Dim blVisible As Boolean

        If TypeOf p_Control Is Control Then

            Dim objControl As Control = TryCast(p_Control, Control)
            blVisible = True
            With objControl
                Select Case LCase(p_strAttr)

                    Case LCase("Enable")
                        '使用可能な場合
                        '既に非表示の場合に表示に戻した場合に背景色が変わらないのをカバー
                        setControlLocked(objControl, False, p_blChild)

                        .Enabled = True
                    Case LCase("Disable")
                        '使用できない場合
                        .Enabled = False

                    ' Only the flag changes here; the Visible assignment happens after the Select.
                    Case LCase("Hide")
                        '非表示の場合
                        blVisible = False

                    ' Display is a lock, not Enabled = False: text boxes and grids become ReadOnly
                    ' but stay readable, while the types setControlLocked handles through Enabled
                    ' become disabled.
                    Case LCase("Display")
                        '表示（保護されているアイテムは全てReadOnlyとする)
                        setControlLocked(objControl, True, p_blChild)

                    Case Else

                End Select
                If .Visible <> blVisible Then
                    .Visible = blVisible
                End If
                ' For a TabPage, hiding means removal from the parent TabControl's TabPages; a
                ' page without a parent, for example one already removed, is left alone.
                If .Visible = False Then
                    '非表示の場合
                    If (TypeOf objControl Is TabPage) Then
                        'タブページの場合
                        If .Parent IsNot Nothing Then
                            '親コントロールが存在する場合
                            TryCast(.Parent, TabControl).TabPages.Remove(CType(objControl, TabPage))
                        End If
                    End If
                End If
                ' Comes after the Select so a forced lock wins over an Enable attribute, which
                ' unlocked the control a moment earlier.
                If p_blForceLock Then
                    '強制的にロックをかける必要がある場合
                    setControlLocked(objControl, True, p_blChild)
                End If

            End With
        End If
    End Sub

    '-----------------------------------------------------------------------
    '処理    ：入力項目タブの初期化処理（表示対象外のタブページを削除する）
    '-----------------------------------------------------------------------
    Public Sub initInputItemTab(ByVal p_objInputItemTab As TabControl)
        ' Removes tab pages with no definition. Each page name, minus its three-character pag
        ' prefix, must appear in the Name column of getTabPageItems. pagGeneral is kept only if a
        ' row with Name General exists, and an empty table removes every page. Page names are
        ' assumed to be at least three characters long.
        Dim dtTabPages As DataTable
        Dim strItemName As String

        dtTabPages = clsDataTable2ADORecordset.reverse(InputForm.FLX_Parameter.getTabPageItems)
        p_objInputItemTab.BackColor = InputForm.BackColor

        ' Walks backwards because RemoveAt shifts the index of every later page; a forward loop
        ' would skip the page after each removal.
        For intI As Integer = p_objInputItemTab.TabCount - 1 To 0 Step -1
            strItemName = p_objInputItemTab.TabPages(intI).Name.Substring(Len("pag"))
            ' Single quotes are doubled so a name containing one cannot break the Select filter
            ' expression.
            If dtTabPages.Rows.Count = 0 OrElse dtTabPages.Select("Name = '" & strItemName.Replace("'", "''") & "'").Length = 0 Then
                '定義されていないタブページの場合
                p_objInputItemTab.TabPages.RemoveAt(intI)
            End If
        Next
    End Sub

    '-----------------------------------------------------------------------
    '処理    ：コントロールのローカライズ処理
    '-----------------------------------------------------------------------
    Public Sub setLocalizeControl()
        ' Replaces title placeholders first, then sets the chosen font on the form; child controls
        ' without a font of their own follow it through the ambient Font of Windows Forms.
        Dim strFontName As String

        ' An empty name, returned when no candidate is installed, makes setFont do nothing, so the
        ' form keeps its designed font.
        strFontName = getFontNameFromLocalize()
        setFormTitle(InputForm)
        setFont(InputForm, strFontName)
    End Sub

    '-----------------------------------------------------------------------
    '処理    ：ローカライズ情報から使用可能なフォント名を取得する処理
    '-----------------------------------------------------------------------
    Private Function getFontNameFromLocalize() As String
        ' Picks the first font in the application's FontNames collection (1-based) that equals a
        ' trimmed entry of a comma-separated list from the localization values. The installed
        ' order decides, not the candidate order: with candidates X, Y and Y installed before X, Y
        ' is chosen. Returns an empty string when none matches.
        Dim intI As Integer
        Dim intJ As Integer
        Dim strFontName As String = ""
        Dim strFontNames() As String

        strFontNames = Split(CStr(InputForm.FLX_Parameter.Localize.getValue("9000")), ",")

        For intI = 1 To mdlCtrliGrafx.IGrafxApp.FontNames.Count
            For intJ = LBound(strFontNames) To UBound(strFontNames)
                If mdlCtrliGrafx.IGrafxApp.FontNames.Item(intI) = Trim(strFontNames(intJ)) Then
                    'インストール済みのフォントと一致する場合
                    strFontName = mdlCtrliGrafx.IGrafxApp.FontNames.Item(intI)
                    Exit For
                End If
            Next
            ' Leaves the outer loop as soon as the inner loop has found a match.
            If strFontName <> "" Then
                Exit For
            End If
        Next

        Return strFontName
    End Function

    '-----------------------------------------------------------------------
    '処理    ：コントロールにフォントを設定する処理
    '-----------------------------------------------------------------------
    Private Sub setFont(ByRef pControlObject As Control, ByVal pFontName As String)
        ' The em size comes from a localization value converted with CSng, so a non-numeric value
        ' raises an error here; And evaluates both conditions.
        If pControlObject IsNot Nothing And pFontName <> "" Then
            pControlObject.Font = New System.Drawing.Font(pFontName, CSng(InputForm.FLX_Parameter.Localize.getValue("9001")))
        End If
    End Sub

    '-----------------------------------------------------------------------
    '処理    ：フォームタイトルの置換文字列を置き換える処理
    '-----------------------------------------------------------------------
    Public Sub setFormTitle(ByVal p_Form As cmpFormBase)
        ' Replace swaps every occurrence of a placeholder. %SHAPETYPE_NAME% takes
        ' ListDispName_Replace from the ShapeInfo table, and when that table is empty the
        ' placeholder stays in the title. A title of %PRODUCT_NAME% - %SHAPETYPE_NAME% becomes the
        ' localized product text, a dash and the shape type name.
        If InStr(1, p_Form.Text, "%PRODUCT_NAME%") > 0 Then
            '製品名
            p_Form.Text = Replace(p_Form.Text, "%PRODUCT_NAME%", CStr(InputForm.FLX_Parameter.Localize.getValue("0000")))
        End If
        If InStr(1, p_Form.Text, "%SHAPETYPE_NAME%") > 0 Then
            '図形タイプ名
            Dim dtShapeInfo As DataTable = clsDataTable2ADORecordset.reverse(InputForm.FLX_Parameter.ShapeInfo.getShapeInfo)
            If dtShapeInfo.Rows.Count > 0 Then
                ' Only the first row is used, however many the table holds.
                p_Form.Text = Replace(p_Form.Text, "%SHAPETYPE_NAME%", CStr(dtShapeInfo.Rows(0)("ListDispName_Replace")))
            End If
        End If
    End Sub

    '-----------------------------------------------------------------------
    '処理    ：フォームの入力値をチェックする処理
    '返り値  : String エラーメッセージ（エラーなしの場合は空文字）
    '-----------------------------------------------------------------------
    Public Function checkItemData(Optional ByVal p_blMessage As Boolean = True) As String
        ' Returns the first error message, or an empty string when everything passes. Controls are
        ' visited in getAllContorls order. Two sources are checked: tagged controls whose row has
        ' both a CustomDataName and an InputCondition, and the rows of the grids getListBoxType
        ' recognises. The first non-empty message ends all loops, so later controls are never
        ' checked. p_blMessage is forwarded to every checker.
        Dim strMessage As String = ""
        Dim drItem As DataRow
        Dim strCustomDataName As String
        Dim strInputCondition As String
        ' One late-bound dictionary is reused for every check; each check overwrites the same five
        ' keys before the call, so no value carries over between items.
        Dim objCheckData As Object = CreateObject("Scripting.Dictionary")

        For Each objControl As Control In getAllContorls(InputForm)
            drItem = TryCast(objControl.Tag, DataRow)
            ' Tags that are rows of tables without a CustomDataName column are skipped.
            If drItem IsNot Nothing AndAlso drItem.Table.Columns.Contains("CustomDataName") Then
                strCustomDataName = drItem("CustomDataName").ToString.Trim
                strInputCondition = drItem("InputCondition").ToString.Trim
                ' An item without an input condition is not validated at all, even if it is stored
                ' in custom data.
                If strCustomDataName <> "" And strInputCondition <> "" Then
                    'チェック情報の設定
                    With InputForm.FLX_Parameter
                        objCheckData(.F_CHECK_CHECKTYPE) = strInputCondition
                        objCheckData(.F_CHECK_ITEMNAME) = drItem("DispName").ToString.Trim
                        objCheckData(.F_CHECK_ITEMVALUE) = getControlInputValue(objControl)
                        objCheckData(.F_CHECK_ITEMLENGTH) = drItem("Length").ToString.Trim
                        objCheckData(.F_CHECK_MESSAGE) = p_blMessage
                    End With
                    ' The shape number bypasses the generic checker: checkShapeNumber gets the raw
                    ' control value, and the dictionary filled above is not used for it.
                    If strCustomDataName = "bp_ShapeNumber" Then
                        '図形番号の場合
                        strMessage = InputForm.FLX_Parameter.checkShapeNumber(getControlInputValue(objControl), p_blMessage)
                    Else
                        strMessage = InputForm.FLX_Parameter.checkItemData(objCheckData)
                    End If
                End If
            End If

            ' Runs for every control, tagged or not; the grids below are recognised by name and
            ' validated row by row from their bound DataTable.
            Select Case getListBoxType(objControl)
                ' Rows with a CustomDataName have their CustomDataValue checked as shape numbers;
                ' no input condition is consulted for these rows.
                Case LISTBOX_TYPE.F_LISTTYPE_NUMBER_SETTING
                    '採番設定リストの場合
                    Dim dtNumSet As DataTable = DataSource.getDataTableFromDataSource(objControl)
                    If dtNumSet IsNot Nothing Then
                        For Each drNumSet As DataRow In dtNumSet.Rows
                            strCustomDataName = drNumSet("CustomDataName").ToString.Trim
                            If strCustomDataName <> "" Then
                                strMessage = InputForm.FLX_Parameter.checkShapeNumber(drNumSet("CustomDataValue").ToString.Trim, p_blMessage)
                            End If
                            If strMessage <> "" Then
                                Exit For
                            End If
                        Next
                    End If
                ' Extended items differ from form items: a row needs only a CustomDataName to be
                ' checked. Values of multi-select types are split on F_DELIM_STRINGS and checked
                ' one by one, so two selected values A and B lead to two calls, stopping at the
                ' first message.
                Case LISTBOX_TYPE.F_LISTTYPE_EXTITEM
                    '拡張アイテムリストの場合
                    Dim dtExtItem As DataTable = DataSource.getDataTableFromDataSource(objControl)
                    If dtExtItem IsNot Nothing Then
                        For Each drExtItem As DataRow In dtExtItem.Rows
                            strCustomDataName = drExtItem("CustomDataName").ToString.Trim
                            strInputCondition = drExtItem("InputCondition").ToString.Trim
                            If strCustomDataName <> "" Then
                                With InputForm.FLX_Parameter
                                    objCheckData(.F_CHECK_CHECKTYPE) = strInputCondition
                                    objCheckData(.F_CHECK_ITEMNAME) = drExtItem("DispName").ToString.Trim
                                    objCheckData(.F_CHECK_ITEMVALUE) = drExtItem("CustomDataValue").ToString
                                    objCheckData(.F_CHECK_ITEMLENGTH) = drExtItem("Length").ToString.Trim
                                    objCheckData(.F_CHECK_MESSAGE) = p_blMessage
                                End With
                                If clsTableItem.isMultiSelectListInputType(drExtItem("Type").ToString) Then
                                    '複数選択リストの場合は値ごとにチェックする
                                    Dim strValues() As String = Split(drExtItem("CustomDataValue").ToString, InputForm.FLX_Parameter.F_DELIM_STRINGS)
                                    ' Each part overwrites F_CHECK_ITEMVALUE in turn, leaving the
                                    ' other keys as set above.
                                    For intI As Integer = 0 To strValues.Length - 1
                                        objCheckData(InputForm.FLX_Parameter.F_CHECK_ITEMVALUE) = strValues(intI)
                                        strMessage = InputForm.FLX_Parameter.checkItemData(objCheckData)
                                        If strMessage <> "" Then
                                            Exit For
                                        End If
                                    Next
                                Else
                                    strMessage = InputForm.FLX_Parameter.checkItemData(objCheckData)
                                End If
                            End If
                            If strMessage <> "" Then
                                Exit For
                            End If
                        Next
                    End If
                ' Each process-info row carries two independent sets of columns, suffixed 16 and
                ' 17, such as CustomDataName16 and InputCondition16. Each set is checked only if
                ' its columns exist and its name and condition are both non-empty.
                Case LISTBOX_TYPE.F_LISTTYPE_PROCESSINFO
                    'プロセス情報リストの場合
                    Dim dtProcessInfo As DataTable = DataSource.getDataTableFromDataSource(objControl)
                    Dim strSuffixes() As String = {"16", "17"}
                    If dtProcessInfo IsNot Nothing Then
                        For Each drProcessInfo As DataRow In dtProcessInfo.Rows
                            For Each strSuffix As String In strSuffixes
                                If dtProcessInfo.Columns.Contains("CustomDataName" & strSuffix) Then
                                    strCustomDataName = drProcessInfo("CustomDataName" & strSuffix).ToString.Trim
                                    strInputCondition = drProcessInfo("InputCondition" & strSuffix).ToString.Trim
                                    If strCustomDataName <> "" And strInputCondition <> "" Then
                                        With InputForm.FLX_Parameter
                                            objCheckData(.F_CHECK_CHECKTYPE) = strInputCondition
                                            objCheckData(.F_CHECK_ITEMNAME) = drProcessInfo("DispName" & strSuffix).ToString.Trim
                                            objCheckData(.F_CHECK_ITEMVALUE) = drProcessInfo("CustomDataValue" & strSuffix).ToString.Trim
                                            objCheckData(.F_CHECK_ITEMLENGTH) = drProcessInfo("Length" & strSuffix).ToString.Trim
                                            objCheckData(.F_CHECK_MESSAGE) = p_blMessage
                                        End With
                                        strMessage = InputForm.FLX_Parameter.checkItemData(objCheckData)
                                    End If
                                End If
                                If strMessage <> "" Then
                                    Exit For
                                End If
                            Next
                            If strMessage <> "" Then
                                Exit For
                            End If
                        Next
                    End If
                ' Only ticked rows are checked. STARTNO and FINALNO must each pass
                ' checkShapeNumber, named in messages by the grid's column headers, and then the
                ' two are compared. The headers come from frmDetailDisp's columns, so this branch
                ' relies on the form being a frmDetailDisp.
                Case LISTBOX_TYPE.F_LISTTYPE_DETAILDISP
                    '詳細展開リストの場合
                    Dim frmDetail As frmDetailDisp = TryCast(InputForm, frmDetailDisp)
                    Dim dtDetailDisp As DataTable = DataSource.getDataTableFromDataSource(objControl)
                    Dim strStartNoName As String = frmDetail.dgvcStartNoLst.HeaderText
                    Dim strFinalNoName As String = frmDetail.dgvcFinalNoLst.HeaderText
                    If dtDetailDisp IsNot Nothing Then
                        For Each drDetail As DataRow In dtDetailDisp.Rows
                            ' CHECKED must convert to Boolean; unticked rows are not examined at
                            ' all.
                            If CBool(drDetail("CHECKED")) Then
                                '開始番号のチェック
                                strMessage = InputForm.FLX_Parameter.checkShapeNumber(drDetail("STARTNO").ToString.Trim, p_blMessage, strStartNoName)
                                If strMessage <> "" Then
                                    Exit For
                                End If
                                '終了番号のチェック
                                strMessage = InputForm.FLX_Parameter.checkShapeNumber(drDetail("FINALNO").ToString.Trim, p_blMessage, strFinalNoName)
                                ' For the order check below, both numbers are left-padded with
                                ' spaces to the length of a system value, so text order follows
                                ' numeric order. With a width of 4, 9 becomes three spaces and 9,
                                ' and 12 becomes two spaces and 12; the space sorts before the
                                ' digit 1, so 9 correctly comes first.
                                If strMessage <> "" Then
                                    Exit For
                                End If
                                '開始番号と終了番号の大小チェック
                                strMessage = InputForm.FLX_Parameter.checkCompareTo(drDetail("STARTNO").ToString.Trim.PadLeft(InputForm.FLX_Parameter.System.getValue("0001").ToString.Length),
                                                                                   drDetail("FINALNO").ToString.Trim.PadLeft(InputForm.FLX_Parameter.System.getValue("0001").ToString.Length),
                                                                                   True, p_blMessage, New String() {strStartNoName, strFinalNoName})
                                If strMessage <> "" Then
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                ' These list types are recognised but have no validation.
                Case LISTBOX_TYPE.F_LISTTYPE_REMARKS
                Case LISTBOX_TYPE.F_LISTTYPE_TARGET_RISK
            End Select

            ' Stops the outer walk at the first message, whichever source produced it.
            If strMessage <> "" Then
                Exit For
            End If
        Next

        Return strMessage
    End Function

    '-----------------------------------------------------------------------
    '処理    ：フォームの入力値をカスタムデータに保存する処理
    '-----------------------------------------------------------------------
    Public Sub saveFormData2CustomData()
        ' Tagged controls write their current value, then recognised grids write their rows, and
        ' two FLX_Parameter operations run once at the end. Nothing is validated here;
        ' checkItemData is a separate call. Rows rejected by isUpdateCustomData, such as
        ' non-Enable or auto-computed items, are never written.
        Dim drItem As DataRow
        Dim strCustomDataName As String
        Dim strValue As String
        Dim dtList As DataTable

        For Each objControl As Control In getAllContorls(InputForm)
            drItem = TryCast(objControl.Tag, DataRow)
            If drItem IsNot Nothing AndAlso drItem.Table.Columns.Contains("CustomDataName") Then
                strCustomDataName = drItem("CustomDataName").ToString.Trim
                If strCustomDataName <> "" And isUpdateCustomData(drItem) Then
                    InputForm.FLX_Parameter.setCustomDataValue(strCustomDataName, getControlInputValue(objControl))
                End If
            End If

            Select Case getListBoxType(objControl)
                Case LISTBOX_TYPE.F_LISTTYPE_REMARKS
                ' Both lists hold one custom data entry per row; CustomDataValue is written
                ' untrimmed, unlike the process-info values below.
                Case LISTBOX_TYPE.F_LISTTYPE_EXTITEM, LISTBOX_TYPE.F_LISTTYPE_NUMBER_SETTING
                    '拡張アイテムリスト，採番設定リストの場合
                    dtList = DataSource.getDataTableFromDataSource(objControl)
                    If dtList IsNot Nothing Then
                        For Each drRow As DataRow In dtList.Rows
                            strCustomDataName = drRow("CustomDataName").ToString.Trim
                            If strCustomDataName <> "" And isUpdateCustomData(drRow) Then
                                InputForm.FLX_Parameter.setCustomDataValue(strCustomDataName, drRow("CustomDataValue").ToString)
                            End If
                        Next
                    End If
                ' The rule depends on the form. On frmDiagramInfo each suffix set of a row is
                ' written as it stands. On frmActivityMap a row whose RegistFlag is False writes
                ' empty values. On any other form nothing is written.
                Case LISTBOX_TYPE.F_LISTTYPE_PROCESSINFO
                    'プロセス情報リストの場合
                    Dim frmDiagram As frmDiagramInfo = TryCast(InputForm, frmDiagramInfo)
                    Dim frmMap As frmActivityMap = TryCast(InputForm, frmActivityMap)
                    dtList = DataSource.getDataTableFromDataSource(objControl)
                    Dim strSuffixes() As String = {"16", "17"}
                    If frmDiagram IsNot Nothing And dtList IsNot Nothing Then
                        For Each drRow As DataRow In dtList.Rows
                            For Each strSuffix As String In strSuffixes
                                If dtList.Columns.Contains("CustomDataName" & strSuffix) Then
                                    strCustomDataName = drRow("CustomDataName" & strSuffix).ToString.Trim
                                    If strCustomDataName <> "" And isUpdateCustomData(drRow) Then
                                        InputForm.FLX_Parameter.setCustomDataValue(strCustomDataName, drRow("CustomDataValue" & strSuffix).ToString.Trim)
                                    End If
                                End If
                            Next
                        Next
                    ElseIf frmMap IsNot Nothing AndAlso dtList IsNot Nothing Then
                        For Each drRow As DataRow In dtList.Rows
                            For Each strSuffix As String In strSuffixes
                                If dtList.Columns.Contains("CustomDataName" & strSuffix) Then
                                    strCustomDataName = drRow("CustomDataName" & strSuffix).ToString.Trim
                                    ' RegistFlag chooses between the row value and an empty
                                    ' string, so unregistering a row clears its stored values
                                    ' instead of leaving them behind.
                                    If CBool(drRow("RegistFlag")) Then
                                        '登録対象の場合
                                        strValue = drRow("CustomDataValue" & strSuffix).ToString.Trim
                                    Else
                                        strValue = ""
                                    End If
                                    If strCustomDataName <> "" And isUpdateCustomData(drRow) Then
                                        InputForm.FLX_Parameter.setCustomDataValue(strCustomDataName, strValue)
                                    End If
                                End If
                            Next
                        Next
                    End If
                ' Rewrites the numbered pairs bp_trFlowN and bp_trRiskN. Every defined pair from 1
                ' upward is emptied first, so fewer rows than before leave no stale pairs. Then
                ' rows with both DIAGRAM_ID and RISKOBJECTID are written from 1 without gaps. Rows
                ' D1/R1, D2 with no risk and D3/R3 give pair 1 = D1/R1 and pair 2 = D3/R3.
                Case LISTBOX_TYPE.F_LISTTYPE_TARGET_RISK
                    '対象リスクリストの場合
                    Dim dtRiskList As DataTable = DataSource.getDataTableFromDataSource(objControl)
                    Dim intIndex As Integer = 1

                    '既存の設定をクリアする
                    Do Until InputForm.FLX_Parameter.isDefineCustomData("bp_trFlow" & intIndex) = False
                        InputForm.FLX_Parameter.setCustomDataValue("bp_trFlow" & intIndex, "")
                        InputForm.FLX_Parameter.setCustomDataValue("bp_trRisk" & intIndex, "")
                        intIndex += 1
                    Loop

                    intIndex = 1
                    For Each drRisk As DataRow In dtRiskList.Rows
                        If Not String.IsNullOrEmpty(drRisk("DIAGRAM_ID").ToString) AndAlso Not String.IsNullOrEmpty(drRisk("RISKOBJECTID").ToString) Then
                            InputForm.FLX_Parameter.setCustomDataValue("bp_trFlow" & intIndex, drRisk("DIAGRAM_ID").ToString)
                            InputForm.FLX_Parameter.setCustomDataValue("bp_trRisk" & intIndex, drRisk("RISKOBJECTID").ToString)
                            intIndex += 1
                        End If
                    Next
                ' Ticked rows are joined into three parallel delimited strings with no leading
                ' delimiter. STARTNO and FINALNO go through CInt, so 007 is stored as 7. Ticked
                ' rows (10, 1, 5) and (11, 6, 9) store 10 and 11, 1 and 6, 5 and 9, each pair
                ' joined by F_DELIM_STRINGS. All three values are always written, as empty strings
                ' when nothing is ticked.
                Case LISTBOX_TYPE.F_LISTTYPE_DETAILDISP
                    '詳細展開リストの場合
                    Dim dtDetail As DataTable = DataSource.getDataTableFromDataSource(objControl)
                    Dim strShapeIds As String = ""
                    Dim strStartNos As String = ""
                    Dim strFinalNos As String = ""

                    If dtDetail IsNot Nothing Then
                        For Each drDetail As DataRow In dtDetail.Rows
                            If CBool(drDetail("CHECKED")) Then
                                strShapeIds = CStr(IIf(strShapeIds = "", drDetail("SHAPEID").ToString, strShapeIds & InputForm.FLX_Parameter.F_DELIM_STRINGS & drDetail("SHAPEID").ToString))
                                strStartNos = CStr(IIf(strStartNos = "", CInt(drDetail("STARTNO")).ToString, strStartNos & InputForm.FLX_Parameter.F_DELIM_STRINGS & CInt(drDetail("STARTNO")).ToString))
                                strFinalNos = CStr(IIf(strFinalNos = "", CInt(drDetail("FINALNO")).ToString, strFinalNos & InputForm.FLX_Parameter.F_DELIM_STRINGS & CInt(drDetail("FINALNO")).ToString))
                            End If
                        Next
                    End If

                    InputForm.FLX_Parameter.setCustomDataValue("bp_DetailShapeID", strShapeIds)
                    InputForm.FLX_Parameter.setCustomDataValue("bp_DetailStartNo", strStartNos)
                    InputForm.FLX_Parameter.setCustomDataValue("bp_DetailFinalNo", strFinalNos)
            End Select
        Next

        ' Called once after the loop, so both operations work on the complete set of values
        ' written above.
        InputForm.FLX_Parameter.execCopyDiagramInfo2DiagramObject()
        InputForm.FLX_Parameter.execUpdateMemo()
    End Sub

    '-----------------------------------------------------------------------
    '処理    ：カスタムデータを更新する対象かを判定する処理
    '-----------------------------------------------------------------------
    Private Function isUpdateCustomData(ByVal p_drItem As DataRow) As Boolean
        ' False when an Attribute column exists and its value is not Enable in any letter case,
        ' which covers Disable, Display, Hide and empty. Also False when a Type column exists and
        ' equals TYPE_EXT_AUTO_COMPUTE. A Nothing row, or one lacking both columns, gives True.
        If p_drItem IsNot Nothing Then
            If p_drItem.Table.Columns.Contains("Attribute") AndAlso p_drItem("Attribute").ToString.ToLower <> "Enable".ToLower Then
                '使用可能でない場合
                Return False
            End If
            ' The comparison negated with = False is True exactly when Type equals
            ' TYPE_EXT_AUTO_COMPUTE.
            If p_drItem.Table.Columns.Contains("Type") AndAlso (p_drItem("Type") <> clsTableItem.ItemType.TYPE_EXT_AUTO_COMPUTE) = False Then
                '自動計算項目の場合
                Return False
            End If
        End If

        Return True
    End Function

    '-----------------------------------------------------------------------
    '処理    ：コントロールの入力値を取得する処理
    '-----------------------------------------------------------------------
    Private Function getControlInputValue(ByVal p_objControl As Control) As String
        ' Text boxes give their Text, and both checked-list types give their ticked values joined
        ' by F_DELIM_STRINGS. Every other type, check boxes and radio buttons included, gives an
        ' empty string.
        Dim strValue As String = ""

        If TypeOf p_objControl Is TextBox Then
            'テキストボックスの場合
            strValue = TryCast(p_objControl, TextBox).Text
        ElseIf TypeOf p_objControl Is CheckBox OrElse TypeOf p_objControl Is RadioButton Then
            'チェックボックス，ラジオボタンの場合
        ElseIf TypeOf p_objControl Is ComboBox Then
            'コンボボックスの場合
            Dim objComboBox As ComboBox = TryCast(p_objControl, ComboBox)
            ' The style set in setDefineData2Control decides: fixed lists report the bound
            ' ValueMember value, editable ones the typed text.
            If objComboBox.DropDownStyle = ComboBoxStyle.DropDownList Then
                strValue = CStr(objComboBox.SelectedValue)
            Else
                strValue = objComboBox.Text
            End If
        ElseIf TypeOf p_objControl Is cmpCheckedListBox Then
            strValue = getInputValueFromCheckedListBox(CType(p_objControl, CheckedListBox))
        ElseIf TypeOf p_objControl Is cmpChecedListBoxRadio Then
            strValue = getInputValueFromCheckedListBox(CType(p_objControl, CheckedListBox))
        End If

        Return strValue
    End Function

    '-----------------------------------------------------------------------
    '処理    ：チェックボックスリストの選択値を区切り文字で連結して取得する処理
    '-----------------------------------------------------------------------
    Private Function getInputValueFromCheckedListBox(ByVal p_objCheckedListBox As CheckedListBox) As String
        ' Joins the Value column of ticked items with F_DELIM_STRINGS between them; only fully
        ' Checked items count. Ticking A and C out of A, B and C gives A and C joined by the
        ' delimiter, and nothing ticked gives an empty string. This is the reverse of
        ' setCustomDataValue2CheckedListBox.
        Dim strValue As String = ""

        For intI As Integer = 0 To p_objCheckedListBox.Items.Count - 1
            If p_objCheckedListBox.GetItemCheckState(intI) = CheckState.Checked Then
                If strValue <> "" Then
                    strValue = strValue & InputForm.FLX_Parameter.F_DELIM_STRINGS
                End If
                strValue = strValue & TryCast(p_objCheckedListBox.Items(intI), DataRowView)("Value")
            End If
        Next

        Return strValue
    End Function

    '-----------------------------------------------------------------------
    '処理    ：ドロップダウンリストの項目が選択されているかをチェックする処理
    '-----------------------------------------------------------------------
    Public Function isSelectDDLItem(ByVal p_ddlList As ComboBox) As Boolean
        ' When nothing is selected, message 0007 is shown through FLX_Parameter.Message and False
        ' returned; callers get only the flag, since the message has already been shown.
        Dim blResult As Boolean = True

        If p_ddlList.SelectedItem Is Nothing Then
            InputForm.FLX_Parameter.Message.dspMessage("0007")
            blResult = False
        End If

        Return blResult
    End Function

    '-----------------------------------------------------------------------
    '処理    ：データグリッドビューの項目がチェックされているかを判定する処理
    '-----------------------------------------------------------------------
    Public Function isCheckedDataGridViewItem(ByVal p_dgvList As DataGridView, ByVal p_intColumnIndex As Integer) As Boolean
        ' True as soon as any row's cell at the given column converts to True, and the scan stops
        ' there. With no such row, an empty grid included, message 0007 is shown and False
        ' returned.
        Dim blChecked As Boolean = False

        For Each dgvrRow As DataGridViewRow In p_dgvList.Rows
            If CBool(dgvrRow.Cells(p_intColumnIndex).Value) Then
                blChecked = True
                Exit For
            End If
        Next

        If Not blChecked Then
            InputForm.FLX_Parameter.Message.dspMessage("0007")
        End If

        Return blChecked
    End Function

    '-----------------------------------------------------------------------
    '処理    ：チェックタイプからIMEモードの設定をする処理
    '-----------------------------------------------------------------------
    Public Shared Sub setIMEModeFromCheckType(ByVal p_objControl As Control, ByVal p_strInputTypes As String)
        ' Switches the IME off when any space-separated token of the condition equals one of the
        ' five listed input types; otherwise the On value set first remains. A condition holding
        ' TYPE_NECESSARY and TYPE_ALPHANUMERIC ends disabled, and an empty condition keeps On.
        Dim lngI As Integer
        Dim strTypes() As String

        '既定値（日本語入力モード）
        p_objControl.ImeMode = ImeMode.[On]
        strTypes = Split(p_strInputTypes, " ")

        For lngI = LBound(strTypes) To UBound(strTypes)
            Select Case strTypes(lngI)
                Case CStr(clsTableItem.InputType.TYPE_DROPLIST), CStr(clsTableItem.InputType.TYPE_DROPLIST_NUM_CHECK),
                    CStr(clsTableItem.InputType.TYPE_ALPHANUMERIC), CStr(clsTableItem.InputType.TYPE_LIST), CStr(clsTableItem.InputType.TYPE_NO_SPECIAL)

                    '日本語入力が不要な入力条件の場合

                    p_objControl.ImeMode = ImeMode.Disable

                    ' One listed token is enough, so the rest are not examined.
                    Exit For
            End Select
        Next
    End Sub

    '-----------------------------------------------------------------------
    '処理    ：データグリッドビューのソートモードを変更する処理
    '-----------------------------------------------------------------------
    Public Shared Sub setDataGridViewSortMode(ByVal p_objDataGridView As DataGridView, Optional ByVal p_intSortMode As Integer = DataGridViewColumnSortMode.NotSortable)
        ' Applies one sort mode to every column; by default all columns become not sortable. The
        ' mode arrives as Integer and is assigned to each SortMode.
        For Each objcolumn As DataGridViewColumn In p_objDataGridView.Columns
            objcolumn.SortMode = p_intSortMode
        Next
    End Sub

    '-----------------------------------------------------------------------
    '処理    ：入力条件に今回指定された入力条件が含まれるかをチェックする関数
    '-----------------------------------------------------------------------
    Public Shared Function isIncludeInputType(ByVal p_strInputTypes As String, ByVal p_strCheckType As String) As Boolean
        ' Exact token match after splitting on single spaces. Two spaces in a row yield an empty
        ' token, and an empty condition string yields a single empty token.
        Dim isInclude As Boolean
        Dim strCheck() As String
        Dim lngI As Integer

        isInclude = False

        strCheck = Split(p_strInputTypes, " ")

        For lngI = LBound(strCheck) To UBound(strCheck)
            If strCheck(lngI) = p_strCheckType Then
                isInclude = True
                Exit For
            End If
        Next

        Return isInclude
    End Function

    ''' <summary>
    ''' Creates a new, not yet shown input form for a shape type. The three incident types share
    ''' frmIncidentInfo, and an unlisted type returns Nothing, which callers must check.
    ''' </summary>
    Public Shared Function getInputFormByShapeType(p_intShapeType As Integer) As cmpFormBase
        Dim frmReturnForm As cmpFormBase = Nothing

        Select Case p_intShapeType
            Case clsTableShape.ShapeType.TYPE_DIAGRAM
                frmReturnForm = New frmDiagramInfo
            Case clsTableShape.ShapeType.TYPE_ACTIVITY
                frmReturnForm = New frmActivityInfo
            Case clsTableShape.ShapeType.TYPE_INCIDENT_STRATEGY,
                clsTableShape.ShapeType.TYPE_INCIDENT_RISK,
                clsTableShape.ShapeType.TYPE_INCIDENT_CONTROL
                frmReturnForm = New frmIncidentInfo
            Case clsTableShape.ShapeType.TYPE_ACTIVITYMAP
                frmReturnForm = New frmActivityMap
            Case clsTableShape.ShapeType.TYPE_DETAILDISP
                frmReturnForm = New frmDetailDisp
            Case Else

        End Select
        Return frmReturnForm

    End Function

    ''' <summary>
    ''' Returns the chosen path, or an empty string when the dialog is not confirmed with OK. The
    ''' first filter entry is preselected, the start folder is restored after closing, and
    ''' overwriting an existing file asks for confirmation.
    ''' </summary>
    Public Shared Function showSaveFileDialog(Optional ByVal p_strFilter As String = "",
                                              Optional ByVal p_strFileName As String = "",
                                              Optional ByVal p_strTitle As String = "") As String
        Dim strFileName As String = ""
        Dim objSaveDialog As New System.Windows.Forms.SaveFileDialog

        objSaveDialog.FileName = p_strFileName
        objSaveDialog.Title = p_strTitle
        objSaveDialog.Filter = p_strFilter
        objSaveDialog.FilterIndex = 1
        objSaveDialog.RestoreDirectory = True
        objSaveDialog.OverwritePrompt = True
        objSaveDialog.CheckPathExists = True

        If objSaveDialog.ShowDialog() = DialogResult.OK Then
            strFileName = objSaveDialog.FileName
        End If

        Return strFileName
    End Function

    ''' <summary>
    ''' Same contract as showSaveFileDialog, except that the dialog only accepts a file that already
    ''' exists.
    ''' </summary>
    Public Shared Function showOpenFileDialog(Optional ByVal p_strFilter As String = "",
                                              Optional ByVal p_strFileName As String = "",
                                              Optional ByVal p_strTitle As String = "") As String
        Dim strFileName As String = ""
        Dim objOpenDialog As New System.Windows.Forms.OpenFileDialog

        objOpenDialog.FileName = p_strFileName
        objOpenDialog.Title = p_strTitle
        objOpenDialog.Filter = p_strFilter
        objOpenDialog.FilterIndex = 1
        objOpenDialog.RestoreDirectory = True
        objOpenDialog.CheckFileExists = True
        objOpenDialog.CheckPathExists = True

        If objOpenDialog.ShowDialog() = DialogResult.OK Then
            strFileName = objOpenDialog.FileName
        End If

        Return strFileName
    End Function

    '-----------------------------------------------------------------------
    '処理    ：選択されている行のインデックスを取得し，有効な行かを判定する処理
    '-----------------------------------------------------------------------
    Public Shared Function isSelectDetailRow(ByVal p_dgvDataGridView As DataGridView, ByRef r_intSelectRowIndex As Integer) As Boolean
        ' GetFirstRow gives -1 when no row is selected, which isValidDetailRow rejects; the index
        ' is handed back through r_intSelectRowIndex either way.
        r_intSelectRowIndex = p_dgvDataGridView.Rows.GetFirstRow(DataGridViewElementStates.Selected)
        Return isValidDetailRow(p_dgvDataGridView, r_intSelectRowIndex)
    End Function

    '-----------------------------------------------------------------------
    '処理    ：行インデックスが有効範囲内かを判定する処理
    '-----------------------------------------------------------------------
    Public Shared Function isValidDetailRow(ByVal p_dgvDataGridView As DataGridView, ByVal p_intRowIndex As Integer) As Boolean
        ' Valid means 0 up to Rows.Count - 1: with 5 rows, 4 passes while 5 and -1 fail. The count
        ' includes the new-row line when the grid shows one.
        Dim blValid As Boolean = False

        If p_intRowIndex >= 0 And p_intRowIndex < p_dgvDataGridView.Rows.Count Then
            blValid = True
        End If

        Return blValid
    End Function

    ''' <summary>
    ''' Returns every descendant of a control, not the control itself, depth-first with each parent
    ''' before its children. A form holding a panel with a text box, then a button, gives panel,
    ''' text box, button. This order decides which control checkItemData reports first.
    ''' </summary>
    Public Shared Function getAllContorls(ByVal p_objControl As Control) As Control()
        Dim alControls As New ArrayList

        ' TabPages are children in their TabControl's Controls, so pages and their contents are
        ' included.
        For Each objContained As Control In p_objControl.Controls
            alControls.Add(objContained)
            alControls.AddRange(getAllContorls(objContained))
        Next
        Return CType(alControls.ToArray(GetType(Control)), Control())
    End Function

    ''' <summary>
    ''' Text boxes and grids become ReadOnly so their content stays readable, and the other handled
    ''' types are disabled. Buttons change only when their name matches one of the add, delete,
    ''' copy-property, dictionary-item or decision names. Group boxes and panels change nothing
    ''' themselves; with p_blChild they pass the call to all their descendants. Other types are
    ''' ignored.
    ''' </summary>
    Public Shared Sub setControlLocked(ByVal p_Control As Object,
                                       ByVal p_blLocked As Boolean,
                                       Optional ByVal p_blChild As Boolean = False)
        ' Names are read late-bound. The four prefixes match any button starting with them, so
        ' cmdAdd and cmdAddRow both count, while the three names below must match whole, ignoring
        ' case.
        If TypeOf (p_Control) Is Button Then
            'ボタンコントロールの場合
            If (Left(CStr(p_Control.Name), Len("cmdAdd")) = "cmdAdd") Or
                (Left(CStr(p_Control.Name), Len("cmdDel")) = "cmdDel") Or
                (Left(CStr(p_Control.Name), Len("cmdCopyProp")) = "cmdCopyProp") Or
                (Left(CStr(p_Control.Name), Len("cmdDicItem")) = "cmdDicItem") Then
                '追加，削除，図形ID更新の場合は保護がかかっている場合使用できなくする                
                CType(p_Control, Button).Enabled = Not p_blLocked
            End If
            If p_Control.Name.ToString.ToLower = "cmdInputDecision".ToLower OrElse
                p_Control.Name.ToString.ToLower = "cmdInitDecision".ToLower OrElse
                p_Control.Name.ToString.ToLower = "cmdExcelDic".ToLower Then
                '決定木の内容決定ボタン，辞書抽出ボタン，データ初期化ボタンは
                '保護がかかっている場合には使用できなくする
                CType(p_Control, Button).Enabled = Not p_blLocked
            End If
        ElseIf TypeOf (p_Control) Is TextBox Then
            'テキストボックスの場合
            CType(p_Control, TextBox).ReadOnly = p_blLocked
        ElseIf TypeOf (p_Control) Is CheckBox Then
            'チェックボックスの場合
            CType(p_Control, CheckBox).Enabled = Not p_blLocked
        ElseIf TypeOf (p_Control) Is ComboBox Then
            'ドロップダウンリストコントロールの場合
            CType(p_Control, ComboBox).Enabled = Not p_blLocked
        ElseIf TypeOf (p_Control) Is ListBox Then
            'リストボックスコントロールの場合
            CType(p_Control, ListBox).Enabled = Not p_blLocked
        ElseIf TypeOf (p_Control) Is CheckedListBox Then
            'チェックボックス付きドロップダウンリストの場合
            CType(p_Control, CheckedListBox).Enabled = Not p_blLocked
        ElseIf TypeOf (p_Control) Is DataGridView Then
            'データグリッドビューの場合
            CType(p_Control, DataGridView).ReadOnly = p_blLocked
        ElseIf TypeOf (p_Control) Is GroupBox Then
            'グループボックスの場合
            If p_blChild Then
                'リクエストで子孫コントロールを含めるように指定されている場合
                For Each objControl As Control In getAllContorls(CType(p_Control, GroupBox))
                    ' getAllContorls already returns every descendant, so with p_blChild a nested
                    ' container is reached directly and again through its own recursion; the same
                    ' lock state is simply set again.
                    setControlLocked(objControl, p_blLocked, p_blChild)
                Next
            End If
        ElseIf TypeOf (p_Control) Is Panel Then
            'パネルの場合
            If p_blChild Then
                'リクエストで子孫コントロールを含めるように指定されている場合
                For Each objControl As Control In getAllContorls(CType(p_Control, Panel))
                    setControlLocked(objControl, p_blLocked, p_blChild)
                Next
            End If
        End If
    End Sub

    Public Shared Sub selectComboBoxItem(ByVal p_objComboBox As ComboBox, ByVal p_objValue As Object)
        Dim intICount As Integer
        Dim objDrv As DataRowView

        ' Clears the selection first, so a value with no match leaves nothing selected rather than
        ' the previous item.
        p_objComboBox.SelectedIndex = -1
        For intICount = 0 To p_objComboBox.Items.Count - 1
            objDrv = TryCast(p_objComboBox.Items(intICount), DataRowView)

            ' Compares each DataRowView's ValueMember column as text with the value's text, so 5
            ' and the string 5 match. Items that are not DataRowView are passed over, and the
            ' first match wins.
            If objDrv IsNot Nothing AndAlso objDrv(p_objComboBox.ValueMember).ToString = p_objValue.ToString Then
                '機能：値が一致する場合は選択済みにする
                p_objComboBox.SelectedIndex = intICount
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' With a DictionaryID set, the value comes from the dictionary entry for the name, with
    ''' p_strDefaultValue passed along. Otherwise it is the custom data value for the given object
    ''' type, Me by default, and the default is not used at all.
    ''' </summary>
    Public Shared Function getValueFromCustomDataOrDictionary(ByVal p_objInputForm As cmpFormBase,
                                                ByVal p_strCustomDataName As String,
                                                ByVal p_strDefaultValue As String,
                                                Optional ByVal p_strObjectType As String = "Me") As String
        Dim strValue As String = ""

        With p_objInputForm.FLX_Parameter
            ' DictionaryID decides, for every value read through this helper, between the
            ' dictionary and the custom data of the object.
            If Not String.IsNullOrEmpty(.DictionaryID) Then
                '辞書IDが設定されている(辞書からの新規登録である)場合
                strValue = CType(.getDictionaryCustomDataValue(.DictionaryID.ToString.Trim, p_strCustomDataName, p_strDefaultValue), String)
            Else
                strValue = CType(.getCustomDataValue(p_strCustomDataName, p_strObjectType), String)
            End If
        End With

        Return strValue
    End Function

    ''' <summary>
    ''' With a DictionaryID, getQuestionAnswer is asked with the row's Id and CustomDataValue.
    ''' Without one, getDecTreeResultCoustomDataName first turns the row's CustomDataName into the
    ''' result's custom data name, and that entry is read.
    ''' </summary>
    Public Shared Function getDecTreeResultValueFromCustomDataOrDictionary(ByVal p_objInputForm As cmpFormBase,
                                                                           ByVal p_drItem As DataRow,
                                                                           Optional ByVal p_strObjectType As String = "Me") As String
        Dim strResult As String = ""
        Dim strCustomDataName As String

        With p_objInputForm.FLX_Parameter
            If Not String.IsNullOrEmpty(.DictionaryID) Then
                '辞書IDが設定されている場合
                strResult = .getQuestionAnswer(p_drItem("Id").ToString, p_drItem("CustomDataValue").ToString)
            Else

                '判断結果の1レベル目のカスタムデータ値を取得しておく
                strCustomDataName = .getDecTreeResultCoustomDataName(p_drItem("CustomDataName").ToString)


                strResult = CType(.getCustomDataValue(strCustomDataName, p_strObjectType), String)
            End If
        End With

        Return strResult

    End Function

    ''' <summary>
    ''' Drops from p_dtItemTable every row isItemVisible rejects, looking parents up in
    ''' p_dtAllItemTable; the loop runs backwards so a removal does not shift rows still to visit.
    ''' </summary>
    Public Shared Sub removeItemByItemAttribute(ByVal p_dtItemTable As DataTable, ByVal p_dtAllItemTable As DataTable)
        Dim intCount As Integer

        For intCount = p_dtItemTable.Rows.Count - 1 To 0 Step -1
            If isItemVisible(p_dtItemTable.Rows(intCount), p_dtAllItemTable) = False Then
                '対象アイテムが非表示の場合
                p_dtItemTable.Rows.Remove(p_dtItemTable.Rows(intCount))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Visible unless its own Attribute or an ancestor's is Hide. The parent is the
    ''' p_dtAllItemTable row with ShapeId = ParentItemShapeId and Id = ParentItemId. An empty or 0
    ''' ParentItemShapeId means no parent, and a parent not found counts as visible. Item C under B
    ''' under a hidden A gives False after two recursive steps.
    ''' </summary>
    Public Shared Function isItemVisible(ByVal p_drItemData As DataRow, ByVal p_dtAllItemTable As DataTable) As Boolean
        Dim strFilter As String
        Dim drItems() As DataRow
        Dim isVisible As Boolean


        isVisible = True
        ' Compared as the exact text Hide; any other attribute falls through to the parent check.
        If p_drItemData("Attribute") = "Hide" Then
            '対象アイテムの表示属性が"非表示"の場合
            Return False
        End If

        If Not String.IsNullOrEmpty(p_drItemData("ParentItemShapeId").ToString) AndAlso p_drItemData("ParentItemShapeId").ToString <> "0" Then
            ' The ids go into the filter unquoted, so they must be numeric text for the expression
            ' to parse.
            strFilter = "ShapeId = " & p_drItemData("ParentItemShapeId").ToString & " And Id = " & p_drItemData("ParentItemId").ToString
            drItems = p_dtAllItemTable.Select(strFilter)
            If drItems.Length > 0 Then
                If drItems(0)("Attribute") = "Hide" Then
                    isVisible = False
                Else
                    isVisible = isItemVisible(drItems(0), p_dtAllItemTable)
                End If
            End If
        End If

        Return isVisible
    End Function

    ''' <summary>
    ''' Helpers between DataTables and the sources bound to list controls; the check and save passes
    ''' use getDataTableFromDataSource to reach grid rows.
    ''' </summary>
    Public Class DataSource
        ''' <summary>
        ''' Wraps a table in a new BindingSource, the same kind of binding setListData builds for
        ''' the process-level combo.
        ''' </summary>
        Public Shared Function getBindingSource(ByVal p_objDataTable As DataTable) As BindingSource
            Dim objBindingSource As New BindingSource
            objBindingSource.DataSource = p_objDataTable

            Return objBindingSource
        End Function

        ''' <summary>
        ''' Returns the DataTable behind a grid, combo or list control, bound either directly or
        ''' through a BindingSource. Unbound controls and other control types give Nothing, which
        ''' callers test before reading rows.
        ''' </summary>
        Public Shared Function getDataTableFromDataSource(ByVal p_objControl As Control) As DataTable
            Dim objDataSource As Object = Nothing
            Dim objDataTable As DataTable = Nothing

            If TypeOf p_objControl Is DataGridView Then
                objDataSource = TryCast(p_objControl, DataGridView).DataSource
            ElseIf TypeOf p_objControl Is ComboBox Then
                objDataSource = TryCast(p_objControl, ComboBox).DataSource
            ElseIf TypeOf p_objControl Is CheckedListBox Then
                objDataSource = TryCast(p_objControl, CheckedListBox).DataSource
            ElseIf TypeOf p_objControl Is ListBox Then
                objDataSource = TryCast(p_objControl, ListBox).DataSource
            End If

            If objDataSource IsNot Nothing Then
                ' Only one BindingSource level is unwrapped; its inner DataSource is cast to
                ' DataTable.
                If TypeOf objDataSource Is BindingSource Then
                    '対象がバインディングソースの場合
                    objDataTable = CType(TryCast(objDataSource, BindingSource).DataSource, DataTable)
                ElseIf TypeOf objDataSource Is DataTable Then
                    '対象がデータテーブルの場合
                    objDataTable = CType(objDataSource, DataTable)
                End If
            End If

            Return objDataTable
        End Function
    End Class
End Class
