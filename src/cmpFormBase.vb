''' <summary>
''' Base form that localizes its controls through clsFormControl on load, except in design mode. It
''' offers overridable hooks that do nothing by default. getAllItems fetches the item table from
''' FLX_Parameter through a late-bound call, converts it with clsDataTable2ADORecordset.reverse and
''' caches it, so FLX_Parameter must be set before the first call and later calls reuse the first
''' result.
''' </summary>
Public Class cmpFormBase
    Inherits Form

    Private _dtAllItem As DataTable = Nothing
    ''' <summary>
    ''' Form Prameter for Lookup Table
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FLX_Parameter As Object

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub cmpFormBase_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Not Me.DesignMode Then
            Dim objFC As New clsFormControl(Me)
            objFC.setLocalizeControl()

        End If

    End Sub

    Public Overridable Sub showInputForm(Optional p_objCurrentForm As frmBaseShapeItemIO = Nothing, Optional ByVal p_intOffset As Integer = 0)

    End Sub


    Public Overridable Function isSelectFirstRow()

        Return Nothing

    End Function

    Public Overridable Function isSelectLastRow()

        Return Nothing

    End Function

    Public Function getAllItems() As DataTable

        If Me._dtAllItem Is Nothing Then
            Me._dtAllItem = clsDataTable2ADORecordset.reverse(Me.FLX_Parameter.getAllItems())

        End If

        Return Me._dtAllItem

    End Function

End Class
