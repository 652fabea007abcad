''' <summary>
''' Lets the user add the currently selected shapes to a pattern, either one picked from the
''' dropdown or a new one typed into it. Load runs init, which fills the pattern dropdown and makes
''' it editable. cmdOk_Click checks whether an item is selected. If none is, the typed name must
''' pass checkInput and chkDuplicate before a pattern is created, coloured and given a display
''' order. Either way, the resulting pattern key receives the selected shapes, and the form ends by
''' firing the Cancel button's click.
''' </summary>
Public Class frmBatchLineProcess

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub frmBatchLineProcess_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        init()

    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click

        Dim patternKey As String

        '新規パターン作成
        If Me.uctPatternDDL.ddlPattern.SelectedItem Is Nothing Then

            If checkInput() = False Then Exit Sub

            '重複チェック
            If chkDuplicate() = False Then Exit Sub

            patternKey = CStr(FLX_Parameter.editPattern(uctPatternDDL.ddlPattern.Text))
            ' The color setting is a Win32 color, byte order 0x00BBGGRR, and is handed on as that value.
            Call FLX_Parameter.editPatternColor(patternKey, CInt(FLX_Parameter.System.getValue("HCP0002")))

            Call clsList.PatternNameList.setDisplayOrder(uctPatternDDL.ddlPattern, FLX_Parameter, patternKey, -1)

        Else

            '既存パターン選択
            patternKey = CStr(uctPatternDDL.ddlPattern.SelectedValue)

        End If

        '選択シェイプの登録
        '取得したパターンキーにシェイプ選択(新規・既存)
        Call FLX_Parameter.addSelectShape2Pattern(patternKey)

        Call Me.cmdCancel.PerformClick()

    End Sub

#Region " Method "

    Private Sub init()

        Call uctPatternDDL.init()
        Call uctPatternDDL.initDDL(False, FLX_Parameter.getCurrentEmphasisPatternID)

        ' When initDisplayOrders returns True, the dropdown is filled again with the same current
        ' pattern so that it shows the updated list.
        If clsList.PatternNameList.initDisplayOrders(uctPatternDDL.ddlPattern, FLX_Parameter) = True Then
            Call uctPatternDDL.initDDL(False, FLX_Parameter.getCurrentEmphasisPatternID)
        End If

        ' An editable dropdown lets the user type a name while no item is selected, and
        ' cmdOk_Click treats that case as a new pattern.
        Me.uctPatternDDL.ddlPattern.DropDownStyle = ComboBoxStyle.DropDown


        With FLX_Parameter.Localize

            cmdOk.Text = .getValue("1100")
            cmdCancel.Text = .getValue("1101")

        End With


    End Sub

    Private Function checkInput() As Boolean

        Dim bolRet As Boolean = True

        With Me.uctPatternDDL

            ' A name made only of spaces is rejected, and the pattern label's text is passed to
            ' message 0003.
            If .ddlPattern.Text.Trim = String.Empty Then
                FLX_Parameter.Message.dspMessage("0003", {.lblPattern.Text})
                Return False
            End If

        End With


        Return bolRet

    End Function

    Private Function chkDuplicate() As Boolean

        Dim bolRet As Boolean = True

        With Me.uctPatternDDL
            For Each item In Me.uctPatternDDL.ddlPattern.Items

                '名称の前後のスペースを除去
                If .ddlPattern.Text.Trim = .ddlPattern.GetItemText(item).Trim Then
                    FLX_Parameter.Message.dspMessage("0008", {.lblPattern.Text})
                    bolRet = False
                End If

            Next item
        End With

        Return bolRet

    End Function
#End Region

End Class
