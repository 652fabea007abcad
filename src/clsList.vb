' Shared helpers that turn the selected row of a shape or diagram list grid into a live diagram
' object, and open the matching detail input form for it. getShapeFromList reads a document index,
' diagram index and object ID from the row's DataRowView. The grid's Name picks the column names,
' and the three values are resolved through the running diagram application. getTargetInputForm
' uses that result to set the parent form's target, then keeps the current input form or builds
' one by shape type. showDialogInputForm swaps or re-initialises the shown input form, and
' batchCheckDataGridView sets a whole checkbox column. DiagramList does the row-to-diagram lookup
' for grids whose columns have digit-string names.
Imports System.Collections.Generic
Imports System.Data
Imports System.Windows.Forms
Imports IGrafx
Imports IGrafx3
Imports BrideNo.clsDictionary

Public Class clsList

    '''-------------------------------------------------------------------------------------------------
    ''' <summary>List上に選択されているShapeを返す</summary>
    ''' <param name="p_dgvList">List</param>
    ''' <returns>Shape / Diagram</returns>
    '''-------------------------------------------------------------------------------------------------
    Public Shared Function getShapeFromList( _
            ByVal p_dgvList As cmpDataGridView4List, _
            Optional ByVal p_intIndex As Integer = -1) As Object

        ' Returns Nothing when no valid row is picked or the row is not bound to a DataRowView.
        ' Otherwise it returns a Diagram when the row's object ID is 0 and a DiagramObject for any
        ' other ID.
        Dim objReturn As Object = Nothing

        ' A negative index asks for the grid's selected detail row; a non-negative value picks
        ' that row directly.
        Dim intIndex As Integer = p_intIndex
        Dim intDocumentIndex As Integer
        Dim intDiagramIndex As Integer
        Dim intObjectID As Integer
        Dim objDiagram As IGrafx3.Diagram = Nothing
        Dim objShape As IGrafx.DiagramObject = Nothing

        If (intIndex < 0) Then
            ' intIndex is handed to clsFormControl.isSelectDetailRow. Whatever value it holds
            ' afterwards is range-checked below.
            Call clsFormControl.isSelectDetailRow(p_dgvList, intIndex)
        End If

        ' And does not short-circuit, but both sides are plain comparisons. An index of -1, or one
        ' at or past Rows.Count, returns Nothing.
        If (intIndex <> -1) And (intIndex < p_dgvList.Rows.Count) Then

            ' TryCast gives Nothing for rows with no DataRowView behind them, such as the new-row
            ' placeholder, and such rows return Nothing.
            Dim objDrv As DataRowView = _
                TryCast(p_dgvList.Rows.Item(intIndex).DataBoundItem, DataRowView)

            If (objDrv IsNot Nothing) Then

                ' The grid's Name, compared case-insensitively, decides which columns hold the
                ' location. For a name not listed, all three values keep their default of 0.
                Select Case LCase(p_dgvList.Name)
                    Case LCase("dgvShapeList")

                        '   Shape一覧の場合
                        intDocumentIndex = CInt(objDrv("DOCUMENT_INDEX"))
                        intDiagramIndex = CInt(objDrv("DIAGRAM_INDEX"))
                        intObjectID = CInt(objDrv("DIAGRAMOBJECT_ID"))

                    ' Error list rows use the same literal column names as the shape list.
                    Case LCase("dgvCheckErrorList")
                        intDocumentIndex = CInt(objDrv("DOCUMENT_INDEX"))
                        intDiagramIndex = CInt(objDrv("DIAGRAM_INDEX"))
                        intObjectID = CInt(objDrv("DIAGRAMOBJECT_ID"))

                    Case LCase("dgvShapeLinkList")

                        '   Shape一覧の場合
                        intDocumentIndex = CInt(objDrv("DOCUMENT_INDEX"))
                        intDiagramIndex = CInt(objDrv("DIAGRAM_INDEX"))
                        intObjectID = CInt(objDrv("DIAGRAMOBJECT_ID"))

                    Case LCase("dgvAttachList")

                        '   アタッチメント一覧の場合
                        objDiagram = _
                            CType(mdlCtrliGrafx.IGrafxApp.Application.ActiveDiagram, _
                                  IGrafx3.Diagram)
                        ' Only the object ID comes from the row. The diagram is already set from
                        ' the active diagram, so the index lookup below is skipped.
                        intObjectID = CInt(objDrv("DIAGRAMOBJECT_ID"))

                    ' This list uses the positional column names of TargetSourceShape.Column.
                    Case LCase("dgvTargetSourceList")

                        '   TargetSource用のList
                        intDocumentIndex = CInt(objDrv(TargetSourceShape.Column.F_COLUMN_TARGETCONTROL_DOCUMENT_INDEX))
                        intDiagramIndex = CInt(objDrv(TargetSourceShape.Column.F_COLUMN_TARGETCONTROL_DIAGRAM_INDEX))
                        intObjectID = CInt(objDrv(TargetSourceShape.Column.F_COLUMN_TARGETCONTROL_DIAGRAMOBJECT_ID))

                    Case LCase("dgvPatternLine")

                        '   対象情報一覧の場合
                        intDocumentIndex = CInt(objDrv("DOCUMENT_INDEX"))
                        intDiagramIndex = CInt(objDrv("DIAGRAM_INDEX"))
                        intObjectID = CInt(objDrv("DIAGRAMOBJECT_ID"))

                End Select

                ' Errors up to On Error GoTo 0 are ignored. If the document or diagram index does
                ' not resolve, objDiagram stays Nothing, the Find call fails silently and objShape
                ' stays Nothing too.
                On Error Resume Next
                If (objDiagram Is Nothing) Then
                    objDiagram = _
                        CType(mdlCtrliGrafx.IGrafxApp.Application.Documents.Item(intDocumentIndex).Diagrams.Item(intDiagramIndex), IGrafx3.Diagram)
                End If
                objShape = CType(objDiagram.Find(intObjectID), IGrafx.DiagramObject)
                On Error GoTo 0

                ' An object ID of 0 returns the diagram itself. Any other ID returns the found
                ' object, which may be Nothing if the lookup failed.
                If (intObjectID = 0) Then
                    objReturn = objDiagram
                Else
                    objReturn = objShape
                End If

            End If

        End If

        Return objReturn

    End Function

    '''-------------------------------------------------------------------------------------------------
    ''' <summary>更新ボタン</summary>
    ''' <param name="p_objOpenForm">表示するフォーム</param>
    ''' <param name="p_objCurrentForm">このフォーム</param>
    '''-------------------------------------------------------------------------------------------------
    Public Shared Sub showDialogInputForm( _
            ByVal p_objOpenForm As Object, _
            Optional ByVal p_objCurrentForm As frmBaseShapeItemIO = Nothing)

        ' If the form to open is already the current one, it is re-initialised in place. Otherwise
        ' the current form is closed first (ending its modal loop) and the new one is shown modally.
        ' init is late-bound because the parameter is typed Object.
        If (p_objOpenForm IsNot Nothing) Then
            If (p_objCurrentForm IsNot Nothing) Then
                If (p_objCurrentForm Is p_objOpenForm) Then
                    ' The same instance is not shown again; only its late-bound init runs.
                    p_objOpenForm.init()
                Else
                    ' The current form is closed before ShowDialog because ShowDialog blocks.
                    ' Closing afterwards would only happen once the new form is dismissed.
                    p_objCurrentForm.Close()
                    p_objOpenForm.ShowDialog()
                End If
            Else
                ' With no current form the new one is shown modally, and this call blocks until it
                ' closes. A Nothing p_objOpenForm does nothing at all.
                p_objOpenForm.ShowDialog()
            End If
        End If

    End Sub

    '''-------------------------------------------------------------------------------------------------
    ''' <summary>すべてチェック</summary>
    ''' <param name="p_dgvList">Detail情報一覧</param>
    ''' <param name="p_colCheckIndex">すべてチェックの列INDEX</param>
    ''' <param name="p_blChecked">True:チェック/False:チェックなし</param>
    '''-------------------------------------------------------------------------------------------------
    Public Shared Sub batchCheckDataGridView( _
            ByVal p_dgvList As System.Windows.Forms.DataGridView, _
            ByVal p_colCheckIndex As Integer, _
            ByVal p_blChecked As Boolean)

        ' Only a checkbox column is written; for any other column type the call does nothing. An
        ' index outside Columns still throws from the indexer.
        If TypeOf (p_dgvList.Columns(p_colCheckIndex)) Is DataGridViewCheckBoxColumn Then
            For Each objRow As DataGridViewRow In p_dgvList.Rows
                ' Every row in Rows gets the same Boolean, whether or not it is selected.
                objRow.Cells.Item(p_colCheckIndex).Value = p_blChecked
            Next
        End If

    End Sub

    '''-------------------------------------------------------------------------------------------------
    ''' <summary>詳細入力フォームを表示する</summary>
    ''' <param name="p_objParentForm">詳細入力フォーム</param>
    ''' <param name="p_dgvList">List表示グリッドビュー</param>
    ''' <param name="p_objCurrentForm">現在表示している詳細入力画面</param>
    ''' <param name="p_intOffset">表示するShapeの選択行からのオフセット</param>
    ''' <returns>メインフォーム</returns>
    ''' <history>
    ''' 2017/09/14 FenteTecAddinFormから汎用機能をコピー。
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Overloads Shared Function getTargetInputForm(ByVal p_objParentForm As cmpFormBase, _
                                                        ByVal p_dgvList As cmpDataGridView4List, _
                                                        Optional ByVal p_objCurrentForm As frmBaseShapeItemIO = Nothing, _
                                                        Optional ByVal p_intOffset As Integer = 0) As frmBaseShapeItemIO
        ' Returns Nothing when no row resolves to a shape or diagram. Otherwise it returns the
        ' current form (if it shows the same target) or a new form picked by shape type, and
        ' either one is wired to the parent's parameter object.
        Dim objReturn As frmBaseShapeItemIO = Nothing

        If (p_intOffset <> 0) Then
            With p_dgvList.Rows
                ' A non-zero offset moves the current cell relative to the first selected row
                ' before the shape is read below. For example, offset 1 with row 3 selected goes
                ' to row 4, and offset -1 goes to row 2. The caller must keep the result inside
                ' the grid.
                p_dgvList.CurrentCell = .Item(.GetFirstRow(DataGridViewElementStates.Selected) + p_intOffset).Cells(0)
            End With
        End If

        Dim intPrevTargetID As Integer
        If (p_objCurrentForm IsNot Nothing) Then
            ' The old target's shape ID is captured before the parent's target is replaced, so the
            ' two can be compared afterwards.
            intPrevTargetID = p_objCurrentForm.FLX_Parameter.getTargetShapeID()
        End If

        '   一覧で選ばれている図形をTargetIgraxObjに設定する
        '   一覧で選ばれている図形がない場合なにもしない
        Dim objShapeObj As Object
        objShapeObj = clsList.getShapeFromList(p_dgvList)

        If (Not IsNothing(objShapeObj)) Then
            ' CallByName with CallType.Let assigns the TargetIgrafxObj property late-bound on the
            ' parent's parameter object.
            CallByName(p_objParentForm.FLX_Parameter, "TargetIgrafxObj", CallType.Let, objShapeObj)

            If (p_objCurrentForm IsNot Nothing) Then
                ' If the new target has the same shape ID as before, the current form is kept
                ' instead of building a new one.
                If (intPrevTargetID = p_objParentForm.FLX_Parameter.getTargetShapeID()) Then
                    objReturn = p_objCurrentForm
                End If

            End If

            ' A new form is chosen by the target's shape type. The three incident types share one
            ' form, and unlisted types get the base form.
            If (objReturn Is Nothing) Then

                ' Shape情報を表示する詳細入力フォームを生成する
                Select Case p_objParentForm.FLX_Parameter.getTargetShapeType()
                    Case clsTableShape.ShapeType.TYPE_DIAGRAM
                        objReturn = New frmDiagramInfo   ' プロセス情報/文書情報
                    Case clsTableShape.ShapeType.TYPE_ACTIVITY
                        objReturn = New frmActivityInfo ' 業務/処理情報
                    Case clsTableShape.ShapeType.TYPE_ACTIVITYMAP
                        objReturn = New frmActivityMap  ' 業務フロー図
                    Case clsTableShape.ShapeType.TYPE_INCIDENT_STRATEGY, _
                         clsTableShape.ShapeType.TYPE_INCIDENT_RISK, _
                         clsTableShape.ShapeType.TYPE_INCIDENT_CONTROL
                        objReturn = New frmIncidentInfo ' リスク／管理策／戦略
                    Case Else
                        objReturn = New frmBaseShapeItemIO()
                End Select

            End If

            ' Both a kept form and a new form receive the parent's parameter object and the parent
            ' form itself.
            If (objReturn IsNot Nothing) Then
                objReturn.FLX_Parameter = p_objParentForm.FLX_Parameter
                objReturn.ParentBaseForm = p_objParentForm
            End If

        End If

        Return objReturn

    End Function

    ''' <summary>
    ''' Diagram-only lookup for lists whose bound table names its columns by digit strings, as given
    ''' in Column.
    ''' </summary>
    Public Class DiagramList


        ''' <summary>
        ''' Returns the Diagram at the row's document and diagram index. It returns Nothing when no
        ''' row is given or selected, or when the lookup fails.
        ''' </summary>
        Public Shared Function getDiagramFromList( _
            ByVal p_dgvList As cmpDataGridView4List, _
            Optional ByVal p_intIndex As Integer = -1) As IGrafx3.Diagram

            Dim objReturn As IGrafx3.Diagram = Nothing
            Dim intIndex As Integer = p_intIndex

            ' Unlike getShapeFromList, this reads the first selected row straight from the grid.
            ' With no selection and the default argument, intIndex stays -1 and Nothing is
            ' returned.
            If (intIndex < 0) Then
                If (p_dgvList.SelectedRows.Count > 0) Then
                    intIndex = p_dgvList.Rows.GetFirstRow(DataGridViewElementStates.Selected)
                End If
            End If

            If (intIndex <> -1) And (intIndex < p_dgvList.Rows.Count) Then

                Dim objDrv As DataRowView =
                    TryCast(p_dgvList.Rows.Item(intIndex).DataBoundItem, DataRowView)
                ' DOCUMENT_INDEX is "4" and DIAGRAM_INDEX is "5". Both are used as column names in
                ' the DataRowView string indexer, not as positions.
                Dim intDocumentIndex = CInt(objDrv(Column.DOCUMENT_INDEX))
                Dim intDiagramIndex = CInt(objDrv(Column.DIAGRAM_INDEX))

                ' Errors in the lookup are ignored, leaving objReturn as Nothing.
                On Error Resume Next

                objReturn = mdlCtrliGrafx.IGrafxApp.Application.Documents.Item(intDocumentIndex).Diagrams.Item(intDiagramIndex)

                On Error GoTo 0
            End If

            Return objReturn

        End Function

        ''' <summary>
        ''' Column names of the diagram list table: the digit strings "0" to "8" must match the
        ''' bound table's column names exactly, and CHECK is a separately named column.
        ''' </summary>
        Public Class Column
            Public Const ID As String = "0"
            Public Const TYPE_ID As String = "1"
            Public Const TYPE_NAME As String = "2"
            Public Const NAME As String = "3"
            Public Const DOCUMENT_INDEX As String = "4"
            Public Const DIAGRAM_INDEX As String = "5"
            Public Const OBJECTID As String = "6"
            Public Const DOCUMENT_OBJECTNAME As String = "7"
            Public Const LOCKED As String = "8"
            Public Const CHECK As String = "CHECK"
        End Class

    End Class

End Class
