' A dialog for choosing which shapes belong to a selected pattern, shown as a grid of shapes with
' a check column. Loading fills the grid from the shape list, adds the check column, sets which
' columns can be edited, loads the pattern dropdown and localizes the captions. Choosing a pattern
' ticks each row whose DIAGRAMOBJECT_ID is already in that pattern's property list. Apply rebuilds
' that list from the ticked rows, and OK applies and then raises the Cancel button's click.
Option Explicit On

Imports System.Windows.Forms
Public Class frmEditPatternLine

    Private Sub frmEditPatternLine_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        init()

    End Sub

    Private Sub uctPatternDDL_Pattern_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uctPatternDDL.Pattern_SelectedValueChanged

        ' SelectedIndex is -1 when no pattern is chosen, so the grid is left unchanged.
        If Me.uctPatternDDL.ddlPattern.SelectedIndex >= 0 Then

            ' The grid is bound to a BindingSource that wraps the DataTable built in init, so
            ' unwrapping it twice gives the table behind the rows on screen.
            Dim dtPatternData As DataTable = TryCast(TryCast(Me.dgvPatternLine.DataSource, BindingSource).DataSource, DataTable)

            Dim motherDiagramObjectListPropName As String = FLX_Parameter.getPatternDataPropName(Me.uctPatternDDL.ddlPattern.SelectedValue)

            Dim pl4Line As IGrafx.PropertyList = FLX_Parameter.getPropList(motherDiagramObjectListPropName)

            For Each drPatternData As DataRow In dtPatternData.Rows
                ' Every row is set to either True or False, so ticks left over from the previously
                ' chosen pattern do not remain.
                If pl4Line.ItemExists(drPatternData("DIAGRAMOBJECT_ID").ToString) Then
                    drPatternData("PatternLineCheck") = True
                Else
                    drPatternData("PatternLineCheck") = False
                End If
            Next

        End If

    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click

        apply()
        Me.cmdCancel.PerformClick()

    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click

        apply()

    End Sub

    Private Sub dgvPatternLine_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPatternLine.RowEnter

        ' 再選択時にデータグリッドで行が動かないようにするため、MouseDownイベントは使用しない
        FLX_Parameter.setFocusiGrafxObject(clsList.getShapeFromList(Me.dgvPatternLine, -1))

    End Sub

    Private Sub init()

        Dim dtPattern As DataTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getShapeListRec4PatternLine)

        Dim bs As New BindingSource

        ' The check column is added to the table itself and starts as False on every row, so
        ' apply's CBool always reads a Boolean value.
        dtPattern.Columns.Add("PatternLineCheck", Type.GetType("System.Boolean"))
        For Each drPattern As DataRow In dtPattern.Rows
            drPattern("PatternLineCheck") = False
        Next
        bs.DataSource = dtPattern

        Me.dgvcPatternLineCheck.DataPropertyName = "PatternLineCheck"
        Me.dgvcPatternLineShapeNo.DataPropertyName = "SHAPENUMBER"
        Me.dgvcPatternLineShapeName.DataPropertyName = "SHAPENAME"

        Me.dgvPatternLine.DataSource = bs

        With Me.dgvPatternLine
            ' When the diagram is locked, the whole grid is read-only.
            .ReadOnly = FLX_Parameter.getIsLocked
            If .ReadOnly = False Then
                For Each dgvc As DataGridViewColumn In .Columns
                    ' When it is not locked, only the check column can be edited, and shape number
                    ' and name stay fixed.
                    dgvc.ReadOnly = (dgvc.Name <> Me.dgvcPatternLineCheck.Name)
                Next
            End If
        End With

        Me.uctPatternDDL.init()
        Me.uctPatternDDL.initDDL(False, FLX_Parameter.getCurrentEmphasisPatternID)

        ' ローカライズ
        With FLX_Parameter.Localize
            Me.dgvcPatternLineShapeNo.HeaderText = .getValue("HCP1001")
            Me.dgvcPatternLineShapeName.HeaderText = .getValue("HCP1002")


            Me.cmdOk.Text = .getValue("1100")
            Me.cmdCancel.Text = .getValue("1101")
            Me.cmdApply.Text = .getValue("1124")

            ' Form
            Dim strFormName As String = String.Format("%{0}%", "HCP0002")
            ' The title is changed only when it contains the %HCP0002% placeholder.
            If InStr(1, Me.Text, strFormName) > 0 Then
                Me.Text = Replace(Me.Text, strFormName, .getValue("HCP0002"))
            End If
        End With

    End Sub

    Private Sub apply()

        If Me.uctPatternDDL.ddlPattern.SelectedIndex >= 0 Then

            Dim dtPatternData As DataTable = TryCast(TryCast(Me.dgvPatternLine.DataSource, BindingSource).DataSource, DataTable)

            Dim strPatternID As String = CType(Me.uctPatternDDL.ddlPattern.SelectedValue, String)
            Dim motherDiagramObjectListPropName As String = FLX_Parameter.getPatternDataPropName(strPatternID)

            ' Patternのクリア
            Dim pl As IGrafx.PropertyList = FLX_Parameter.getPropList(motherDiagramObjectListPropName)
            ' Deleting the list and then fetching it again by the same name means the pattern ends
            ' up holding only the rows ticked below, so unticked shapes are removed.
            pl.Delete()
            Dim pl4Line As IGrafx.PropertyList = FLX_Parameter.getPropList(motherDiagramObjectListPropName)

            For Each drPatternData As DataRow In dtPatternData.Rows

                ' Rows that are not ticked are skipped, which leaves them out of the rebuilt list.
                If CBool(drPatternData("PatternLineCheck")) Then
                    FLX_Parameter.editPatternLine(motherDiagramObjectListPropName, drPatternData("DIAGRAMOBJECT_ID"))
                End If

            Next

            ' Current EmphasisのPattern再設定
            If FLX_Parameter.isCurrentEmphasisPattern(strPatternID) Then
                ' The emphasis display is refreshed only when the edited pattern is the current
                ' emphasis pattern.
                FLX_Parameter.refreshEmphasisPatternShape()
            End If

        End If

    End Sub

End Class
