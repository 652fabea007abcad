''' <summary>
''' User control for entering shape content, holding the ddlShapeType list, a content text box with
''' its label, and a button that opens a larger editing dialog for that text box. Outside design
''' mode every child control starts hidden. init then hides the whole control if none was made
''' visible. If the list is hidden, init moves the content box up into its space. The label and
''' button follow the text box's visibility.
''' </summary>
Public Class uctShapeContentInput

    Public Sub New(ByVal p_blDesignMode As Boolean)
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        ' Because of this, callers must set Visible on the child controls they need before calling
        ' init.
        If p_blDesignMode = False Then
            For Each v As Control In Me.Controls
                v.Visible = False
            Next
        End If

    End Sub

    Public Sub init()
        Dim blAllInvisible As Boolean = True
        For Each v As Control In Me.Controls
            If v.Visible Then
                blAllInvisible = False
                Exit For
            End If
        Next

        If blAllInvisible Then
            Me.Visible = False
            Exit Sub
        Else
            With Me.ddlShapeType
                If Not .Visible Then
                    ' The box and button take the hidden list's top position, and the box grows by
                    ' the list's height to fill the freed space, so a second init call would shift
                    ' and grow it again.
                    Me.txtContent.Top = .Top
                    Me.cmdExtendContent.Top = .Top
                    Me.txtContent.Height = Me.txtContent.Height + .Height
                End If
            End With

        End If
    End Sub

    Private Sub cmdExtendContent_Click(sender As Object, e As EventArgs) Handles cmdExtendContent.Click
        Using frmExtend As New frmExtendTextBox
            Dim frmParent As cmpFormBase = TryCast(Me.ParentForm, cmpFormBase)
            ' The dialog is shown only when the form is a cmpFormBase, because its FLX_Parameter
            ' is handed to the dialog.
            If Not frmParent Is Nothing Then
                frmExtend.FLX_Parameter = frmParent.FLX_Parameter
                frmExtend.ParentTextBox = Me.txtContent
                frmExtend.ShowDialog()
            End If

        End Using
    End Sub

    Private Sub txtContent_VisibleChanged(sender As Object, e As EventArgs) Handles txtContent.VisibleChanged
        Me.lblContent.Visible = Me.txtContent.Visible

        Me.cmdExtendContent.Visible = Me.txtContent.Visible
    End Sub
End Class
