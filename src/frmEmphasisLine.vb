' Lets the user tick patterns in a grid for line emphasis, records the order in which they were
' ticked, and hands the ordered pattern IDs to FLX_Parameter on Apply, F5 or OK. Load runs init to
' bind and localize the columns, then refreshList, which binds the pattern list, adds a tick
' column and an order column to its DataTable, rebinds, and restores the saved ticks through
' initCheck. Every tick change, whether from the user, initCheck or the clear button, reaches
' CellValueChanged, which keeps the ticked rows numbered 1, 2, 3 with no gaps. apply reads the
' ticked rows sorted by that number and joins their PatternIDs into one delimited string.
Imports IGrafx3

Public Class frmEmphasisLine

#Region "定数定義"
    'チェック欄の並び順開始値
    '/// <summary>並び順開始値</summary>
    Private Const F_CHECK_ORDER_START_INDEX As Integer = 1

#End Region

    '/// <summary>フォームロード時</summary>
    Private Sub frmEmphasisLine_Load(sender As Object, e As EventArgs) Handles Me.Load

        '画面初期化
        init()

        'リスト更新
        refreshList()

        'チェック欄の並び順初期化
        If clsList.PatternNameList.initDisplayOrders(dgvEmphasisLine, FLX_Parameter) Then
            '並び順初期化処理が実行された場合は再度リストを更新
            refreshList()
        End If
    End Sub

    '/// <summary>キー押下時</summary>
    Private Sub frmEmphasisLine_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                '[適用]ボタンクリック実行
                cmdApply.PerformClick()
                ' Marks F5 as handled once it has run Apply, so the key does nothing further.
                e.Handled = True
        End Select
    End Sub

    '/// <summary>OKボタンクリック時</summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        '適用処理
        apply()

        'キャンセルボタンクリック実行
        cmdCancel.PerformClick()
    End Sub

    '/// <summary>適用ボタンクリック時</summary>
    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        '適用処理
        apply()
    End Sub

    '/// <summary>リストチェック全解除ボタンクリック時</summary>
    Private Sub cmdInit_Click(sender As Object, e As EventArgs) Handles cmdInit.Click
        Dim row As DataGridViewRow
        For Each row In dgvEmphasisLine.Rows
            ' Each assignment raises CellValueChanged, which clears that row's order and shifts
            ' higher orders down, so all orders end up DBNull.
            row.Cells(dgvcEmphasisLineCheck.Name).Value = False
        Next
    End Sub

    '/// <summary>一覧セル書式設定イベント</summary>
    Private Sub dgvEmphasisLine_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) _
        Handles dgvEmphasisLine.CellFormatting
        'セル表示書式設定
        clsList.PatternNameList.setCellFormatting(dgvEmphasisLine, dgvcEmphasisLineColorView, e)
    End Sub

    '/// <summary>一覧セル編集状態変更イベント</summary>
    Private Sub dgvEmphasisLine_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) _
       Handles dgvEmphasisLine.CurrentCellDirtyStateChanged, dgvEmphasisLine.CellContentClick
        ' The check edit is committed here so that CellValueChanged fires on the click itself, not
        ' when the cell is left. Mono raises no dirty state for a check box: its click (or Space)
        ' comes in as CellContentClick, with the edited tick differing from the value.
        If dgvEmphasisLine.CurrentCellAddress.X = dgvcEmphasisLineCheck.Index _
            AndAlso (dgvEmphasisLine.IsCurrentCellDirty OrElse dgvEmphasisLine.CurrentCell.EditedFormattedValue <> dgvEmphasisLine.CurrentCell.Value) Then
            'ラインチェックの場合
            If dgvEmphasisLine.CurrentCell.Value = False Then
                'チェックONの場合
                Dim intNextCheckOrder As Integer = Me.getNextCheckOrder
                ' Converted implicitly to Integer. For example, with a limit of 5 and orders 1 to
                ' 5 taken, the next order is 6, which is over the limit, so the tick is refused.
                Dim intMaxCheckCount As Integer = FLX_Parameter.System.GetValue("HCP0004")
                If intNextCheckOrder > intMaxCheckCount Then
                    '選択可能数オーバーの場合
                    dgvEmphasisLine.CancelEdit()
                    ' Mono's CancelEdit keeps showing the cancelled tick; this drops it.
                    DirectCast(dgvEmphasisLine.CurrentCell, DataGridViewCheckBoxCell).EditingCellValueChanged = False
                    ' Shows the limit as the message argument. The tick stays off and nothing is
                    ' committed.
                    FLX_Parameter.Message.dspMessage("HCP0005", {intMaxCheckCount.ToString()})
                    Exit Sub
                End If
            End If
            'コミット
            dgvEmphasisLine.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    '/// <summary>一覧セルValue変更イベント</summary>
    Private Sub dgvEmphasisLine_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) _
        Handles dgvEmphasisLine.CellValueChanged
        'ラインチェック以外は処理しない
        If e.ColumnIndex <> dgvcEmphasisLineCheck.Index Then
            ' Only the tick column carries an order, so edits to any other column are ignored
            ' here.
            Exit Sub
        End If

        'データバインドされているデータテーブルへ反映
        Dim dr As DataRowView = DirectCast(dgvEmphasisLine.Rows(e.RowIndex).DataBoundItem, DataRowView)
        ' Mono raises this also for a value set again unchanged (Clear checks, leaving the cell): a
        ' row whose order already matches its tick is left as it is.
        If IsDBNull(dr.Row.Item("PatternLineCheckOrder ")) <> CBool(dgvEmphasisLine.Item(e.ColumnIndex, e.RowIndex).Value) Then Exit Sub
        ' The guard above lets through only two cases: a tick with no order yet, or an untick that
        ' still has an order. A tick that already has an order, or an untick with none, has
        ' already been handled.
        If dgvEmphasisLine.Item(e.ColumnIndex, e.RowIndex).Value = True Then
            'TrueにセットされたときはLineCheckOrder更新
            dr.Row.Item("PatternLineCheckOrder ") = getNextCheckOrder()
        Else
            'Falseにセットされたとき
            Dim intRemoveCheckOrder = CInt(dr.Row.Item("PatternLineCheckOrder "))
            ' Example: orders 1, 2, 3 are ticked and the row with 2 is unticked. It becomes
            ' DBNull, the loop below turns 3 into 2, and the next tick gets MAX+1 = 3.
            dr.Row.Item("PatternLineCheckOrder ") = DBNull.Value

            ' Only orders above the removed one move down by one, so the remaining orders stay in
            ' sequence with no gaps.
            Dim data As DataGridViewRow
            For Each data In dgvEmphasisLine.Rows
                Dim drIn = DirectCast(data.DataBoundItem, DataRowView)
                If Not drIn.Row.Item("PatternLineCheckOrder ") Is DBNull.Value Then
                    Dim intCheckOrder As Integer = CInt(drIn.Row.Item("PatternLineCheckOrder "))
                    If intCheckOrder > intRemoveCheckOrder Then
                        drIn.Row.Item("PatternLineCheckOrder ") = intCheckOrder - 1
                        ' Commits each shifted row at once so the renumbered value reaches the
                        ' table before the loop moves on.
                        drIn.EndEdit()
                    End If
                End If
            Next

        End If

        ' Commits the changed row so later MAX and Select queries on the table see the new order.
        dr.EndEdit()
    End Sub

    '/// <summary>画面項目見出し名称設定</summary>
    Private Sub init()

        'データバインドプロパティ設定
        Me.dgvcEmphasisLineCheck.DataPropertyName = "PatternLineCheck"
        Me.dgvcEmphasisLineName.DataPropertyName = "PatternName"
        ' The column name ends in a space. Every use in this form spells it the same way, and they
        ' must stay identical to match the added DataTable column.
        Me.dgvcEmphasisLineCheckOrder.DataPropertyName = "PatternLineCheckOrder "

        'ロック時は全てReadOnly
        With dgvEmphasisLine
            ' When locked, the whole grid is read-only and the per-column settings below are
            ' skipped.
            .ReadOnly = FLX_Parameter.getIsLocked

            If Not .ReadOnly Then
                Dim column As DataGridViewColumn
                ' Leaves only the tick column editable. The name, colour and order columns are
                ' display only.
                For Each column In .Columns
                    '一部項目以外はReadOnly
                    column.ReadOnly = Not (column.Name = dgvcEmphasisLineCheck.Name)
                Next
            End If
        End With

        'パターン表示
        Me.chkPatternDisplay.Checked = FLX_Parameter.getPatternDisplay()

        With FLX_Parameter.Localize
            'ボタン
            Me.cmdOk.Text = .getValue("1100") 'OK
            Me.cmdCancel.Text = .getValue("1101") 'キャンセル
            Me.cmdApply.Text = .getValue("1124") '適用
            ' All captions come from localized keys, so their text depends on
            ' FLX_Parameter.Localize.
            Me.cmdInit.Text = .getValue("HCP1103") 'リストチェック全解除

            Me.dgvcEmphasisLineColorView.HeaderText = .getValue("HCP1012")
            Me.dgvcEmphasisLineName.HeaderText = .getValue("HCP1000")
            Me.dgvcEmphasisLineCheckOrder.HeaderText = .getValue("HCP1013")

            'タイトル
            Dim strTagetMacro As String = String.Format("%{0}%", "HCP0003")
            ' The title is replaced only if the designer text contains the %HCP0003% macro.
            ' Otherwise the title stays as it is.
            If InStr(1, Me.Text, strTagetMacro) > 0 Then
                Me.Text = Replace(Text, strTagetMacro, .getValue("HCP0003"))
            End If

            Me.chkPatternDisplay.Text = .getValue("1077") 'パターン表示
            Me.lblEmphasisLineNotice.Text = .getValue("HCP1014") 'HCP1014 ※但し短辺部のみ
        End With

    End Sub

    '/// <summary>リスト更新</summary>
    Private Sub refreshList()

        'パターン名称リストをダイアグラムのプロパティから取得
        Dim plPatternName As IGrafx.PropertyList = FLX_Parameter.getPropListPatternNames()
        ' Each of these tables holds a single entry keyed by the active diagram's bp_DiagramID, in
        ' the shape that setListData expects.
        Dim htPatternNames As New Hashtable

        'アクティブなダイアグラムを取得
        Dim diaData As Diagram = mdlCtrliGrafx.IGrafxApp.ActiveDiagram

        'パターン表示順リストを取得
        Dim plPatternOrders As IGrafx.PropertyList = FLX_Parameter.getPropListPatternDisplayOrders()

        Dim htPatternOrders As New Hashtable
        Dim htPatternColors As New Hashtable
        htPatternNames.Add(FLX_Parameter.getTargetCustomDataValue(diaData, "bp_DiagramID"), _
                           plPatternName)
        htPatternOrders.Add(FLX_Parameter.getTargetCustomDataValue(diaData, "bp_DiagramID"), _
                            plPatternOrders)
        htPatternColors.Add(FLX_Parameter.getTargetCustomDataValue(diaData, "bp_DiagramID"), _
                            FLX_Parameter.getPatternColorDictionary())

        'データバインド（詳細情報リストは無し）
        clsList.PatternNameList.setListData(dgvEmphasisLine, htPatternNames, htPatternOrders, Nothing, htPatternColors)

        'チェックボックス情報取得
        Dim dtPatternList As DataTable = DirectCast(dgvEmphasisLine.DataSource, BindingSource).DataSource

        'チェックボックス追加
        dtPatternList.Columns.Add("PatternLineCheck", GetType(Boolean))
        'チェック欄の表示順序用
        dtPatternList.Columns.Add("PatternLineCheckOrder ", GetType(Integer))

        'チェックボックス情報初期化
        Dim row As DataRow
        ' Starts every row unticked and with no order, before initCheck restores the saved
        ' selection.
        For Each row In dtPatternList.Rows
            row("PatternLineCheck") = False
            row("PatternLineCheckOrder ") = DBNull.Value
        Next
        ' The two columns were added after binding: binding again lets the grid's columns find them.
        Dim bsList As Object = dgvEmphasisLine.DataSource
        ' Setting the source to Nothing first forces a real rebind. Assigning the same object
        ' again would not.
        dgvEmphasisLine.DataSource = Nothing
        dgvEmphasisLine.DataSource = bsList

        ' initCheck sets cell values directly, so each restored tick goes through CellValueChanged
        ' and gets the next order. The orders therefore follow the sequence of the saved IDs.
        initCheck()

    End Sub

    '/// <summary>チェック欄の並び順の最大値取得</summary>
    Private Function getNextCheckOrder() As Integer
        ' MAX skips DBNull orders. It returns DBNull when no row has an order, whether the list is
        ' empty or nothing is ticked.
        Dim objOrder As Object =
        DirectCast(DirectCast(dgvEmphasisLine.DataSource, BindingSource).DataSource, DataTable).Compute(String.Format("MAX([{0}])", _
                        "PatternLineCheckOrder ") _
                        , String.Empty)
        ' No order taken yet gives 1. Otherwise it is the highest order plus one, e.g. orders 1
        ' and 2 give 3.
        If objOrder Is DBNull.Value Then
            '一覧が空だった場合
            getNextCheckOrder = F_CHECK_ORDER_START_INDEX
        Else
            '一覧に1件でもある場合
            getNextCheckOrder = CInt(objOrder) + 1
        End If
    End Function

    '/// <summary>チェック初期表示</summary>
    Private Sub initCheck()
        '選択パターンID
        Dim strPatternIDs As String = FLX_Parameter.getCurrentEmphasisPatternID()
        ' An empty saved value means nothing was selected, and all rows stay unticked.
        If strPatternIDs <> "" Then
            ' The IDs are ticked in their saved order, which becomes their check order. An ID with
            ' no matching row is skipped.
            For Each strPatternID As String In strPatternIDs.Split(FLX_Parameter.F_DELIM_STRINGS)
                For Each rowTarget As DataGridViewRow In dgvEmphasisLine.Rows
                    If (DirectCast(rowTarget.DataBoundItem, DataRowView).Row.Item("PatternID") = strPatternID) Then
                        rowTarget.Cells(dgvcEmphasisLineCheck.Name).Value = True
                        ' Stops at the first row with that PatternID, so a duplicated ID ticks
                        ' only one row.
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub

    '/// <summary>[適用]押下実行処理</summary>
    Private Sub apply()
        ' Sorting by the order column makes the saved string list the patterns in the sequence
        ' they were ticked.
        Dim strSavePatternIDs As String = getSortPatternID("PatternLineCheckOrder ")
        FLX_Parameter.emphasisPatternShape(strSavePatternIDs)
        FLX_Parameter.patternDisplay(strSavePatternIDs, Me.chkPatternDisplay.Checked)
    End Sub

    '/// <summary>引数のソート順を整えたパターンIDを返す</summary>
    Private Function getSortPatternID(p_strColumnName As String) As String
        'ソート、チェックされているものを取得
        Dim rows As DataRow() = DirectCast(DirectCast(dgvEmphasisLine.DataSource, BindingSource).DataSource, DataTable).Select(String.Format("[{0}] = True",
                                                                                                                        "PatternLineCheck") _
                                                                                                                        , String.Format("[{0}]", p_strColumnName))

        ' Example: A ticked with order 2 and B with order 1 give "B", the delimiter, then "A".
        Dim sb As New Text.StringBuilder

        Dim i As Integer
        ' PatternIDでまとめる
        For i = 0 To rows.Length - 1
            sb.Append(rows(i).Item("PatternID"))
            ' Adds the delimiter only between items, never after the last.
            If (i + 1) <= rows.Length - 1 Then
                sb.Append(FLX_Parameter.F_DELIM_STRINGS)
            End If
        Next

        ' With no ticked rows, the localized HCP1003 value is passed on in place of an ID list.
        If sb.ToString() = "" Then
            ' 空文字だったら「無し」＝未指定
            getSortPatternID = FLX_Parameter.Localize.getValue("HCP1003")
        Else
            getSortPatternID = sb.ToString()
        End If
    End Function

End Class
