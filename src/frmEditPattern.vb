''' <summary>
''' パターン一覧フォーム
''' </summary>
Public Class frmEditPattern
    Inherits cmpFormBase

    ''' <summary>
    ''' Runs init before the first refreshList because init sets the name column's DataPropertyName,
    ''' which the grid binding relies on.
    ''' </summary>
    Private Sub frmEditPattern_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '共通設定
        Call init()

        Call refreshList()

        ' When initDisplayOrders returns True the grid is rebuilt a second time, so it shows the
        ' display orders as they stand after that call.
        If clsList.PatternNameList.initDisplayOrders(Me.dgvPattern, Me.FLX_Parameter) Then
            Call refreshList()
        End If

    End Sub

    ''' <summary>
    ''' Opens the input dialog for a new pattern, then rebuilds the grid while keeping the row that
    ''' was selected before the dialog opened.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click

        Dim intSelectIndex As Integer

        '入力画面へ
        Using frmInputPatternName As New frmInputPatternName
            With frmInputPatternName
                .ParentEditForm = Me
                .FLX_Parameter = Me.FLX_Parameter
                .PatternID = String.Empty
                ' The starting color comes from the system setting HCP0002, converted from a Win32
                ' color value to a Color.
                .picPatternColor.BackColor = ColorTranslator.FromWin32(Me.FLX_Parameter.System.getValue("HCP0002"))
                .txtPatternName.Text = String.Empty
                .ShowDialog()
            End With
        End Using

        ' isSelectDetailRow fills intSelectIndex by reference, so a selection made before the add
        ' is restored once the list is rebuilt.
        If clsFormControl.isSelectDetailRow(Me.dgvPattern, intSelectIndex) Then
            Call refreshList(intSelectIndex)
        Else
            Call refreshList()
        End If

    End Sub

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click

        Dim intSelectIndex As Integer

        ' Edits only when a detail row is selected; the bound DataRowView supplies the dialog's
        ' ID, color and name.
        If clsFormControl.isSelectDetailRow(Me.dgvPattern, intSelectIndex) Then

            Dim drv As DataRowView = TryCast(Me.dgvPattern.Rows(intSelectIndex).DataBoundItem, DataRowView)

            '編集画面へ
            Using frmInputPatternName As New frmInputPatternName
                With frmInputPatternName
                    .ParentEditForm = Me
                    .FLX_Parameter = Me.FLX_Parameter
                    .PatternID = drv.Item("PatternID")
                    .picPatternColor.BackColor = ColorTranslator.FromWin32(drv.Item("PatternColor"))
                    .txtPatternName.Text = drv.Item("PatternName")
                    .ShowDialog()
                End With
            End Using

            '現在のエンファシスパターンが編集されたとき
            If Me.FLX_Parameter.isCurrentEmphasisPattern(drv.Item("PatternID")) Then

                '現在のエンファシスパターンのShapeデータクラスを更新する
                Me.FLX_Parameter.refreshEmphasisPatternShape()

                '現在のエンファシスパターンの表示状態を取得
                Dim boolPatternDisplay As Object = Me.FLX_Parameter.getPatternDisplay()

                ' boolPatternDisplay is an Object, so this If relies on late-bound conversion to
                ' Boolean; the current pattern's display is reapplied only when it is shown, so
                ' the refreshed shape data appears on the diagram.
                If boolPatternDisplay Then
                    Call Me.FLX_Parameter.patternDisplay(Me.FLX_Parameter.getCurrentEmphasisPatternID, boolPatternDisplay)
                End If

            End If

            ' The edited row stays selected after the rebuild.
            Call refreshList(intSelectIndex)

        End If

    End Sub

    Private Sub cmdDel_Click(sender As Object, e As EventArgs) Handles cmdDel.Click

        Dim intSelectIndex As Integer
        Dim intDisplayOrder As Integer

        '選択行を取得
        If clsFormControl.isSelectDetailRow(Me.dgvPattern, intSelectIndex) Then

            Dim drv As DataRowView = TryCast(Me.dgvPattern.Rows(intSelectIndex).DataBoundItem, DataRowView)

            '削除対象が現在のエンファシスパターンだったら
            Dim strMessageID As String
            ' A different confirmation message is chosen when the pattern being deleted is the
            ' current emphasis pattern; both messages take the pattern name as their argument.
            If Me.FLX_Parameter.isCurrentEmphasisPattern(drv.Item("PatternID").ToString) Then
                strMessageID = "HCP0004"
            Else
                strMessageID = "HCP0001"
            End If

            '確認メッセージ
            If Me.FLX_Parameter.Message.dspMessage(strMessageID, New String() {drv.Item("PatternName").ToString}) = MsgBoxResult.Yes Then

                '選択パターンの削除とエンファシスの更新
                Call Me.FLX_Parameter.deletePattern(drv.Item("PatternID"))

                '現在のエンファシスパターンの表示状態を取得
                Dim boolPatternDisplay As Object = Me.FLX_Parameter.getPatternDisplay()

                '削除対象の現在のエンファシスパターンが表示状態だったら解除する
                If strMessageID = "HCP0004" AndAlso boolPatternDisplay Then
                    ' The display state is read after deletePattern, and patternDisplay is called
                    ' only for the deleted current pattern while it is shown.
                    Call Me.FLX_Parameter.patternDisplay(Me.FLX_Parameter.getCurrentEmphasisPatternID, boolPatternDisplay)
                End If

                '表示順が大きい行の表示順をデクリメント
                Dim rowsDecrement() As DataRow
                ' Filters the bound DataTable for every row whose PatternDisplayOrder is greater
                ' than the deleted row's, so the remaining orders close the gap; deleting order 2
                ' from orders 1,2,3,4 turns 3 and 4 into 2 and 3.
                rowsDecrement = CType(CType(Me.dgvPattern.DataSource, BindingSource).DataSource, DataTable).Select(String.Format("[{0}] > {1}", "PatternDisplayOrder", drv.Item("PatternDisplayOrder")))
                For Each drPattern As DataRow In rowsDecrement
                    intDisplayOrder = drPattern.Item("PatternDisplayOrder") - 1
                    Call Me.FLX_Parameter.editDisplayOrder(drPattern.Item("PatternID"), intDisplayOrder)
                Next

                '残件数判断
                If Me.dgvPattern.Rows.Count - 1 = 0 Then
                    ' The grid has not been rebuilt yet, so Rows.Count still includes the deleted
                    ' row; a count of 1 means nothing is left and no selection is restored.
                    Call refreshList()
                Else
                    ' If the deleted row was the last one, the selection moves up one row; with 3
                    ' rows and index 2 deleted, 2 = 3 - 1, so index 1 is selected.
                    If intSelectIndex = Me.dgvPattern.Rows.Count - 1 Then
                        Call refreshList(intSelectIndex - 1)
                    Else
                        ' Otherwise the same index now holds the row that followed the deleted
                        ' one.
                        Call refreshList(intSelectIndex)
                    End If
                End If

            End If

        End If

    End Sub

    Private Sub cmdUp_Click(sender As Object, e As EventArgs) Handles cmdUp.Click

        Dim intIndex As Integer

        '選択行を取得して入れ替え(-1)
        If clsFormControl.isSelectDetailRow(Me.dgvPattern, intIndex) Then
            ' Moving the top row up is rejected inside swapDisplayOrder, because index -1 fails
            ' the row check there.
            Call swapDisplayOrder(intIndex, intIndex - 1)
        End If

    End Sub

    Private Sub cmdDown_Click(sender As Object, e As EventArgs) Handles cmdDown.Click

        Dim intIndex As Integer

        '選択行を取得して入れ替え(+1)
        If clsFormControl.isSelectDetailRow(Me.dgvPattern, intIndex) Then
            ' Moving the last row down is rejected the same way, since the next index lies past
            ' the end.
            Call swapDisplayOrder(intIndex, intIndex + 1)
        End If

    End Sub


