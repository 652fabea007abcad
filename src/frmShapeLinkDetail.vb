' Shows and edits the description and target of one link held by the parent list form, which owns
' the links and the selected grid row. On load and on Prev/Next, replaceFormData asks the parent
' for the link at an offset from the current selection and copies its fields into the text boxes.
' Before moving, updateLinkInfo writes the trimmed text back to the link and to the selected row's
' LINK_INFO column. OK saves the same way and then runs the Cancel button's click handler.
' ParentListForm must be set before the form loads, because every data path goes through it.
Option Strict Off
Imports System.Data
''' <summary>
''' 外部リンク情報画面
''' </summary>
Public Class frmShapeLinkDetail

    Inherits cmpFormBase

#Region "プロパティ"
    ''' <summary>
    ''' 親のリンク一覧フォーム
    ''' </summary>
    Private _ParentListForm As frmShapeLinkList
    Public Property ParentListForm() As frmShapeLinkList
        Get
            Return _ParentListForm
        End Get
        Set(ByVal value As frmShapeLinkList)
            _ParentListForm = value
        End Set
    End Property
#End Region

#Region "イベント"
    ''' <summary>
    ''' 画面初期化処理
    ''' </summary>
    Private Sub frmShapeLinkDetail_Load(sender As Object, e As EventArgs) Handles Me.Load
        init()
    End Sub

    ''' <summary>
    ''' OKボタンclickイベント
    ''' </summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        'データを更新
        updateLinkInfo()
        'キャンセルボタン押下時の処理で終了する
        cmdCancel.PerformClick()
    End Sub

    ''' <summary>
    ''' LinkToダイアログ表示
    ''' </summary>
    Private Sub cmdFileDialog_Click(sender As Object, e As EventArgs) Handles cmdFileDialog.Click
        Dim strFilePath As String = clsFormControl.showOpenFileDialog("", txtLinkTo.Text, FLX_Parameter.Localize.getValue("3006"))
        ' A Nothing or empty path leaves the current target text unchanged.
        If Not String.IsNullOrEmpty(strFilePath) Then
            txtLinkTo.Text = strFilePath
        End If
    End Sub

    ''' <summary>
    ''' Prevボタンclickイベント
    ''' </summary>
    Private Sub cmdPrev_Click(sender As Object, e As EventArgs) Handles cmdPrev.Click
        'データ更新
        updateLinkInfo()
        '-1オフセットを指定してデータを取得
        replaceFormData(-1)
    End Sub

    ''' <summary>
    ''' Nextボタンclickイベント
    ''' </summary>
    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        'データ更新
        updateLinkInfo()
        '+1オフセットを指定してデータを取得
        replaceFormData(1)
    End Sub

#End Region

#Region "メソッド"
    ''' <summary>
    ''' 画面初期化処理
    ''' </summary>
    Private Sub init()
        'データを取得
        replaceFormData()
        '画面の項目のテキストを多言語化する
        lblLinkInfo.Text = FLX_Parameter.Localize.getValue("1054")
        lblLinkTo.Text = FLX_Parameter.Localize.getValue("1053")
        cmdFileDialog.Text = FLX_Parameter.Localize.getValue("1103") '参照
        cmdPrev.Text = FLX_Parameter.Localize.getValue("1117") '前へ
        cmdNext.Text = FLX_Parameter.Localize.getValue("1118") '次へ
        cmdOk.Text = FLX_Parameter.Localize.getValue("1100") 'OK
        cmdCancel.Text = FLX_Parameter.Localize.getValue("1101") 'キャンセル
    End Sub

    ''' <summary>
    ''' 画面に入力した内容をデータへ反映する
    ''' </summary>
    Private Sub updateLinkInfo()
        'オフセットを指定なしでデータを取得
        Dim objLink As IGrafx.Link = CType(ParentListForm.getTargetLink(0), IGrafx.Link)
        ' Offset 0 means the link for the current selection; when it is Nothing the link is
        ' skipped, but the grid row is still updated.
        If objLink IsNot Nothing Then
            '説明を反映
            objLink.Description = txtLinkInfo.Text.Trim()
            'ターゲットを反映
            objLink.Target = txtLinkTo.Text.Trim()
        End If
        'リンク情報内容を更新する
        With ParentListForm.dgvShapeLinkList
            ' This expects a selected row in the parent grid; the grid cell receives only the
            ' description, not the target.
            Dim intIndex As Integer = .Rows.GetFirstRow(DataGridViewElementStates.Selected)
            ' DataBoundItem is typed Object, so reaching Row depends on the late binding that
            ' Option Strict Off allows.
            .Rows(intIndex).DataBoundItem.Row("LINK_INFO") = txtLinkInfo.Text.Trim()
        End With

    End Sub

    ''' <summary>
    ''' オフセットを指定してデータを取得する
    ''' </summary>
    Private Sub replaceFormData(Optional p_intOffset As Integer = 0)
        Dim objLink As IGrafx.Link = CType(ParentListForm.getTargetLink(p_intOffset), IGrafx.Link)
        ' If the parent returns Nothing, the text boxes keep whatever they showed before.
        If objLink IsNot Nothing Then
            'データの内容を画面に反映
            txtLinkInfo.Text = objLink.Description
            txtLinkTo.Text = objLink.Target
        End If
        ' Prev is disabled on the first row and Next on the last, judged by the parent's selection
        ' after the move.
        cmdPrev.Enabled = Not ParentListForm.isSelectFirstRow()
        cmdNext.Enabled = Not ParentListForm.isSelectLastRow()

        'ロックされていない場合のみ編集可能
        Dim blnEditable As Boolean = Not ParentListForm.FLX_Parameter.getIsLocked()
        ' When locked, only the browse button and text boxes are disabled; OK, Prev and Next still
        ' call updateLinkInfo, which writes back the unedited text.
        cmdFileDialog.Enabled = blnEditable
        txtLinkInfo.Enabled = blnEditable
        txtLinkTo.Enabled = blnEditable

    End Sub
#End Region

End Class
