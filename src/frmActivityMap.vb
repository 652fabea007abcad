''' <summary>
''' Sets up a map editing form: on load it runs the base form's shared initialization, then
''' initializes its process info input, shape association and shape number/name user controls. The
''' constructor renames the shape name text box inside the number/name control to txtMapName.
''' </summary>
Public Class frmActivityMap

    '----------------------------------------------------------------------------
    ' 初期処理
    '----------------------------------------------------------------------------
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        '命名規則対応
        Me.uctShapeNoAndName.txtShapeName.Name = "txtMapName"

    End Sub

    '----------------------------------------------------------------------------
    ' 初期処理
    '----------------------------------------------------------------------------
    Private Sub frmActivityMap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Calls the Overloads init declared below, which runs the base init before the user
        ' controls.
        init()

    End Sub

    '----------------------------------------------------------------------------
    ' 初期処理
    '----------------------------------------------------------------------------
    Public Overloads Sub init()
        ' 共通初期処理
        Call MyBase.init()

        '各ユーザーコントロール初期処理
        Call Me.uctProcessInfoInput4Map.init()
        Call Me.uctShapeAssociate.init()
        Call Me.uctShapeNoAndName.init()

    End Sub

End Class