#Region "クラス内関数"

    Private Sub init()

        'データソースとバインド
        dgvcPatternListName.DataPropertyName = "PatternName"

        Dim oLoc As Object = Me.FLX_Parameter.Localize
        'PatternListColorView
        dgvcPatternListColorView.HeaderText = oLoc.getValue("HCP1012")
        'PatternListName
        dgvcPatternListName.HeaderText = oLoc.getValue("HCP1000")
        'cmdAdd
        cmdAdd.Text = oLoc.getValue("HCP1100")
        'cmdEdit
        cmdEdit.Text = oLoc.getValue("HCP1101")
        'cmdDel
        cmdDel.Text = oLoc.getValue("HCP1102")
        'cmdUp
        cmdUp.Text = oLoc.getValue("HCP1104")
        'cmdDown
        cmdDown.Text = oLoc.getValue("HCP1105")
        'cmdCancel
        cmdCancel.Text = oLoc.getValue("1111")

        ' The form caption can contain the placeholder %HCP0001%, which is replaced by the
        ' localized text for that key.
        Dim strProductName As String = String.Format("%{0}%", "HCP0001")
        If InStr(1, Me.Text, strProductName) > 0 Then
            Me.Text = Replace(Me.Text, strProductName, oLoc.getValue("HCP0001"))
        End If

        oLoc = Nothing

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the parameter object's pattern names, display orders and colors; with
    ''' the default of -1 no row is made current here.
    ''' </summary>
    Private Sub refreshList(Optional p_intSelectIndex As Integer = -1)

        'パターン名称ハッシュテーブル
        Dim clstPatternNameList As IGrafx.PropertyList = Me.FLX_Parameter.getPropListPatternNames

        'パターン名称ハッシュテーブル
        Dim colPatternNameList As New Hashtable
        Dim objDiagram As IGrafx3.Diagram = mdlCtrliGrafx.IGrafxApp.ActiveDiagram

        '表示順ハッシュテーブル
        Dim clstPatternDisplayOrderList As IGrafx.PropertyList = Me.FLX_Parameter.getPropListPatternDisplayOrders
        Dim colPatternDisplayOrderList As New Hashtable

        'パターン色ハッシュテーブル
        Dim colPatternColorList As New Hashtable

        ' Each of the three Hashtables holds a single entry keyed by the active diagram's
        ' bp_DiagramID custom data value, which is how setListData receives the data per diagram.
        colPatternNameList.Add(Me.FLX_Parameter.getTargetCustomDataValue(objDiagram, "bp_DiagramID"), clstPatternNameList)
        colPatternDisplayOrderList.Add(Me.FLX_Parameter.getTargetCustomDataValue(objDiagram, "bp_DiagramID"), clstPatternDisplayOrderList)
        colPatternColorList.Add(Me.FLX_Parameter.getTargetCustomDataValue(objDiagram, "bp_DiagramID"), Me.FLX_Parameter.getPatternColorDictionary)

        'グリッドセット
        Call clsList.PatternNameList.setListData(Me.dgvPattern, colPatternNameList, colPatternDisplayOrderList, Nothing, colPatternColorList)

        '行が選択されている時、行移動
        If p_intSelectIndex > 0 Then
            ' Only indexes above 0 move the current cell; for 0 or -1 the grid keeps whatever
            ' selection setListData left.
            Me.dgvPattern.CurrentCell = Me.dgvPattern.Rows(p_intSelectIndex).Cells(0)
        End If

    End Sub

    Private Sub swapDisplayOrder(p_intIndex1 As Integer, p_intIndex2 As Integer)

        ' Both indexes must be valid detail rows, which stops Up on the first row and Down on the
        ' last.
        If clsFormControl.isValidDetailRow(Me.dgvPattern, p_intIndex1) AndAlso clsFormControl.isValidDetailRow(Me.dgvPattern, p_intIndex2) Then

            Dim drv1 As DataRowView = TryCast(Me.dgvPattern.Rows(p_intIndex1).DataBoundItem, DataRowView)
            Dim drv2 As DataRowView = TryCast(Me.dgvPattern.Rows(p_intIndex2).DataBoundItem, DataRowView)

            ' drv1's order is saved before the first edit so the second edit can give it to drv2;
            ' with orders 2 and 3, row 1 becomes 3 and row 2 becomes 2.
            Dim intSwap As Integer = drv1.Item("PatternDisplayOrder")

            Call Me.FLX_Parameter.editDisplayOrder(drv1.Item("PatternID"), drv2.Item("PatternDisplayOrder"))
            Call Me.FLX_Parameter.editDisplayOrder(drv2.Item("PatternID"), intSwap)

            ' Selecting p_intIndex2 after the rebuild makes the selection follow the row that was
            ' moved.
            Call refreshList(p_intIndex2)

        End If
    End Sub

