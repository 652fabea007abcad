''' <summary>
''' Lets the user choose which copyable items to transfer onto the calling form's controls, then
''' applies them. On load it localizes the captions and binds the grid to the table that
''' clsList.CopyProp.getDataTableCopyPropInfo builds for this form. Editing is locked when
''' FLX_Parameter.getIsLocked is set. On OK, each ticked row is written into the TextBox that
''' TargetControls holds under the row's item name, so the caller must fill TargetControls before OK
''' is pressed.
''' </summary>
Public Class frmCopyInfo : Inherits BrideNo.cmpFormBase

    ''' <summary>コピー対象コントロールキー配列</summary>
    Public Property TargetControlKeys As New Collection
    ''' <summary>コピー対象コントロールオブジェクト配列</summary>
    Public Property TargetControls As New Hashtable


    ''' <summary>
    ''' ロード時処理
    ''' </summary>
    Private Sub frmCopyInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
    End Sub
    ''' <summary>
    ''' 初期化処理
    ''' </summary>
    Private Sub init()
        '------------------------------------------------------------
        'メッセージの設定
        '------------------------------------------------------------
        '--ラベル
        'メッセージ「複写する項目を選択してください」
        lblMessageInsert.Text = FLX_Parameter.Localize.getValue("1037")

        '------------------------------------------------------------
        'グリッドビュー上のメッセージの設定
        '------------------------------------------------------------
        'メッセージ「項目」
        dgvcItemName.HeaderText = FLX_Parameter.Localize.getValue("1038")
        'メッセージ「値」
        dgvcItemValue.HeaderText = FLX_Parameter.Localize.getValue("1039")

        '------------------------------------------------------------
        'ボタンの設定
        '------------------------------------------------------------
        'メッセージ「確認」
        cmdOk.Text = FLX_Parameter.Localize.getValue("1100")
        'メッセージ「取消」
        cmdCancel.Text = FLX_Parameter.Localize.getValue("1101")

        '------------------------------------------------------------
        '一覧取得
        '------------------------------------------------------------
        dgvcChecked.DataPropertyName = "CHECKED"
        ' These names must match the columns of the table bound below, or those grid columns stay
        ' unbound.
        dgvcItemName.DataPropertyName = "COPYITEMNAME"
        dgvcItemValue.DataPropertyName = "COPYITEMVALUE"
        dgvCopyItem.DataSource = clsFormControl.DataSource.getBindingSource(clsList.CopyProp.getDataTableCopyPropInfo(Me))

        '-------------------------------------
        '複写不可の場合、使用不可処理を行う
        '-------------------------------------
        dgvCopyItem.ReadOnly = FLX_Parameter.getIsLocked
        ' The designer's ReadOnly on the tick column holds under Mono, so it follows the lock too.
        dgvcChecked.ReadOnly = FLX_Parameter.getIsLocked
        ' Name and value stay read-only even when editing is unlocked, so the tick column is the
        ' only cell a user can change.
        dgvcItemName.ReadOnly = True
        dgvcItemValue.ReadOnly = True

    End Sub
    ''' <summary>
    ''' 「OK」押下処理
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim itemKey As String
        Dim targetControl As Control
        'チェックのついている行について、コントロールに反映する
        For Each dgvRow As DataGridViewRow In dgvCopyItem.Rows
            ' Only rows whose tick cell converts to True are applied; unticked rows leave their
            ' controls untouched.
            If CType(dgvRow.Cells(dgvcChecked.Index).Value, Boolean) Then
                itemKey = dgvRow.Cells(dgvcItemName.Index).Value.ToString
                ' A key missing from TargetControls yields Nothing, which fails the TextBox test
                ' below, so that row is skipped without error.
                targetControl = CType(TargetControls(itemKey), Control)
                If TypeOf targetControl Is TextBox Then
                    ' Controls of any other type are ignored, and the value cell's text replaces
                    ' the whole content of the box.
                    TryCast(targetControl, TextBox).Text = dgvRow.Cells(dgvcItemValue.Index).Value.ToString
                End If

            End If
        Next

        '-------------------------------------
        ' フォームを閉じる
        '-------------------------------------
        'キャンセルボタンをクリックする
        cmdCancel.PerformClick()

    End Sub
End Class
