''' <summary>
''' Converts between a .NET DataTable and a late-bound ADO Recordset in both directions. Convert
''' builds a disconnected recordset from the table held in OrgDataTable, which the constructor sets.
''' It maps each column type to an ADO field type code, opens the recordset and copies every row's
''' non-null values. The shared reverse builds a DataTable from a recordset's fields, reads every
''' record from first to last, and leaves the recordset on its first record. DateTime columns go out
''' as text, so they come back as String.
''' </summary>
Public Class clsDataTable2ADORecordset
    ''' <summary>
    ''' Numeric codes from the ADO DataTypeEnum, used by both Convert and reverse, so each direction
    ''' recognises only these types.
    ''' </summary>
    Private Const adBoolean = 11
    Private Const adInteger = 3
    Private Const adVarChar = 200
    Private Const adVarWChar = 202
    '追加START1.8 20150512
    Private Const adDouble = 5
    '追加END1.8 20150512

    Private _OrgDataTable As Data.DataTable
    Public Property OrgDataTable() As Data.DataTable
        Get
            Return _OrgDataTable
        End Get
        Set(ByVal value As Data.DataTable)
            _OrgDataTable = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing, not an empty recordset, when the table is Nothing or has no rows, so
    ''' callers must check before using the result.
    ''' </summary>
    Public Function Convert() As Object
        Dim objADO As Object = Nothing
        If Not OrgDataTable Is Nothing AndAlso OrgDataTable.Rows.Count > 0 Then
            objADO = CreateObject("ADODB.Recordset")
            For Each dataColumn As Data.DataColumn In OrgDataTable.Columns
                Select Case Type.GetTypeCode(dataColumn.DataType)
                    Case TypeCode.String
                        ' Strings become wide variable-length text fields with a defined size of
                        ' 256.
                        objADO.Fields.Append(dataColumn.ColumnName, adVarWChar, 256)
                    Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64
                        objADO.Fields.Append(dataColumn.ColumnName, adInteger)
                    Case TypeCode.Double
                        '追加START1.8 20150512
                        objADO.Fields.Append(dataColumn.ColumnName, adDouble)
                        '追加END1.8 20150512

                    Case TypeCode.Boolean
                        objADO.Fields.Append(dataColumn.ColumnName, adBoolean)
                    Case TypeCode.DateTime
                        ' DateTime values are stored as 256-character text fields, so reverse
                        ' gives them back as String columns.
                        objADO.Fields.Append(dataColumn.ColumnName, adVarWChar, 256)
                    ' Decimal, UInt16, UInt32 and any other unlisted type append no field, so
                    ' those columns are silently left out of the recordset.
                    Case TypeCode.Decimal
                    Case TypeCode.UInt16
                    Case TypeCode.UInt32
                    Case Else
                End Select
            Next
            ' Open comes after every Append, because fields cannot be appended to a fabricated
            ' recordset once it is open.
            objADO.Open()
            For Each dataRow As Data.DataRow In OrgDataTable.Rows
                objADO.AddNew()
                ' Loops over the recordset's fields rather than the table's columns, so columns
                ' that got no field are never read.
                For Each field In objADO.Fields
                    If dataRow.IsNull(field.Name) = False Then
                        objADO.collect(field.Name) = dataRow.Item(field.Name)
                    End If
                Next
            Next
            ' Each AddNew saves the record before it, so this single Update is only needed to
            ' commit the last added record.
            objADO.Update()
        End If
        Return objADO
    End Function

    Public Sub New(ByVal p_objDataTable As Data.DataTable)
        OrgDataTable = p_objDataTable
    End Sub

    Public Class Util
        ''' <summary>
        ''' Doubles every single quote so the text can sit inside a quoted literal, for example it's
        ''' becomes it''s. A Nothing argument throws.
        ''' </summary>
        Public Shared Function escape(ByVal p_strOrgValue As String) As String
            Return p_strOrgValue.Replace("'", "''")
        End Function

    End Class


    ''' <summary>
    ''' A Nothing recordset yields an empty table. Fields of other type codes get no column, and
    ''' adInteger fields become Int64 columns.
    ''' </summary>
    Public Shared Function reverse(ByVal p_objADORec As Object) As Data.DataTable
        Dim dtbRst As New Data.DataTable
        If Not p_objADORec Is Nothing Then
            For Each field In p_objADORec.Fields
                Dim fieldType = field.Type
                If fieldType = adBoolean Then
                    dtbRst.Columns.Add(field.Name, GetType(Boolean))
                ElseIf (fieldType = adVarChar) OrElse (fieldType = adVarWChar) Then
                    dtbRst.Columns.Add(field.Name, GetType(String))
                ElseIf fieldType = adInteger Then
                    dtbRst.Columns.Add(field.Name, GetType(Int64))
                ElseIf fieldType = adDouble Then
                    dtbRst.Columns.Add(field.Name, GetType(Double))
                End If
            Next
            If p_objADORec.RecordCount > 0 Then
                p_objADORec.movefirst()
                While p_objADORec.eof = False
                    Dim dtrTemp As Data.DataRow = dtbRst.NewRow
                    For Each dtcCol As Data.DataColumn In dtbRst.Columns
                        ' A missing value is stored as DBNull.Value so the typed column accepts
                        ' it.
                        If p_objADORec.collect(dtcCol.ColumnName) Is Nothing Then
                            dtrTemp(dtcCol.ColumnName) = DBNull.Value
                        Else
                            dtrTemp(dtcCol.ColumnName) = p_objADORec.collect(dtcCol.ColumnName)
                        End If
                    Next
                    dtbRst.Rows.Add(dtrTemp)
                    p_objADORec.moveNext()
                End While
                '追加START3.6 20170329 
                p_objADORec.movefirst()
                '追加END3.6 20170329 
            End If
        End If
        Return dtbRst
    End Function

End Class
