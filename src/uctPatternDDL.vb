' A user control that wraps a Pattern combo box and re-raises its selection changes as the
' control's own Pattern_SelectedValueChanged event. init sets the label and the
' PatternName/PatternID members. initDDL then fills the list from two property lists from
' FLX_Parameter, keyed by the active diagram's bp_DiagramID, and can preselect a pattern from an
' ID string.
Imports System.Windows.Forms
Imports System.Collections
Imports IGrafx3

Public Class uctPatternDDL
    ''' <summary>
    ''' Pattern用 フォームベースオブジェクト
    ''' </summary>
    ''' <returns></returns>
    Private Property ParentBaseForm() As cmpFormBase
        Get
            ' Gives Nothing outside a cmpFormBase form, and init and initDDL need it for
            ' FLX_Parameter.
            Return TryCast(ParentForm, cmpFormBase)
        End Get
        Set
        End Set
    End Property

    Public Event Pattern_SelectedValueChanged As EventHandler
    ''' <summary>
    ''' Pattern ddlが変更された時に発生するイベントプロシジャ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ddlPattern_SelectedValueChanged(sender As Object, e As EventArgs) Handles ddlPattern.SelectedValueChanged
        ' Subscribers receive this control as sender, not the inner combo box.
        RaiseEvent Pattern_SelectedValueChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' ラベル初期化
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub init()
        Me.lblPattern.Text = ParentBaseForm.FLX_Parameter.Localize.getValue("HCP1000")       'Pattern
        ' initDDL assigns SelectedValue by PatternID, so init should run first.
        Me.ddlPattern.DisplayMember = "PatternName"
        Me.ddlPattern.ValueMember = "PatternID"
    End Sub

    ''' <summary>
    ''' パターン一覧 初期化
    ''' </summary>
    ''' <param name="p_blAddInit"></param>
    ''' <param name="p_strSelectPatternID"></param>
    ''' <remarks></remarks>
    Public Sub initDDL( _
            Optional p_blAddInit As Boolean = False, _
            Optional p_strSelectPatternID As String = "")
        '----------------------------------
        ' パターンコンボボックスの作成
        '----------------------------------
        Dim HCP1003 As String = IIf(p_blAddInit, ParentBaseForm.FLX_Parameter.Localize.getValue("HCP1003"), Nothing)  ' <%INIT%>
        Dim pplPatternNames As IGrafx.PropertyList = ParentBaseForm.FLX_Parameter.getPropListPatternNames()
        Dim hstPatternNames As New Hashtable()
        Dim tgtDiagram As Diagram = IGrafxApp.ActiveDiagram
        Dim pplPatternDispOrder As IGrafx.PropertyList = ParentBaseForm.FLX_Parameter.getPropListPatternDisplayOrders()
        Dim hstPatternDispOrder As New Hashtable()
        ' Both hashtables hold one entry under the same diagram ID key, pairing the pattern names
        ' with their display orders for setListData.
        hstPatternNames.Add(ParentBaseForm.FLX_Parameter.getTargetCustomDataValue(tgtDiagram, "bp_DiagramID"), pplPatternNames)
        hstPatternDispOrder.Add(ParentBaseForm.FLX_Parameter.getTargetCustomDataValue(tgtDiagram, "bp_DiagramID"), pplPatternDispOrder)
        clsList.PatternNameList.setListData(Me.ddlPattern, hstPatternNames, hstPatternDispOrder, HCP1003, Nothing)
        ' An empty ID leaves the selection as setListData set it.
        If p_strSelectPatternID <> "" Then
            Me.ddlPattern.SelectedValue = getSelectPatternID(p_strSelectPatternID)
        End If
    End Sub

    ''' <summary>
    ''' 選択したパターンIDを取得する
    ''' </summary>
    ''' <param name="p_strSelectPatternID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getSelectPatternID(p_strSelectPatternID As String) As String
        ' Keeps only the text before the first F_DELIM_STRINGS delimiter. An ID without the
        ' delimiter is returned whole.
        Return p_strSelectPatternID.Split(ParentBaseForm.FLX_Parameter.F_DELIM_STRINGS)(0)
    End Function

End Class
