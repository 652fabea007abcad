<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivityMap
    Inherits frmBaseShapeItemIO

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.uctShapeAssociate = New uctShapeAssociate()
        Me.uctShapeNoAndName = New uctShapeNoAndName()
        Me.uctProcessInfoInput4Map = New uctProcessInfoInput4Map()
        Me.SuspendLayout()
        '
        'uctShapeAssociate
        '
        Me.uctShapeAssociate.Location = New System.Drawing.Point(14, -7)
        Me.uctShapeAssociate.Name = "uctShapeAssociate"
        Me.uctShapeAssociate.Size = New System.Drawing.Size(810, 52)
        Me.uctShapeAssociate.TabIndex = 0
        '
        'uctShapeNoAndName
        '
        Me.uctShapeNoAndName.Location = New System.Drawing.Point(4, 45)
        Me.uctShapeNoAndName.Name = "uctShapeNoAndName"
        Me.uctShapeNoAndName.Size = New System.Drawing.Size(817, 39)
        Me.uctShapeNoAndName.TabIndex = 1
        '
        'uctProcessInfoInput4Map
        '
        Me.uctProcessInfoInput4Map.Location = New System.Drawing.Point(14, 80)
        Me.uctProcessInfoInput4Map.Name = "uctProcessInfoInput4Map"
        Me.uctProcessInfoInput4Map.Size = New System.Drawing.Size(809, 144)
        Me.uctProcessInfoInput4Map.TabIndex = 2
        '
        'frmActivityMap
        '
        Me.ClientSize = New System.Drawing.Size(834, 661)
        Me.Controls.Add(Me.uctProcessInfoInput4Map)
        Me.Controls.Add(Me.uctShapeAssociate)
        Me.Controls.Add(Me.uctShapeNoAndName)
        Me.Name = "frmActivityMap"
        Me.Controls.SetChildIndex(Me.uctShapeNoAndName, 0)
        Me.Controls.SetChildIndex(Me.uctShapeAssociate, 0)
        Me.Controls.SetChildIndex(Me.uctProcessInfoInput4Map, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uctShapeAssociate As uctShapeAssociate
    Friend WithEvents uctShapeNoAndName As uctShapeNoAndName
    Friend WithEvents uctProcessInfoInput4Map As uctProcessInfoInput4Map
End Class