#End Region

    Private Sub dgvPattern_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvPattern.CellFormatting
        ' Color-cell formatting is delegated to the shared list helper, which receives the color
        ' column and the event arguments.
        clsList.PatternNameList.setCellFormatting(Me.dgvPattern, dgvcPatternListColorView, e)
    End Sub


    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    ''' <param name="p_strPatternName">入力値[パターン名]</param>
    ''' <returns>入力チェック結果</returns>
    Public Function checkInput(p_strPatternName As String) As Boolean

        ' A name made only of spaces fails as empty; the message is given the name column's header
        ' as its argument.
        If p_strPatternName.Trim() = String.Empty Then
            Me.FLX_Parameter.Message.dspMessage("0003", New String() {Me.dgvcPatternListName.HeaderText})
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' 値の重複チェック
    ''' </summary>
    ''' <param name="p_strPatternName">入力値[パターン]</param>
    ''' <param name="p_strPatternID">入力値[パターンID]</param>
    ''' <returns>重複チェック結果</returns>
    Public Function checkDuplicate(p_strPatternName As String, Optional p_strPatternID As String = "") As Boolean

        Dim boolResult As Boolean = True

        ' Checks against the rows bound to the grid, not against the stored property lists.
        Dim tableList As DataTable = TryCast(TryCast(Me.dgvPattern.DataSource, BindingSource).DataSource, DataTable)
        ' The row whose PatternID equals p_strPatternID is skipped, so an edited pattern may keep
        ' its own name; names are compared after trimming both sides, so " A " matches "A".
        For Each drPattern As DataRow In tableList.Rows

            'パターン名重複チェック
            If p_strPatternID <> drPattern.Item("PatternID").ToString _
                    AndAlso p_strPatternName.Trim = drPattern.Item("PatternName").ToString.Trim Then
                '重複エラー
                Me.FLX_Parameter.Message.dspMessage("0008", New String() {Me.dgvcPatternListName.HeaderText})
                ' The loop does not stop at a match, so every matching row shows the duplicate
                ' message before False is returned.
                boolResult = False
            End If

        Next

        Return boolResult

    End Function

End Class
