' A dialog for editing an incident shape. The constructor renames controls inside the shared user
' controls after InitializeComponent, so that they carry incident-specific names. Load runs init,
' which initializes the base form and three user controls. The copy button opens frmCopyInfo with
' label texts as keys for their matching text boxes, along with the shared parameter object.
Imports System.Windows.Forms

Public Class frmIncidentInfo
    Inherits frmBaseShapeItemIO

    Public Sub New()
        InitializeComponent()
        'コントロール名を変更する
        uctShapeContentInput.lblContent.Name = "lblIncidentContent"
        uctShapeContentInput.txtContent.Name = "txtIncidentContent"
        uctShapeContentInput.cmdExtendContent.Name = "cmdExtendIncidentContent"

        'ユニークコントロールをカスタマイズする
        uctShapeAssociate.lblHighShape.Name = "lblActivity"
        uctShapeAssociate.txtHighShape.Name = "txtActivity"
    End Sub
    Private Sub frmIncidentInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        init()
    End Sub

    Public Sub init()
        ' Layout is suspended while the child controls initialize and resumed once they all
        ' finish.
        Me.SuspendLayout()
        MyBase.init()
        uctShapeAssociate.init()
        uctShapeNoAndName.init()
        uctShapeContentInput.init()
        Me.ResumeLayout()
    End Sub

    Private Sub cmdCopyProp_Click(sender As Object, e As EventArgs) Handles cmdCopyProp.Click
        Using objfrm As New frmCopyInfo
            With objfrm
                ' The label texts are the keys in both collections, so each key added here pairs
                ' with the text box registered below.
                .TargetControlKeys.Add(uctShapeContentInput.lblContent.Text)
                .TargetControlKeys.Add(lblDicItem1.Text)
                .TargetControlKeys.Add(lblDicItem2.Text)
                .TargetControlKeys.Add(lblDicItem3.Text)
                .TargetControlKeys.Add(lblDicItem4.Text)

                .TargetControls.Add(uctShapeContentInput.lblContent.Text, uctShapeContentInput.txtContent)
                .TargetControls.Add(lblDicItem1.Text, txtDicItem1)
                .TargetControls.Add(lblDicItem2.Text, txtDicItem2)
                .TargetControls.Add(lblDicItem3.Text, txtDicItem3)
                .TargetControls.Add(lblDicItem4.Text, txtDicItem4)
                objfrm.FLX_Parameter = FLX_Parameter
                ' The dialog is modal, and Using disposes it once it closes.
                objfrm.ShowDialog()
            End With
        End Using
    End Sub

End Class
