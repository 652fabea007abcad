''' <summary>
''' Dialog that collects renumbering settings (start number, step, horizontal or vertical direction
''' and an error-escape option) and hands them to FLX_Parameter.execRenumberSelect. On load it takes
''' captions, default values and maximum lengths from FLX_Parameter.Localize. Leaving the start
''' number field zero-pads it. On OK, checkInput validates the input, a confirmation is shown if the
''' error-escape box is ticked, and the trimmed values are passed on before the form closes through
''' the Cancel button.
''' </summary>
Public Class frmRenumberSelect
    '------------------------------------
    ' 初期処理
    '------------------------------------
    Private Sub frmRenumberSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        init()
    End Sub

    '----------------------------------------------------------------------------
    ' Okボタン押下処理
    '----------------------------------------------------------------------------
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        '入力チェック
        If Not checkInput() Then
            '入力エラーがある場合は中止
            Exit Sub
        End If

        '終了確認
        If chkEscapeError.Checked Then
            ' The confirmation appears only when the box is ticked, and any answer other than Yes
            ' leaves the dialog open without renumbering.
            If FLX_Parameter.Message.dspMessage("HCP0002") <> vbYes Then
                Exit Sub
            End If
        End If

        'メニュー機能開始
        FLX_Parameter.execRenumberSelect(txtStartNo.Text.Trim _
                                         , txtStep.Text.Trim _
                                         , optVertical.Checked _
                                         , chkEscapeError.Checked)

        'フォームクローズ
        cmdCancel.PerformClick()

    End Sub

    '----------------------------------------------------------------------------
    ' StartNoフォーカスアウト時の処理
    '----------------------------------------------------------------------------
    Private Sub txtStartNo_Leave(sender As Object, e As EventArgs) Handles txtStartNo.Leave
        ' Padding on focus loss means checkInput and execRenumberSelect receive the padded start
        ' number.
        txtStartNo.Text = FLX_Parameter.getZeroPaddingActivityShapeNo(txtStartNo.Text)

    End Sub

    '----------------------------------------------------------------------------
    ' 初期処理
    '----------------------------------------------------------------------------
    Private Sub init()
        With FLX_Parameter.Localize
            lblStartNo.Text = .getValue("HCP1004")
            lblStep.Text = .getValue("HCP1005")
            grpDirection.Text = .getValue("HCP1006")
            optHorizon.Text = .getValue("HCP1007")
            optVertical.Text = .getValue("HCP1008")
            grpEscapeError.Text = .getValue("HCP1009")
            chkEscapeError.Text = .getValue("HCP1010")
            cmdOk.Text = .getValue("1100")
            cmdCancel.Text = .getValue("1101")

            ' Each Localize key serves three roles: getValue gives the caption, getValue2 the
            ' default value and getValue3 the maximum length. The default start number is padded
            ' in the same way as on Leave.
            txtStartNo.Text = FLX_Parameter.getZeroPaddingActivityShapeNo(.getValue2("HCP1004"))
            txtStep.Text = .getValue2("HCP1005")
            ' getValue2 results are assigned straight to Boolean Checked properties, so they rely
            ' on implicit conversion.
            optHorizon.Checked = .getValue2("HCP1007")
            optVertical.Checked = .getValue2("HCP1008")
            chkEscapeError.Checked = .getValue2("HCP1010")

            txtStartNo.MaxLength = .getValue3("HCP1004")
            ' txtStep's MaxLength is also passed to the length check in checkInput.
            txtStep.MaxLength = .getValue3("HCP1005")

        End With

    End Sub

    '----------------------------------------------------------------------------
    ' 入力チェック
    '----------------------------------------------------------------------------
    Private Function checkInput() As Boolean
        ' A late-bound dictionary carries the check settings to checkItemData.
        Dim objData As Object = CreateObject("Scripting.Dictionary")

        With FLX_Parameter
            'StartNo
            If FLX_Parameter.checkShapeNumber(txtStartNo.Text.Trim, True, lblStartNo.Text) <> "" Then
                ' A non-empty string returned from checkShapeNumber means the start number failed
                ' the check.
                Return False
            End If

            'Step
            objData(.F_CHECK_CHECKTYPE) = clsTableItem.InputType.TYPE_NECESSARY & clsTableItem.INPUT_CONDITION_DELIMITER & clsTableItem.InputType.TYPE_NUMERIC
            objData(.F_CHECK_ITEMNAME) = lblStep.Text
            objData(.F_CHECK_ITEMVALUE) = txtStep.Text
            objData(.F_CHECK_ITEMLENGTH) = txtStep.MaxLength
            objData(.F_CHECK_MESSAGE) = True
            If FLX_Parameter.checkItemData(objData) <> "" Then
                Return False
            End If
        End With

        ' Reached only when both the start number and step checks return empty strings.
        Return True
    End Function

End Class
