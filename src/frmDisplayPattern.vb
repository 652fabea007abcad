''' <summary>
''' This form has no controls or logic of its own.
''' </summary>
Public Class frmDisplayPattern

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

End Class
