''' <summary>
''' Lists consistency-check error records in a grid and opens the input form for the shape in a
''' chosen row. On load, init maps the grid columns to record fields, fills the grid through
''' setCheckErrorList and sets the localized captions. Entering a row focuses its shape. A
''' double-click or the detail button goes through showInputForm, which uses getTargetInputForm to
''' select the row, point FLX_Parameter at its shape and pick a form. The re-check button either
''' closes the list through the cancel button or reloads the grid with fresh results.
''' </summary>
Public Class frmCheckConsistencyList
    Public Sub New()

        ' デザイナーによって必要です。
        InitializeComponent()

    End Sub

    Private Sub frmCheckConsistencyList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Skipping init in the designer keeps the check and localization calls from running at
        ' design time.
        If Me.DesignMode = False Then
            init()
        End If
    End Sub

    ''' <summary>
    ''' DataGridView RowEnterイベントハンドラ
    ''' </summary>
    Private Sub dgvCheckErrorList_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCheckErrorList.RowEnter
        ' Focus follows every row change, whether it comes from the mouse or the keyboard, so the
        ' diagram always shows the shape of the current row.
        FLX_Parameter.setFocusiGrafxObject(clsList.getShapeFromList(Me.dgvCheckErrorList, -1))
    End Sub


    ''' <summary>
    ''' DataGridView CellDoubleClickイベントハンドラ
    ''' </summary>
    Private Sub dgvCheckErrorList_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCheckErrorList.CellDoubleClick
        ' A double-click on the column header gives RowIndex -1, and that case opens no form.
        If e.RowIndex >= 0 Then
            showInputForm()
        End If
    End Sub

    ''' <summary>
    ''' 詳細ボタン　Clickイベントハンドラ
    ''' </summary>
    Private Sub cmdDetail_Click(sender As Object, e As EventArgs) Handles cmdDetail.Click
        Me.showInputForm()
    End Sub

    ''' <summary>
    ''' 再チェックボタン　押下時ハンドラ
    ''' </summary>
    Private Sub cmdReCheck_Click(sender As Object, e As EventArgs) Handles cmdReCheck.Click
        ' When reCheckConsistency returns True, the list is closed through the cancel button.
        ' Otherwise the grid is reloaded with the new error records.
        If FLX_Parameter.reCheckConsistency Then
            Me.cmdCancel.PerformClick()
        Else
            setCheckErrorList()
        End If
    End Sub

    ''' <summary>
    ''' 対象入力画面を表示する
    ''' </summary>
    ''' <param name="p_objCurrentForm">スタックの最上位に表示する画面</param>
    Public Shadows Sub showInputForm(Optional p_objCurrentForm As frmBaseShapeItemIO = Nothing, Optional p_intOffset As Integer = 0)

        '入力画面を表示する
        clsList.showDialogInputForm(getTargetInputForm(p_objCurrentForm, p_intOffset), p_objCurrentForm)

    End Sub

    ''' <summary>
    ''' 初期化処理
    ''' </summary>
    Private Sub init()
        'データソース設定
        Me.dgvcCheckErrorListDiagramID.DataPropertyName = "DIAGRAM_ID"
        ' These names must match the column names of the table bound in setCheckErrorList, or the
        ' columns stay empty.
        Me.dgvcCheckErrorListShapeTypeName.DataPropertyName = "SHAPENAME"
        Me.dgvcCheckErrorListShapeNo.DataPropertyName = "SHAPENUMBER"
        Me.dgvcCheckErrorListErrorInfo.DataPropertyName = "ERRORINFO"

        'Checkする
        Me.setCheckErrorList()

        'ラベル,ボタン設定
        'ラベル,ボタンのテキストセット
        Me.dgvcCheckErrorListDiagramID.HeaderText = FLX_Parameter.Localize.getValue("1001")
        Me.dgvcCheckErrorListShapeNo.HeaderText = FLX_Parameter.Localize.getValue("1045")
        Me.dgvcCheckErrorListShapeTypeName.HeaderText = FLX_Parameter.Localize.getValue("1043")
        Me.dgvcCheckErrorListErrorInfo.HeaderText = FLX_Parameter.Localize.getValue("1005")
        Me.cmdDetail.Text = FLX_Parameter.Localize.getValue("1102")
        Me.cmdReCheck.Text = FLX_Parameter.Localize.getValue("1110")
        Me.cmdCancel.Text = FLX_Parameter.Localize.getValue("1111")

    End Sub

    ''' <summary>
    ''' 整合性チェック結果をdgvCheckErrorListに反映する
    ''' </summary>
    Private Sub setCheckErrorList()
        Dim dtTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.CheckErrorRec())
        ' データバインドソースにデータテーブル設定
        Dim dtBindingSource = New BindingSource
        ' A new BindingSource on each call replaces the earlier binding, so a re-check shows only
        ' the latest results.
        dtBindingSource.DataSource = dtTable
        ' データグリッドにデータソース設定
        Me.dgvCheckErrorList.DataSource = dtBindingSource

    End Sub

    ''' <summary>
    ''' 入力フォーム取得
    ''' </summary>
    Private Function getTargetInputForm(Optional p_objCurrentForm As frmBaseShapeItemIO = Nothing, Optional p_intOffset As Integer = 0) As frmBaseShapeItemIO
        Dim objForm As frmBaseShapeItemIO = Nothing

        ' The selection moves relative to the first selected row. For example, with row 2 selected
        ' and an offset of 1, row 3 becomes selected, and the shape lookup below reads that row.
        If p_intOffset <> 0 Then
            With Me.dgvCheckErrorList.Rows()
                .Item(.GetFirstRow(DataGridViewElementStates.Selected) + p_intOffset).Selected = True
            End With
        End If

        Dim intCurrentFormShapeID As Integer
        ' The current form's shape ID is read before TargetIgrafxObj is changed, because
        ' getTargetShapeID afterwards reports the new shape.
        If p_objCurrentForm IsNot Nothing Then
            intCurrentFormShapeID = p_objCurrentForm.FLX_Parameter.getTargetShapeID
        End If

        Dim objShape = clsList.getShapeFromList(Me.dgvCheckErrorList, -1)
        If objShape IsNot Nothing Then
            ' Sets the TargetIgrafxObj property by name, so the getTarget calls below describe
            ' this row's shape.
            CallByName(FLX_Parameter, "TargetIgrafxObj", CallType.Let, objShape)
            ' If the shape is unchanged, the already open form is reused instead of creating
            ' another one.
            If p_objCurrentForm IsNot Nothing AndAlso intCurrentFormShapeID = FLX_Parameter.getTargetShapeID Then
                objForm = p_objCurrentForm
            End If
            If objForm Is Nothing Then
                ' The three incident shape types share frmIncidentInfo. Any other unlisted type
                ' falls back to the base form.
                Select Case FLX_Parameter.getTargetShapeType
                    Case clsTableShape.ShapeType.TYPE_DIAGRAM
                        objForm = New frmDiagramInfo
                    Case clsTableShape.ShapeType.TYPE_ACTIVITY
                        objForm = New frmActivityInfo
                    Case clsTableShape.ShapeType.TYPE_ACTIVITYMAP
                        objForm = New frmActivityMap
                    Case clsTableShape.ShapeType.TYPE_INCIDENT_STRATEGY,
                         clsTableShape.ShapeType.TYPE_INCIDENT_RISK,
                         clsTableShape.ShapeType.TYPE_INCIDENT_CONTROL
                        objForm = New frmIncidentInfo
                    Case Else
                        objForm = New frmBaseShapeItemIO
                End Select
            End If
            If objForm IsNot Nothing Then
                objForm.FLX_Parameter = FLX_Parameter
            End If
        End If

        ' Returns Nothing when the selected row yields no shape.
        Return objForm

    End Function

End Class
