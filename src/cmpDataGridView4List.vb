''' <summary>
''' A list-style DataGridView that the constructor sets up as read-only, single-row, full-row
''' selection, with a soft blue selection color. Callers fill the parallel per-column arrays
''' (ColName, ColHeader, ColLength, ColReadOnly, ColVisible, ColDataAlign and the optional ones),
''' then call SetInitGrid. SetInitGrid calls GetBaseDataTable to build an empty DataTable from
''' ColName and ColDataType, binds it, and styles each generated column by index from the arrays.
''' Index i of every array describes the same column, so the arrays must be set before SetInitGrid
''' and be at least as long as ColName. The selection helpers return the DataRows behind selected
''' grid rows, and ProcessKeyPreview adds newline entry inside an editing text box.
''' </summary>
Public Class cmpDataGridView4List
    Inherits DataGridView

#Region "Property"
    ''' <summary>
    ''' Read only by index in SetInitGrid, so it needs one header per ColName entry.
    ''' </summary>
    Private _ColHeader() As String
    Public Property ColHeader() As String()
        Get
            Return _ColHeader
        End Get
        Set(ByVal value As String())
            _ColHeader = value
        End Set
    End Property

    Private _ColLength() As Integer
    Public Property ColLength() As Integer()
        Get
            Return _ColLength
        End Get
        Set(ByVal value As Integer())
            _ColLength = value
        End Set
    End Property

    Private _ColReadOnly() As Boolean
    Public Property ColReadOnly() As Boolean()
        Get
            Return _ColReadOnly
        End Get
        Set(ByVal value As Boolean())
            _ColReadOnly = value
        End Set
    End Property

    Private _ColVisible() As Boolean
    Public Property ColVisible() As Boolean()
        Get
            Return _ColVisible
        End Get
        Set(ByVal value As Boolean())
            _ColVisible = value
        End Set
    End Property

    Private _ColName() As String
    Public Property ColName() As String()
        Get
            Return _ColName
        End Get
        Set(ByVal value As String())
            _ColName = value
        End Set
    End Property

    ''' <summary>
    ''' Sets each column's cell content alignment; header alignment is always forced to
    ''' MiddleCenter.
    ''' </summary>
    Private _ColDataAlign() As DataGridViewContentAlignment
    Public Property ColDataAlign() As DataGridViewContentAlignment()
        Get
            Return _ColDataAlign
        End Get
        Set(ByVal value As DataGridViewContentAlignment())
            _ColDataAlign = value
        End Set
    End Property

    ''' <summary>
    ''' Optional: when Nothing, SetInitGrid sets no tooltips; when set, it needs one entry per
    ''' column.
    ''' </summary>
    Private _ColDataRowHeaderToolHeader() As String
    Public Property ColDataRowHeaderToolHeader() As String()
        Get
            Return _ColDataRowHeaderToolHeader
        End Get
        Set(ByVal value As String())
            _ColDataRowHeaderToolHeader = value
        End Set
    End Property
    ''' <summary>
    ''' 	Gets or sets the Data Type
    ''' </summary>
    ''' 	<remarks>
    ''' </remarks>
    ''' <value>Type()</value>
    Private _ColDataType() As System.Type
    ''' <summary>
    ''' When Nothing, GetBaseDataTable makes every column a String column; otherwise entry i gives
    ''' the type of column i.
    ''' </summary>
    Public Property ColDataType() As System.Type()
        Get
            Return _ColDataType
        End Get
        Set(ByVal value As System.Type())
            _ColDataType = value
        End Set
    End Property

    ''' <summary>
    ''' 	Gets or sets the  Maxlength
    ''' </summary>
    ''' 	<remarks>
    ''' </remarks>
    ''' <value>Integer()</value>
    Private _ColMaxlength() As Integer
    ''' <summary>
    ''' Only positive entries are applied as MaxInputLength; zero or negative leaves the column's
    ''' default limit.
    ''' </summary>
    Public Property ColMaxlength() As Int32()
        Get
            Return _ColMaxlength
        End Get
        Set(ByVal value As Int32())
            _ColMaxlength = value
        End Set
    End Property

    Private _dsBindingSource As BindingSource
    Public Property dsBindingSource() As BindingSource
        Get
            Return _dsBindingSource
        End Get
        Set(ByVal Value As BindingSource)
            _dsBindingSource = Value
        End Set
    End Property

    ''' <summary>
    ''' GetBaseDataTable replaces this table with a new one, so a table assigned here is discarded
    ''' by SetInitGrid.
    ''' </summary>
    Private _dtTable As DataTable
    Public Property dtTable() As DataTable
        Get
            Return _dtTable
        End Get
        Set(ByVal Value As DataTable)
            _dtTable = Value
        End Set
    End Property
#End Region

    Public Sub New()

        Try
            Me.AllowUserToResizeRows = False
            Me.AllowUserToOrderColumns = False
            Me.DoubleBuffered = True

            ' Off here; SetInitGrid turns it on before binding, so columns come from the
            ' DataTable.
            Me.AutoGenerateColumns = False

            Me.AllowUserToAddRows = False
            Me.AllowUserToDeleteRows = False

            Me.RowHeadersVisible = False
            Me.MultiSelect = False
            Me.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            Me.ReadOnly = True
            ' Keeps selected text the same color as unselected text, so only the background marks
            ' the selection.
            Me.DefaultCellStyle.SelectionForeColor = Me.DefaultCellStyle.ForeColor
            ' RGB packs the components as an OLE color, so FromOle yields red 184, green 204, blue
            ' 228.
            Me.DefaultCellStyle.SelectionBackColor = ColorTranslator.FromOle(RGB(184, 204, 228))
            Me.StandardTab = True

            Me.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' The arrays start empty; SetInitGrid needs them set first or indexing them fails.
            Me._ColHeader = Nothing
            Me._ColReadOnly = Nothing
            Me._ColVisible = Nothing
            Me._ColName = Nothing

            Me._ColDataAlign = Nothing
            Me._ColDataRowHeaderToolHeader = Nothing

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' A right click on a data cell selects that row alone, so context actions apply to the clicked
    ''' row; header clicks report index -1 and are ignored.
    ''' </summary>
    Private Sub dgv_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Me.CellMouseDown
        Try
            If e.RowIndex < 0 Then Exit Sub
            If e.ColumnIndex < 0 Then Exit Sub
            If e.Button = MouseButtons.Right Then
                Me.ClearSelection()
                Me.Rows(e.RowIndex).Selected = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Only a bare Enter is swallowed (KeyData must match exactly), which stops the grid from
        ' moving to the next row.
        If e.KeyData = Keys.Return Then e.Handled = True
    End Sub


    ''' <summary>
    ''' Returns the DataRow behind the lowest-index selected row, or Nothing when nothing is
    ''' selected or the row is unbound; the late-bound .Row expects a DataRowView item.
    ''' </summary>
    Public Function getFirstSelectedRowsDataRow() As DataRow

        Dim dtr As DataRow = Nothing

        If SelectedRows.Count > 0 Then
            Dim intFirst = Me.Rows.GetFirstRow(DataGridViewElementStates.Selected)
            If Rows(intFirst).DataBoundItem IsNot Nothing Then
                dtr = Rows(intFirst).DataBoundItem.Row
            End If

        End If

        Return dtr

    End Function

    ''' <summary>
    ''' Walks rows in display order and collects each selected row's DataRow; returns an empty array
    ''' when none is selected.
    ''' </summary>
    Public Function getAllSelectedRowsDataRow() As DataRow()

        Dim arr As New ArrayList
        For i = 0 To Me.Rows.Count - 1

            If Me.Rows(i).Selected Then
                arr.Add(Rows(i).DataBoundItem.Row)
            End If
        Next

        ' ToArray with the element type gives a typed DataRow array instead of an Object array.
        Return CType(arr.ToArray(GetType(DataRow)), DataRow())

    End Function

    ''' <summary>
    ''' While a visible, editable TextBox editor is active, Ctrl+Enter or Alt+Enter inserts a
    ''' newline at the caret when WordWrap is on, and the Enter character sent with Shift is
    ''' consumed. Every other key goes to the base handling.
    ''' </summary>
    Protected Overrides Function ProcessKeyPreview(ByRef m As System.Windows.Forms.Message) As Boolean
        If Me.EditingControl IsNot Nothing AndAlso Me.EditingControl.Visible AndAlso TypeOf Me.EditingControl Is System.Windows.Forms.TextBox Then
            Dim objTextBox As System.Windows.Forms.TextBox = CType(Me.EditingControl, System.Windows.Forms.TextBox)
            If Not objTextBox.[ReadOnly] Then

                Select Case m.Msg
                    Case 256
                        ' ModifierKeys must equal Control exactly, so Ctrl+Shift+Enter does not
                        ' insert a newline.
                        If CInt(m.WParam) = Keys.Return AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.Control AndAlso objTextBox.WordWrap Then objTextBox.SelectedText = Environment.NewLine : Return True

                    Case 260
                        If CInt(m.WParam) = Keys.Return AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.Alt AndAlso objTextBox.WordWrap Then objTextBox.SelectedText = Environment.NewLine : Return True

                    Case 258
                        ' Returning True drops the character so Shift+Enter types nothing into the
                        ' cell.
                        If CInt(m.WParam) = Keys.Return AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.Shift Then Return True

                End Select

            End If
        End If

        Return MyBase.ProcessKeyPreview(m)
    End Function

    ''' <summary>
    ''' The order matters: clear the old columns, build a fresh table, bind with autogeneration,
    ''' then style the generated columns by index.
    ''' </summary>
    Public Overridable Sub SetInitGrid()
        Try
            Me.Columns.Clear()
            Me.AllowUserToAddRows = False
            Me.RowHeadersVisible = True
            Me.AllowUserToResizeRows = False

            GetBaseDataTable()

            Me.AutoGenerateColumns = True
            Me.DataSource = Me._dtTable
            Me._dtTable.AcceptChanges()
            Me.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            ' Loops over the table's column count, which equals ColName's length. For example,
            ' three names require indexes 0 to 2 in ColHeader, ColLength, ColReadOnly, ColVisible,
            ' ColDataAlign and ColMaxlength.
            For index As Int32 = 0 To Me._dtTable.Columns.Count - 1
                Me.Columns.Item(index).HeaderText = Me.ColHeader(index)
                Me.Columns(index).Width = Me.ColLength(index)
                Me.Columns.Item(index).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                Me.Columns(index).SortMode = DataGridViewColumnSortMode.NotSortable
                Me.Columns(index).Resizable = DataGridViewTriState.True
                Me.Columns(index).ReadOnly = Me.ColReadOnly(index)
                Me.Columns(index).Visible = Me.ColVisible(index)
                Me.Columns(index).DataPropertyName = Me.ColName(index)
                Me.Columns(index).DefaultCellStyle.Alignment = Me.ColDataAlign(index)

                If Not Me._ColDataRowHeaderToolHeader Is Nothing Then
                    Me.Columns(index).ToolTipText = Me._ColDataRowHeaderToolHeader(index)
                End If

                If Me.ColMaxlength(index) > 0 Then

                    ' The cast requires a text box column, so give a positive length only for
                    ' columns that generate as text, such as String columns.
                    CType(Columns(index), DataGridViewTextBoxColumn).MaxInputLength = Me.ColMaxlength(index)

                End If
            Next

        Catch ex As Exception
            ' Any failure is rethrown as an ApplicationException that carries only the original
            ' message text.
            Throw New ApplicationException(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new empty DataTable with one column per ColName entry, in the same order. ColName
    ''' must be set, and a repeated name makes Columns.Add throw.
    ''' </summary>
    Public Sub GetBaseDataTable()

        Me._dtTable = New DataTable
        For intIndex As Integer = 0 To Me._ColName.Length - 1
            If Me._ColDataType Is Nothing Then
                Me._dtTable.Columns.Add(Me._ColName(intIndex), GetType(String))
            Else
                Me._dtTable.Columns.Add(Me._ColName(intIndex), Me._ColDataType(intIndex))

            End If
        Next

    End Sub
    ''' <summary>
    ''' enable Controll for Column for Type Cost
    ''' </summary>
    ''' <param name="p_colName"></param>
    ''' <param name="p_isEnable"></param>
    ''' <remarks></remarks>
    Public Sub SetControlEnableCol(ByVal p_colName As String, ByVal p_isEnable As Boolean)
        ' Finds the column by name in ColName and sets ReadOnly to the opposite of p_isEnable.
        ' Grid index i matches name i because SetInitGrid generated the columns in that order; an
        ' unknown name changes nothing.
        For intIndex As Integer = 0 To Me._ColName.Length - 1
            If _ColName(intIndex) = p_colName Then
                Me.Columns(intIndex).ReadOnly = Not p_isEnable


            End If
        Next
    End Sub

End Class
