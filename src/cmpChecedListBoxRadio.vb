''' <summary>
''' CheckedListBox with an optional radio mode. While RadioCheck is on, checking one item unchecks
''' every other item before the base ItemCheck handling runs. Drawing then paints a radio glyph over
''' each item's check box. Turning RadioCheck off keeps the current checks and brings back ordinary
''' multi-check behaviour and drawing.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(System.Windows.Forms.CheckedListBox))> _
Public Class cmpChecedListBoxRadio
    Inherits CheckedListBox

#Region "フィールド"
    ''' <summary>
    ''' Starts True, matching the DefaultValue attribute on RadioCheck, so the designer does not
    ''' serialise the default.
    ''' </summary>
    Private _radioCheck As Boolean = True
#End Region

#Region "コンストラクタ"
    Public Sub New()
        MyBase.New
        ' Lets one click toggle an item instead of a first click that selects and a second that
        ' checks.
        Me.CheckOnClick = True
    End Sub
#End Region

#Region "プロパティ"
    ''' <summary>
    ''' 1件だけチェックを入れるモードON/OFF
    ''' </summary>
    <ComponentModel.Category("Behavior")> _
    <ComponentModel.Description("Indicates whether only a single item can be checked or not.")> _
    <ComponentModel.DefaultValue(True)> _
    Public Property RadioCheck() As Boolean
        Get
            Return Me._radioCheck
        End Get
        Set(ByVal value As Boolean)
            ' RadioCheckChanged is raised only when the value actually changes; assigning the same
            ' value is silent.
            If Me._radioCheck <> value Then
                Me._radioCheck = value
                Me.OnRadioCheckChanged(EventArgs.Empty)
            End If
        End Set
    End Property
#End Region

#Region "イベント"
    Public Event RadioCheckChanged As EventHandler
#End Region

#Region "外部メソッド"
    Protected Overridable Sub OnRadioCheckChanged(ByVal e As EventArgs)
        RaiseEvent RadioCheckChanged(Me, e)
    End Sub
#End Region

#Region "オーバーライド"
    Protected Overrides Sub OnItemCheck(ByVal e As ItemCheckEventArgs)
        ' Only a change to Checked clears the others. Each SetItemChecked call re-enters this
        ' method with NewValue Unchecked, so those nested calls clear nothing further.
        If Me._radioCheck AndAlso e.NewValue = CheckState.Checked Then
            For i As Integer = 0 To Items.Count - 1
                If i <> e.Index Then
                    SetItemChecked(i, False)
                End If
            Next
        End If
        ' The base call raises ItemCheck, so handlers see the other items already unchecked.
        MyBase.OnItemCheck(e)
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        MyBase.OnDrawItem(e)
        'スタイルの変更
        If Me.RadioCheck AndAlso 0 <= e.Index AndAlso e.Index < Me.Items.Count Then
            ' A square as tall as the item at its left edge, where the base class drew the check
            ' box.
            Dim rect As Rectangle = New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Height, e.Bounds.Height)
            Dim state As System.Windows.Forms.VisualStyles.RadioButtonState
            If Me.GetItemChecked(e.Index) Then
                state = Windows.Forms.VisualStyles.RadioButtonState.CheckedNormal
            Else
                state = Windows.Forms.VisualStyles.RadioButtonState.UncheckedNormal
            End If
            '背景を描く
            Using b As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(Me.BackColor)
                ' Covers the base check box with the control's background so only the radio glyph
                ' shows.
                e.Graphics.FillRectangle(b, rect)
            End Using
            'RadioButtonを描く
            RadioButtonRenderer.DrawRadioButton(e.Graphics, rect.Location, state)
        End If
    End Sub
#End Region

End Class
