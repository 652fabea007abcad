''' <summary>
''' init(False) hides the label, text box and drop-down. init(True) hides the whole control when all
''' three are still hidden, so it belongs after the caller has shown the parts it needs.
''' </summary>
Public Class uctTextOrComboBox
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Public Sub init(Optional ByVal p_blAfterSetDefine As Boolean = False)
        If p_blAfterSetDefine = False Then
            Me.lblTextOrCombo.Visible = False
            Me.txtTextOrCombo.Visible = False
            Me.ddlTextOrCombo.Visible = False
        Else
            If Me.lblTextOrCombo.Visible = False And Me.txtTextOrCombo.Visible = False And Me.ddlTextOrCombo.Visible = False Then
                Me.Visible = False
            End If
        End If
    End Sub
End Class
