' Holds only the SheetName and Check column names used for a sheet list.
Partial Public Class clsList
    Public Class ExcelSheet

#Region "column定数定義"
        Public Class column
            Public Const SheetName As String = "SheetName"
            Public Const Check As String = "Check"
        End Class
#End Region

    End Class
End Class
