''' <summary>
''' Dialog for naming a pattern and choosing its colour, saving both through the parent edit form.
''' Load fills the captions from localized text. OK validates the name with the parent's checkInput
''' and checkDuplicate, then saves the name and colour. For a new pattern it also sets the display
''' order against the parent's grid, then triggers the Cancel button. ParentEditForm must be set
''' before OK is clicked.
''' </summary>
Public Class frmInputPatternName

    Private _ParentEditForm As frmEditPattern

    Public Property ParentEditForm As frmEditPattern
        Set(value As frmEditPattern)
            _ParentEditForm = value
        End Set
        Get
            Return _ParentEditForm
        End Get
    End Property
    ''' <summary>
    ''' An empty or unset value marks a new pattern; in VB, Nothing = "" is True, so both take the
    ''' display-order path.
    ''' </summary>
    Private _PatternID As String
    Public Property PatternID As String
        Set(value As String)
            _PatternID = value
        End Set
        Get
            Return _PatternID
        End Get
    End Property


    Private Sub frmInputPatternName_Load(sender As Object, e As EventArgs) Handles Me.Load
        With FLX_Parameter.Localize
            lblPatternName.Text = .getValue("HCP1000")
            lblPatternColor.Text = .getValue("HCP1011")
            cmdOk.Text = .getValue("1100")      'OK
            cmdCancel.Text = .getValue("1101")  'Cancel
        End With
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Dim l_strPatternID As String

        With ParentEditForm
            If .checkInput(txtPatternName.Text) Then
                If .checkDuplicate(txtPatternName.Text, PatternID) Then
                    ' The returned ID, not the typed text, keys the colour and ordering calls.
                    l_strPatternID = .FLX_Parameter.editPattern(txtPatternName.Text, PatternID)
                    ' The colour is stored as a Win32 COLORREF integer, not as a .NET ARGB value.
                    .FLX_Parameter.editPatternColor(l_strPatternID, ColorTranslator.ToWin32(picPatternColor.BackColor))
                    If PatternID = "" Then
                        'All List表示順最終移動を行う
                        setDisplayOrder(l_strPatternID)

                    End If
                    ' Reached only after both checks pass; a rejected name leaves the dialog open
                    ' for correction.
                    cmdCancel.PerformClick()
                End If
            End If
        End With
    End Sub

    Private Sub picPatternColor_Click(sender As Object, e As EventArgs) Handles picPatternColor.Click
        Dim l_dlgPatternColor As New ColorDialog

        ' The dialog opens on the current colour, and cancelling it leaves the colour unchanged.
        l_dlgPatternColor.Color = picPatternColor.BackColor
        If l_dlgPatternColor.ShowDialog = Windows.Forms.DialogResult.OK Then
            picPatternColor.BackColor = l_dlgPatternColor.Color
        End If
    End Sub
    Private Sub setDisplayOrder(ByVal p_strPatternID As String)
        Dim l_drv As DataRowView
        Dim l_numRowIndex As Integer

        With ParentEditForm
            ' With a detail row selected, the new pattern goes one after that row, so order 4
            ' gives 5; otherwise -1 is passed.
            If .dgvPattern.Rows.Count > 0 AndAlso clsFormControl.isSelectDetailRow(.dgvPattern, l_numRowIndex) Then
                l_drv = .dgvPattern.Rows(l_numRowIndex).DataBoundItem
                clsList.PatternNameList.setDisplayOrder(.dgvPattern, .FLX_Parameter, p_strPatternID, l_drv.Item("PatternDisplayOrder") + 1)
            Else
                clsList.PatternNameList.setDisplayOrder(.dgvPattern, .FLX_Parameter, p_strPatternID, -1)
            End If
        End With
    End Sub
End Class
