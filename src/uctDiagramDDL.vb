' Fills a drop-down with the diagram list held by the host form's FLX_Parameter and selects the
' entry that matches a given or active iGrafx diagram. The control must sit on a cmpFormBase,
' because ParentBaseForm reaches the parameter object through that cast. Call init before
' selectTargetDigaramRow, since the selection walks the rows bound by init. Selection changes are
' re-raised as Diagram_SelectedValueChanged.
Option Explicit On

Imports System.Data
Imports Grx = IGrafx3

''' <summary>
''' ダイアグラム情報を取得する
''' </summary>
''' <remarks></remarks>
Public Class uctDiagramDDL

    Public Event Diagram_SelectedValueChanged As EventHandler

    ''' <summary>
    ''' The setter does nothing; the value is always derived from ParentForm and is Nothing when the
    ''' parent is not a cmpFormBase.
    ''' </summary>
    Private Property ParentBaseForm As cmpFormBase
        Get
            Return TryCast(Me.ParentForm, cmpFormBase)
        End Get
        Set(value As cmpFormBase)

        End Set
    End Property
    Private Sub ddlDiagram_SelectedValueChanged(sender As Object, e As EventArgs) Handles ddlDiagram.SelectedValueChanged
        RaiseEvent Diagram_SelectedValueChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' 初始化画面
    ''' </summary>
    ''' <param name="p_blAddAll"></param>
    ''' <remarks></remarks>
    Public Sub init(Optional p_blAddAll As Boolean = True)
        Dim dt As DataTable = clsDataTable2ADORecordset.reverse(Me.ParentBaseForm.FLX_Parameter.getDiagramListRec)
        Dim bs As New BindingSource

        ' A table without columns leaves the drop-down unbound, but the label text is still set.
        If dt.Columns.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                ' Each row's display text is prefixed with its column "0" value and two spaces;
                ' for example, "12" and "Main" become "12  Main".
                dr("3") = dr("0").ToString & Space(2) & dr("3")
            Next

            If p_blAddAll Then
                ' The extra top row uses zero in columns 4–6, and its column "0", which serves as
                ' the selected value, is left unset.
                Dim ddr As DataRow = dt.NewRow()
                ddr("3") = Me.ParentBaseForm.FLX_Parameter.Localize.getValue("2005")
                ddr("4") = 0
                ddr("5") = 0
                ddr("6") = 0
                dt.Rows.InsertAt(ddr, 0)
            End If

            Me.ddlDiagram.DisplayMember = "3"
            Me.ddlDiagram.ValueMember = "0"
            bs.DataSource = dt
            Me.ddlDiagram.DataSource = bs
        End If
        Me.lblDiagram.Text = Me.ParentBaseForm.FLX_Parameter.Localize.getValue("1044")
    End Sub

    ''' <summary>
    ''' ダイアグラム選択時処理
    ''' </summary>
    ''' <param name="p_objDiagram"></param>
    ''' <remarks></remarks>
    Public Sub selectTargetDigaramRow(Optional p_objDiagram As Grx.Diagram = Nothing)

        Dim objCurrentDiagram As Grx.Diagram = mdlCtrliGrafx.IGrafxApp.ActiveDiagram
        Dim objDocument As Grx.Document = Nothing
        Dim objDiagram As Grx.Diagram = Nothing

        If p_objDiagram Is Nothing = False Then
            objCurrentDiagram = p_objDiagram
        End If
        Dim drv As DataRowView
        For Each item In Me.ddlDiagram.Items
            drv = TryCast(item, DataRowView)
            If drv Is Nothing = False Then

                ' Lookup errors, such as a missing directory or an index that does not resolve,
                ' are suppressed so the remaining rows can still be checked.
                On Error Resume Next
                objDocument = Nothing

                'ディレクトリが無いとエラーとなる！！
                objDocument = mdlCtrliGrafx.IGrafxApp.Documents.Item(Integer.Parse(CStr(drv("4"))))
                If objDocument Is Nothing = False Then
                    objDiagram = objDocument.Diagrams.Item(Integer.Parse(CStr(drv("5"))))
                End If

                On Error GoTo 0

                ' Compares references; the first match is selected, and when nothing matches, the
                ' current selection is left as it was.
                If objDiagram Is objCurrentDiagram Then
                    Me.ddlDiagram.SelectedItem = item
                    Exit For
                End If
            End If
        Next

    End Sub

End Class
