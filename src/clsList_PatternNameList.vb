' Builds and maintains the pattern list and its display orders. setListData flattens per-diagram
' property lists of pattern names, display orders and optional colours into a DataTable. That
' table is sorted by diagram ID, display order and pattern ID and bound to the given list through
' a BindingSource. setCellFormatting paints the colour column from that table. initDisplayOrders,
' setDisplayOrder and getNextDisplayOrder read the same BindingSource-wrapped table back and write
' new orders through the parameter object's editDisplayOrder, so setListData must have bound the
' list first.
Imports System.Data
Imports System.Windows.Forms

Partial Public Class clsList
    '''-------------------------------------------------------------------------------------------------
    ''' <summary>Pattern List</summary>
    ''' <history>
    ''' 2018/06/20 新規作成(FenteTecAddinForm/MainForm.vb(4678-4713))
    ''' </history>
    '''-------------------------------------------------------------------------------------------------
    Public Class PatternNameList

        ''' <summary>
        ''' p_objPatternList is late-bound, so any object with a settable DataSource works. The two
        ''' Hashtables are keyed by diagram ID; the optional colour dictionary is keyed by diagram
        ''' ID and then pattern ID.
        ''' </summary>
        Public Shared Sub setListData(ByVal p_objPatternList As Object,
                                  ByVal p_htPatternPropList As Hashtable,
                                  ByVal p_htPatternDisplayOrderPropList As Hashtable,
                                  Optional ByVal p_strTopData As String = Nothing,
                                  Optional ByVal p_htPatternColorDict As Hashtable = Nothing) 'PatternName, PatternColor
            Dim intIndex As Integer


            Dim bdsPatternList As New BindingSource
            Dim dtPatternList As New DataTable
            Dim objPatternPropList As IGrafx.PropertyList
            Dim objDisplayOrderProp As IGrafx.PropertyList
            ' Holds pattern names already added. A name seen earlier, in an earlier diagram by
            ' sorted key or earlier in the same list, is skipped, so each name appears once.
            Dim setPatternName As New System.Collections.Generic.HashSet(Of String)


            '   データの設定
            With dtPatternList.Columns
                .Add("DiagramID", GetType(String))
                .Add("PatternID", GetType(String))
                .Add("PatternName", GetType(String))
                .Add("PatternDisplayOrder", GetType(Integer))
                ' The PatternColor column exists only when a colour dictionary is given.
                ' setCellFormatting reads this column, so it needs a list built with colours.
                If (p_htPatternColorDict IsNot Nothing) Then .Add("PatternColor", GetType(Integer))
            End With

            ' The optional top row fills only PatternID and PatternName. Its DiagramID and display
            ' order are DBNull, which sort first in ascending order under the BindingSource sort,
            ' so this row stays at the top.
            If (p_strTopData IsNot Nothing) Then ' 空白対策
                Dim objNewRow As DataRow = dtPatternList.NewRow
                objNewRow.Item("PatternID") = p_strTopData
                objNewRow.Item("PatternName") = p_strTopData
                dtPatternList.Rows.Add(objNewRow)
            End If

            '   表示順も作成
            Dim ALorderKey As New ArrayList
            For Each key As Object In p_htPatternPropList.Keys
                ALorderKey.Add(key)
            Next
            ' Sorting the keys fixes which diagram keeps a duplicate name: the first diagram ID in
            ' sort order wins.
            ALorderKey.Sort()
            For Each strDiagramID As String In ALorderKey
                '   パターンプロパティリストの取得
                objPatternPropList = TryCast(p_htPatternPropList(strDiagramID), IGrafx.PropertyList)
                ' Both lists are looked up by the same diagram ID, so the display-order table
                ' needs an entry for every key of the pattern table.
                objDisplayOrderProp = TryCast(p_htPatternDisplayOrderPropList(strDiagramID), IGrafx.PropertyList)

                '   文字列化
                For intIndex = 1 To objPatternPropList.Count
                    ' Duplicates are removed by pattern name (the property Value), not by pattern
                    ' ID.
                    If (setPatternName.Contains(CType(objPatternPropList.Item(intIndex).Value, String)) = False) Then
                        Dim objNewRow As DataRow = dtPatternList.NewRow
                        objNewRow.Item("DiagramID") = strDiagramID
                        objNewRow.Item("PatternID") = objPatternPropList.Item(intIndex).Name
                        objNewRow.Item("PatternName") = objPatternPropList.Item(intIndex).Value

                        '   表示順がなければDBNullを格納
                        If objDisplayOrderProp.ItemExists(objPatternPropList.Item(intIndex).Name) Then
                            ' The stored order text is parsed with Integer.Parse, so text that is
                            ' not an integer throws FormatException.
                            objNewRow.Item("PatternDisplayOrder") = Integer.Parse(objDisplayOrderProp.Item(objPatternPropList.Item(intIndex).Name).Value)
                        Else
                            ' A missing order becomes DBNull. initDisplayOrders looks for DBNull
                            ' to decide whether to renumber.
                            objNewRow.Item("PatternDisplayOrder") = DBNull.Value
                        End If

                        '色情報があればカラー情報を設定
                        If (p_htPatternColorDict IsNot Nothing) Then
                            ' The colour is found by diagram ID, then pattern ID, and parsed as an
                            ' Integer. setCellFormatting later turns it into a colour with
                            ' ColorTranslator.FromWin32.
                            objNewRow.Item("PatternColor") = Integer.Parse(p_htPatternColorDict(strDiagramID)(objPatternPropList.Item(intIndex).Name))
                        End If

                        dtPatternList.Rows.Add(objNewRow)

                        '   重複排除
                        setPatternName.Add(CType(objPatternPropList.Item(intIndex).Value, String))
                    End If
                Next
            Next

            bdsPatternList.DataSource = dtPatternList
            ' All three keys sort ascending, and a missing display order sorts before numbered
            ' ones within a diagram, so orders 2, null, 1 show as null, 1, 2. PatternID sorts as
            ' text, so "10" comes before "9".
            bdsPatternList.Sort = String.Format("{0}, {1}, {2}", column.DiagramID, column.PatternDisplayOrder, column.PatternID)
            p_objPatternList.DataSource = bdsPatternList

        End Sub


        ''' <summary>
        ''' データグリッドビュー用列にフォーマットを設定する
        ''' </summary>
        ''' <param name="p_dgvPattern"></param>
        ''' <param name="p_dgvcColorView"></param>
        ''' <param name="p_eaCellFormatting"></param>
        Public Shared Sub setCellFormatting(p_dgvPattern As cmpDataGridView4List, p_dgvcColorView As DataGridViewTextBoxColumn, p_eaCellFormatting As DataGridViewCellFormattingEventArgs)
            ' Only cells in the colour column are styled. The colour comes from the bound row's
            ' PatternColor, read as a Win32 colour integer.
            If p_eaCellFormatting.ColumnIndex = p_dgvcColorView.Index Then
                Dim objColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromWin32(CType(CType(p_dgvPattern.Rows(p_eaCellFormatting.RowIndex).DataBoundItem, DataRowView).Row("PatternColor"), Integer))
                ' Both the cell's stored style and the event's CellStyle get the colour. The
                ' selection colour matches it, so the colour stays visible when the row is
                ' selected.
                p_dgvPattern.Rows(p_eaCellFormatting.RowIndex).Cells(p_dgvcColorView.Name).Style.BackColor = objColor
                p_dgvPattern.Rows(p_eaCellFormatting.RowIndex).Cells(p_dgvcColorView.Name).Style.SelectionBackColor = objColor
                p_eaCellFormatting.CellStyle.BackColor = objColor
                p_eaCellFormatting.CellStyle.SelectionBackColor = objColor
            End If
        End Sub

        '''-------------------------------------------------------------------------------------------------
        ''' <summary>指定されたパターンに表示順がない場合にのみ更新する<br/>
        '''         初期値としてパターンを表示する際に利用する。</summary>
        '''-------------------------------------------------------------------------------------------------
        Public Shared Function initDisplayOrders(ByVal p_objPatternList As Object,
                                                 ByVal p_FLX_Parameter As Object) As Boolean

            ' Returns True when it renumbered and False when every row already had a display
            ' order.
            Dim blIsSaved As Boolean
            ' Assumes setListData's layout: the list's DataSource is a BindingSource whose
            ' DataSource is the DataTable.
            Dim tblList As DataTable = CType(CType(p_objPatternList.DataSource, BindingSource).DataSource, DataTable)

            '   DBNullが含まれている場合は初期化
            Dim selectedRows() As DataRow =
                tblList.Select(String.Format("[{0}] IS NULL", PatternNameList.column.PatternDisplayOrder))
            If selectedRows.Length > 0 Then

                ' If any row lacks an order, every row is renumbered starting at
                ' F_PATTERN_DISPLAY_ORDER_START_INDEX. DefaultView is the view the BindingSource
                ' sorted, so numbering follows the displayed order; with a start of 1 and three
                ' rows, they get 1, 2 and 3. The table's own cells are not changed here; only
                ' editDisplayOrder receives the values.
                Dim intDisplayOrder As Integer = p_FLX_Parameter.F_PATTERN_DISPLAY_ORDER_START_INDEX
                '   DefaultView.Countは一覧の件数
                For intIndex As Integer = 0 To tblList.DefaultView.Count - 1
                    ' ここの処理で古い不具合改修前データがUPDATE対象のIDに変換されているが処理としてはあっている。
                    p_FLX_Parameter.editDisplayOrder(tblList.DefaultView(intIndex).Row("PatternID"), intDisplayOrder)
                    intDisplayOrder = intDisplayOrder + 1
                Next
                blIsSaved = True
            Else
                blIsSaved = False
            End If

            Return blIsSaved

        End Function

        '''-------------------------------------------------------------------------------------------------
        ''' <summary>指定されたパターンの表示順を更新する</summary>
        ''' <remarks>
        ''' 指定された表示順以降の行の表示順を１ずつ加算してから設定する<br/>
        ''' 表示順の指定がない場合は未使用の次の表示順を設定する</remarks>
        '''-------------------------------------------------------------------------------------------------
        Public Shared Sub setDisplayOrder(ByVal p_objPatternList As Object,
                                          ByVal p_FLX_Parameter As Object,
                                          ByVal p_strPatternID As String,
                                          Optional ByVal p_intDisplayOrder As Integer = -1)

            ' With -1 the pattern gets the next unused order. Otherwise every row at or above the
            ' requested order moves up by one before the pattern takes it. For example, requesting
            ' 2 with orders 1, 2, 3 writes 3 and 4 for the old 2 and 3, then 2 for the pattern.
            Dim intDisplayOrder As Integer
            Dim intPtnIndex As Integer
            Dim intShiftedOrder As Integer
            Dim rowList As DataRow()
            Dim rowData As DataRow

            If (p_intDisplayOrder = -1) Then
                intDisplayOrder =
                    getNextDisplayOrder(p_objPatternList,
                                        p_FLX_Parameter)
            Else
                intDisplayOrder = p_intDisplayOrder
                ' Rows with a DBNull order do not match the >= filter and are not shifted.
                rowList = CType(CType(p_objPatternList.DataSource, BindingSource).DataSource, DataTable).Select(String.Format("[{0}] >= {1}",
                              column.PatternDisplayOrder, intDisplayOrder))
                If rowList.Length > 0 Then
                    For intPtnIndex = 0 To rowList.Length - 1
                        rowData = rowList(intPtnIndex)
                        ' The shift starts from the table's current value, and the table cell
                        ' itself is left unchanged here. If p_strPatternID's own row is in range,
                        ' it is shifted too and then overwritten by the final call.
                        intShiftedOrder = CType(rowData(column.PatternDisplayOrder) + 1, Integer)
                        p_FLX_Parameter.editDisplayOrder(rowData.Item(column.PatternID), intShiftedOrder)
                    Next
                End If
            End If

            ' プロパティを追加いなっていたら追加する

            p_FLX_Parameter.editDisplayOrder(p_strPatternID, intDisplayOrder)

        End Sub

        '''-------------------------------------------------------------------------------------------------
        ''' <summary>未使用の次の表示順を取得する</summary>
        ''' <remarks></remarks>
        '''-------------------------------------------------------------------------------------------------
        Private Shared Function getNextDisplayOrder(ByVal p_objPatternList As Object,
                                                    ByVal p_FLX_Parameter As Object) As Integer

            Dim intDisplayOrder As Integer

            ' MAX ignores DBNull, so orders 1, 4 and null give 5. With no numbered rows, including
            ' an empty table, Compute returns DBNull and the start index is used.
            Dim objMaxDisplayOrder As Object =
                CType(CType(p_objPatternList.DataSource, BindingSource).DataSource, DataTable).Compute(String.Format("MAX([{0}])",
                                                    column.PatternDisplayOrder), String.Empty)

            If objMaxDisplayOrder Is DBNull.Value Then
                intDisplayOrder = p_FLX_Parameter.F_PATTERN_DISPLAY_ORDER_START_INDEX
            Else
                intDisplayOrder = CInt(objMaxDisplayOrder) + 1
            End If

            Return intDisplayOrder

        End Function

        '''-------------------------------------------------------------------------------------------------
        ''' <summary>Pattern 列定義</summary>
        '''-------------------------------------------------------------------------------------------------
#Region "column定数定義"
        ''' <summary>
        ''' These names serve as DataTable column names and inside Select, Compute and Sort
        ''' expressions. The Sort string in setListData uses them without brackets.
        ''' </summary>
        Public Class column

            ' パターン管理用プロパティ
            Public Const DiagramID As String = "DiagramID"
            Public Const PatternName As String = "PatternName"
            Public Const PatternID As String = "PatternID"
            Public Const PatternDisplayOrder As String = "PatternDisplayOrder"
            Public Const PatternColor As String = "PatternColor"
            Public Const PatternLineCheck As String = "PatternLineCheck"
            Public Const PatternLineCheckOrder As String = "PatternLineCheckOrder "
        End Class
#End Region

    End Class
End Class
