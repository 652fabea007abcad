' Runs a yes/no decision tree for one data row, which must be set in TargetItem before the form
' loads because init reads its Id. QuestionOrderID holds the path taken: it starts at "1", Yes
' appends "-1", No appends "-2", and Back removes the last step. After each step, init reloads the
' answer grid and the next question for that path. When no next question exists, init writes the
' result into TargetItem and into rows linked to it, then clicks Cancel to close the form.
Imports System.Data

Public Class frmInputDecisionRoute

    Public Property TargetItem As DataRow
    Public Property QuestionOrderID As String


    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.QuestionOrderID = "1"
    End Sub

    Private Sub frmInputDecisionRoute_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call init()

    End Sub

    Private Sub cmdYes_Click(sender As Object, e As EventArgs) Handles cmdYes.Click

        ' For example, Yes then No from the start gives "1-1-2".
        Me.QuestionOrderID += "-1"
        Call init("1")
    End Sub

    Private Sub cmdNo_Click(sender As Object, e As EventArgs) Handles cmdNo.Click

        Me.QuestionOrderID += "-2"
        Call init("2")

    End Sub

    Private Sub cmdBack_Click(sender As Object, e As EventArgs) Handles cmdBack.Click
        ' Cutting two characters removes one "-1" or "-2" step, so "1-1" becomes "1". At the root
        ' "1" the test fails and the path stays unchanged.
        If Me.QuestionOrderID.Length - 2 > 0 Then
            Me.QuestionOrderID = Me.QuestionOrderID.Substring(0, Me.QuestionOrderID.Length - 2)
        End If
        Call init()

    End Sub

    Private Sub init(Optional p_strYesNo As String = "")

        Dim dtRoute As DataTable
        Dim dtQuestionOrder As DataTable

        ' The route records for the current path fill the answer grid, with answers shown using
        ' the Yes and No captions of setting 0002.
        dtRoute = clsDataTable2ADORecordset.reverse(FLX_Parameter.getDecTreeRouteRec(Me.TargetItem("Id"), Me.QuestionOrderID))

        clsList.DecisionTreeAnswerList.setListData(Me.dgvDecisionAnswer, dtRoute, Me.QuestionOrderID, FLX_Parameter.VariousSettingReport.getValue("0002"),
                                                   FLX_Parameter.VariousSettingReport.getValue2("0002"))

        dtQuestionOrder = clsDataTable2ADORecordset.reverse(FLX_Parameter.getQuestionOrderRec(Me.TargetItem("Id"), Me.QuestionOrderID))

        ' If no question is found for the path, the path is a leaf of the tree.
        If dtQuestionOrder.Rows.Count > 0 Then
            '次の質問
            Me.txtNextQuestion.Text = dtQuestionOrder.Rows(0)("Content")
        Else
            'デシジョンツリー終端
            '回答内容をテキスト&Multiに設定
            '回答に紐づくMultiに設定
            '設定後キャンセル
            Me.TargetItem("CustomDataValue") = Me.QuestionOrderID

            ' The last route row is the question just answered, and p_strYesNo selects its Yes or
            ' No value. When called from Load or Back, p_strYesNo is empty, so the display value
            ' is left unchanged.
            With dtRoute.Rows(dtRoute.Rows.Count - 1)
                Select Case p_strYesNo
                    Case "1"
                        Me.TargetItem("CustomDataValueDisp") = .Item("YesValue")
                    Case "2"
                        Me.TargetItem("CustomDataValueDisp") = .Item("NoValue")
                End Select

            End With

            If Not String.IsNullOrEmpty(Me.TargetItem("Format")) Then
                ' Single quotes are doubled so Format can be used as a string literal in the
                ' DataTable filter.
                Dim STRSQL As String = "CustomDataName='" & Me.TargetItem("Format").ToString().Replace("'", "''") & "'"
                Dim drMatches As DataRow() = Me.TargetItem.Table.Select(STRSQL)
                Dim sdr As DataRow
                For Each sdr In drMatches
                    sdr("CustomDataValue") = Me.TargetItem("CustomDataValueDisp")
                    sdr("CustomDataValueDisp") = Me.TargetItem("CustomDataValueDisp")
                Next
            End If

            '回答を設定後キャンセル
            Me.cmdCancel.PerformClick()

        End If


        Me.dgvcDecisionRowNo.DataPropertyName = "QuestionOrderNo"
        Me.dgvcDecisionContent.DataPropertyName = "Content"
        Me.dgvcDecisionAnswer.DataPropertyName = "Answer"

        Me.dgvcDecisionRowNo.HeaderText = FLX_Parameter.Localize.getValue("1063")
        Me.dgvcDecisionContent.HeaderText = FLX_Parameter.Localize.getValue("1064")
        Me.dgvcDecisionAnswer.HeaderText = FLX_Parameter.Localize.getValue("1065")
        Me.lblPreQuestion.Text = FLX_Parameter.Localize.getValue("1067")
        Me.lblNextQuestion.Text = FLX_Parameter.Localize.getValue("1068")
        Me.cmdYes.Text = FLX_Parameter.VariousSettingReport.getValue("0002")
        Me.cmdNo.Text = FLX_Parameter.VariousSettingReport.getValue2("0002")
        Me.cmdBack.Text = FLX_Parameter.Localize.getValue("1108")
        Me.cmdCancel.Text = FLX_Parameter.Localize.getValue("1101")
        ' Back is hidden at the root because there is no step to remove.
        Me.cmdBack.Visible = (Me.QuestionOrderID <> "1")


    End Sub

End Class
