''' <summary>
''' Grid that splits its column header band into several equal rows and paints merged header cells
''' over it. ColumnHeaderRowCount and ColumnHeaderRowHeight each raise a private event. The handler
''' for that event sets ColumnHeadersHeight to their product, so changing either one resizes the
''' band. On Paint, every displayed column gets a bordered, filled cell for each header row, with
''' its HeaderText in the bottom row; each HeaderSpans entry is then painted on top across the
''' columns and rows it covers. Column width changes, scrolling and resizing repaint the grid.
''' </summary>
Public Class cmpHeaderSpanDataGridView4List
    Inherits cmpDataGridView4List

#Region "フィールド"
    ''' <summary>
    ''' Starts at 0 until the constructor assigns the DefaultValue of 1 through the property.
    ''' </summary>
    Private _ColumnHeaderRowCount As Integer
    Private _ColumnHeaderRowHeight As Integer
    ''' <summary>
    ''' Nothing means no merged cells, and the span pass in paint is skipped.
    ''' </summary>
    Private _HeaderSpans As clsHeaderSpan()

    ''' <summary>
    ''' ColumnHeaderRowCountが変更されたときに発生するイベント
    ''' </summary>
    Private Event ColumnHeaderRowCountChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' ColumnHeaderRowHeightが変更されたときに発生するイベント
    ''' </summary>
    Private Event ColumnHeaderRowHeightChanged(ByVal sender As Object, ByVal e As EventArgs)

#End Region

#Region "プロパティ"
    ''
    ' 列ヘッダーの行数
    '
    ' @return <&integer /> 列ヘッダーの行数
    '
    ' @since Ver1.0
    '
    <ComponentModel.Description("列ヘッダーの行数です。")> _
    <ComponentModel.DefaultValue(1)> _
    Public Property ColumnHeaderRowCount() As Integer
        Get
            Return Me._ColumnHeaderRowCount
        End Get
        Set(ByVal value As Integer)
            ' The event is raised on every assignment, even of the same value, so each set
            ' recomputes ColumnHeadersHeight.
            Me._ColumnHeaderRowCount = value
            RaiseEvent ColumnHeaderRowCountChanged(Me, New EventArgs)
        End Set
    End Property

    ''
    ' 列ヘッダーの1行ごとの行の高さ(ピクセル)
    '
    ' @return <&integer /> 列ヘッダーの1行ごとの行の高さ
    '
    ' @since Ver1.0
    '
    <ComponentModel.Description("列ヘッダーの1行ごとの行の高さ(ピクセル)です。")> _
    <ComponentModel.DefaultValue(23)> _
    Public Property ColumnHeaderRowHeight() As Integer
        Get
            Return Me._ColumnHeaderRowHeight
        End Get
        Set(ByVal value As Integer)
            ' As with the row count, every assignment raises the event and recomputes the header
            ' band height.
            Me._ColumnHeaderRowHeight = value
            RaiseEvent ColumnHeaderRowHeightChanged(Me, New EventArgs)
        End Set
    End Property

    ''
    ' 列ヘッダーの結合セル定義
    '
    ' @return <&clsHeaderSpan[] /> 結合セル定義
    '
    ' @since Ver1.0
    '
    <ComponentModel.Description("列ヘッダーの結合セル定義です。")> _
    Public Property HeaderSpans() As clsHeaderSpan()
        Get
            Return Me._HeaderSpans
        End Get
        Set(ByVal value As clsHeaderSpan())
            ' Assigning new spans does not repaint by itself; they appear at the next paint.
            Me._HeaderSpans = value
        End Set
    End Property
#End Region

#Region "コンストラクタ"
    ''
    ' コンストラクタ
    '
    ' @return <&void />
    '
    ' @since Ver1.0
    '
    Public Sub New()
        MyBase.New

        ' DefaultValue取得
        Dim attrColumnHeaderRowCount As ComponentModel.DefaultValueAttribute = _
            DirectCast(System.Reflection.CustomAttributeExtensions.GetCustomAttribute(GetType(cmpHeaderSpanDataGridView4List).GetProperty("ColumnHeaderRowCount"), _
                                                                                      GetType(ComponentModel.DefaultValueAttribute)), _
                       ComponentModel.DefaultValueAttribute)
        ' The DefaultValue attributes are read by reflection, so the starting values follow the
        ' designer defaults. The property names are looked up as strings and each attribute must
        ' stay on its property, or these lines fail. The first set runs while the row height is
        ' still 0: 0 × 1 = 0, so the band falls back to 4.
        Me.ColumnHeaderRowCount = CInt(attrColumnHeaderRowCount.Value)

        Dim attrColumnHeaderRowHeight As ComponentModel.DefaultValueAttribute = _
            DirectCast(System.Reflection.CustomAttributeExtensions.GetCustomAttribute(GetType(cmpHeaderSpanDataGridView4List).GetProperty("ColumnHeaderRowHeight"), _
                                                                                      GetType(ComponentModel.DefaultValueAttribute)), _
                       ComponentModel.DefaultValueAttribute)
        ' The second set computes the real band: 23 × 1 = 23 pixels.
        Me.ColumnHeaderRowHeight = CInt(attrColumnHeaderRowHeight.Value)
    End Sub
#End Region

#Region "オーバーライド"
    ''
    ' グリッドの初期設定
    '
    ' @return <&void />
    '
    Public Overrides Sub SetInitGrid()
        MyBase.SetInitGrid()
        ' The user may drag the header height. Paint derives each row's height from the live
        ' ColumnHeadersHeight rather than from ColumnHeaderRowHeight, so the rows follow the drag.
        Me.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
    End Sub
#End Region

#Region "イベントハンドラー"
    ''
    ' ColumnHeaderRowCount変更時
    '
    ' @param sender As Object 呼び出し元オブジェクト
    ' @param e As EventArgs イベントデータ
    '  - Empty
    '
    ' @return <&void />
    Private Sub dgv_ColumnHeaderRowCountChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ColumnHeaderRowCountChanged
        ' 列ヘッダーの高さ設定
        updateColumnHeadersHeight()
    End Sub

    ''
    ' ColumnHeaderRowHeight変更時
    '
    ' @param sender As Object 呼び出し元オブジェクト
    ' @param e As EventArgs イベントデータ
    '  - Empty
    '
    ' @return <&void />
    Private Sub dgv_ColumnHeaderRowHeightChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ColumnHeaderRowHeightChanged
        ' 列ヘッダーの高さ設定
        updateColumnHeadersHeight()
    End Sub

    ''
    ' 描画時
    '
    ' @param sender As Object 呼び出し元オブジェクト
    ' @param e As PaintEventArgs イベントデータ
    ' - Graphics グラフィックス
    ' - ClipRectangle ClipRectangle
    '
    ' @return <&void />
    Private Sub dgv_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        ' Without columns or header rows there is nothing to draw.
        If Me.ColumnCount = 0 OrElse Me.ColumnHeaderRowCount = 0 Then
            Exit Sub
        End If
        ' One pixel; used for border offsets and to inset each fill inside its outline.
        Dim lineWidth As Integer = 1

        ' Height of one header row. ColumnHeaderRowCount is at least 1 here. CInt rounds, so
        ' 70 / 3 gives 23.
        Dim headerRowHeight As Integer = CInt(Me.ColumnHeadersHeight / Me.ColumnHeaderRowCount)
        Dim rowIndex As Integer
        Dim columnIndex As Integer
        ' 結合されていない列ヘッダーの作成
        For columnIndex = 0 To Me.ColumnCount - 1
            ' Hidden or scrolled-out columns have no display rectangle and are skipped.
            If Me.Columns(columnIndex).Displayed Then
                For rowIndex = 0 To Me.ColumnHeaderRowCount - 1
                    ' Row index -1 returns the column's header cell, clipped to its visible part.
                    ' Only its X and Width are kept; Y and Height are rebuilt below for each
                    ' header row.
                    Dim rect As Rectangle = Me.GetCellDisplayRectangle(columnIndex, -1, True)
                    ' The original bottom is kept so the last row can stretch to the band's real
                    ' bottom and absorb rounding. With a 70-pixel band and 3 rows of 23, the last
                    ' row starts at Y 46 and is 70 − 46 − 1 = 23 high.
                    Dim rect_bottom As Integer = rect.Bottom
                    ' The border's thickness pushes the header down: 0 pixels for None, 1 for
                    ' FixedSingle and 2 for Fixed3D.
                    Select Case Me.BorderStyle
                        Case Windows.Forms.BorderStyle.None
                            rect.Y = headerRowHeight * rowIndex
                        Case Windows.Forms.BorderStyle.FixedSingle
                            rect.Y = headerRowHeight * rowIndex + lineWidth
                        Case Windows.Forms.BorderStyle.Fixed3D
                            rect.Y = headerRowHeight * rowIndex + lineWidth * 2
                    End Select
                    ' Moving left one pixel lets this cell's left edge overlap the previous
                    ' column's right border line.
                    rect.X = rect.X - lineWidth
                    rect.Height = headerRowHeight
                    ' Only the bottom header row is stretched; the other rows keep the rounded row
                    ' height.
                    If rowIndex = Me.ColumnHeaderRowCount - 1 Then
                        rect.Height = rect_bottom - rect.Y - lineWidth
                    End If
                    ' A new pen and brush are made for each cell and disposed at the end of the
                    ' same iteration.
                    Dim p As New Pen(Me.GridColor)
                    ' 境界線
                    e.Graphics.DrawRectangle(p, rect)
                    ' 塗りつぶす
                    rect.Y = rect.Y + lineWidth
                    ' With the Y shift just above, these four lines inset the fill by one pixel at
                    ' top and left so it does not cover the outline just drawn.
                    rect.X = rect.X + lineWidth
                    rect.Height = rect.Height - lineWidth
                    rect.Width = rect.Width - lineWidth
                    Dim b As New SolidBrush(Me.ColumnHeadersDefaultCellStyle.BackColor)
                    e.Graphics.FillRectangle(b, rect)
                    ' テキスト描画
                    If rowIndex = Me.ColumnHeaderRowCount - 1 Then
                        ' HeaderText goes only in the bottom row; the upper rows stay blank for
                        ' any merged cells painted over them next.
                        Dim s As String = Me.Columns(columnIndex).HeaderText
                        ' Text alignment follows the grid's default header style, mapped to
                        ' TextFormatFlags.
                        Dim f As TextFormatFlags = getTextFormatFlags(Me.ColumnHeadersDefaultCellStyle.Alignment)
                        TextRenderer.DrawText(e.Graphics, s, Me.ColumnHeadersDefaultCellStyle.Font, rect, Me.ColumnHeadersDefaultCellStyle.ForeColor, f)
                    End If
                    ' オブジェクトの破棄
                    p.Dispose()
                    b.Dispose()
                Next
            End If
        Next

        ' 結合された列ヘッダーの作成
        If Not Me.HeaderSpans Is Nothing Then
            ' Spans are painted after the plain cells, so they cover whatever those cells drew in
            ' the same area.
            For i As Integer = 0 To Me.HeaderSpans.Length - 1
                ' 範囲外の場合は処理をスキップ
                If Me.HeaderSpans(i).RowIndex > Me.ColumnHeaderRowCount - 1 OrElse _
                    Me.HeaderSpans(i).ColumnIndex > Me.ColumnCount - 1 Then
                    ' A span whose first row or first column lies past the last header row or last
                    ' column is not drawn.
                    Continue For
                End If
                Dim rect As New Rectangle
                ' rectの幅を求める
                Dim unitColStartIndex As Integer = Me.HeaderSpans(i).ColumnIndex
                ' The covered columns run from the start column through start + ColumnSpan − 1;
                ' column 2 with a span of 3 covers columns 2, 3 and 4. Those indexes must exist in
                ' Columns.
                Dim unitColEndIndex As Integer = Me.HeaderSpans(i).ColumnIndex + Me.HeaderSpans(i).ColumnSpan - 1
                For n As Integer = unitColStartIndex To unitColEndIndex
                    If Me.Columns(n).Displayed Then
                        ' 矩形が未設定
                        If rect = New Rectangle Then
                            rect = Me.GetCellDisplayRectangle(n, -1, True)
                        Else
                            rect.Width += Me.GetCellDisplayRectangle(n, -1, True).Width
                        End If
                    End If
                Next
                ' When every covered column is hidden or scrolled out, the span is skipped.
                If rect = New Rectangle Then
                    ' 表示中の列がない
                    Continue For
                End If

                ' rectの高さとY座標を求める
                Dim rowSpan As Integer = Me.HeaderSpans(i).RowSpan
                ' A RowSpan larger than the header rows from its RowIndex down is cut to them: 5
                ' from row 0 of a 3-row header becomes 3, and 3 from row 1 becomes 2.
                If rowSpan > Me.ColumnHeaderRowCount - Me.HeaderSpans(i).RowIndex Then
                    rowSpan = Me.ColumnHeaderRowCount - Me.HeaderSpans(i).RowIndex
                End If
                ' As for plain cells, the bottom is kept so a span that reaches the last header
                ' row can stretch to it.
                Dim rect_bottom As Integer = rect.Bottom
                ' The same border offsets as the plain cells, so spans line up with the rows drawn
                ' beneath them.
                Select Case Me.BorderStyle
                    Case Windows.Forms.BorderStyle.None
                        rect.Y = headerRowHeight * Me.HeaderSpans(i).RowIndex
                    Case Windows.Forms.BorderStyle.FixedSingle
                        rect.Y = headerRowHeight * Me.HeaderSpans(i).RowIndex + lineWidth
                    Case Windows.Forms.BorderStyle.Fixed3D
                        rect.Y = headerRowHeight * Me.HeaderSpans(i).RowIndex + lineWidth * 2
                End Select
                rect.X = rect.X - lineWidth
                ' A span of 2 rows at a row height of 23 is 46 pixels tall before any stretch.
                rect.Height = headerRowHeight * rowSpan
                ' A span whose last row is the bottom header row is stretched to the band's real
                ' bottom, like the plain cells.
                If Me.HeaderSpans(i).RowIndex + rowSpan = Me.ColumnHeaderRowCount Then
                    rect.Height = rect_bottom - rect.Y - lineWidth
                End If
                Dim p As New Pen(Me.GridColor) ' 枠線
                Dim headerBackColor As Color = Me.ColumnHeadersDefaultCellStyle.BackColor
                Dim b As New SolidBrush(headerBackColor) ' Fill用
                ' 枠線を描く
                e.Graphics.DrawRectangle(p, rect)
                ' 塗りつぶす
                rect.Y = rect.Y + lineWidth
                ' The fill is inset by one pixel, as for plain cells, so the outline stays
                ' visible.
                rect.X = rect.X + lineWidth
                rect.Height = rect.Height - lineWidth
                rect.Width = rect.Width - lineWidth
                e.Graphics.FillRectangle(b, rect)
                ' テキスト描画
                Dim headerForeColor As Color = Me.ColumnHeadersDefaultCellStyle.ForeColor
                ' A span's text uses the same alignment as the ordinary header text.
                Dim f As TextFormatFlags = getTextFormatFlags(Me.ColumnHeadersDefaultCellStyle.Alignment)
                TextRenderer.DrawText(e.Graphics, _
                                        Me.HeaderSpans(i).Text, _
                                        Me.ColumnHeadersDefaultCellStyle.Font, _
                                        rect, _
                                        headerForeColor, _
                                        f)
                ' オブジェクトの破棄
                p.Dispose()
                b.Dispose()
            Next
        End If
    End Sub

    ''
    ' ColumnWidth変更時
    '
    ' @param sender As Object 呼び出し元オブジェクト
    ' @param e As DataGridViewColumnEventArgs イベントデータ
    ' - Column DataGridViewColumn
    '
    ' @return <&void />
    Private Sub dgv_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles Me.ColumnWidthChanged
        ' Span widths are summed from the current column widths, so a width change needs a
        ' repaint.
        invalidateUnitColumns()
    End Sub

    ''
    ' スクロール時
    '
    ' @param sender As Object 呼び出し元オブジェクト
    ' @param e As ScrollEventArgs イベントデータ
    ' - OldValue Scrollbar のスクロール前の位置。
    ' - NewValue Scrollbar の現在の位置。
    ' - ScrollOrientation Scrollbar の向き。
    ' - Type ScrollEventType の値の 1 つ。
    '
    ' @return <&void />
    Private Sub dgv_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles Me.Scroll
        ' Scrolling changes which columns are displayed and where, so the spans must be measured
        ' and painted again.
        invalidateUnitColumns()
    End Sub

    ''
    ' SizeChanged時
    '
    ' @param sender As Object 呼び出し元オブジェクト
    ' @param e As EventArgs イベントデータ
    '   - Empty
    '
    ' @return <&void />
    Private Sub dgv_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        ' Resizing can show or hide columns, which changes span widths, so the grid repaints.
        invalidateUnitColumns()
    End Sub
#End Region

#Region "メソッド"
    ''
    ' 列ヘッダーの高さを更新する
    '
    ' @return <&void />
    '
    ' @since Ver1.0
    '
    Private Sub updateColumnHeadersHeight()
        ' A row height of 23 with 3 rows gives a band of 69 pixels.
        Dim v_height As Integer = Me.ColumnHeaderRowHeight * Me.ColumnHeaderRowCount
        ' DataGridView rejects a ColumnHeadersHeight below 4, so a product of zero or less is
        ' replaced with 4.
        Me.ColumnHeadersHeight = If(v_height > 0, v_height, 4)
    End Sub

    ''
    ' 列ヘッダーのテキストの写像を返す
    '
    ' @param p_dgvca [in] <&DataGridViewContentAlignment /> テキストの位置を表す列挙体
    '
    ' @return <&TextFormatFlags /> 列ヘッダーのテキストのTextFormatFlags
    '
    ' @since Ver1.0
    '
    Private Function getTextFormatFlags(ByVal p_dgvca As DataGridViewContentAlignment) As TextFormatFlags
        ' The default of right and vertically centred covers NotSet and any value not listed
        ' below.
        Dim tff As TextFormatFlags
        ' 規定値
        tff = TextFormatFlags.EndEllipsis Or TextFormatFlags.Right Or TextFormatFlags.VerticalCenter
        ' Each of the nine alignments maps to its flags. Left and Top are zero-valued flags, so
        ' the left and top cases simply leave out a horizontal or vertical flag. Every case adds
        ' EndEllipsis, so text too long for the cell ends in an ellipsis.
        Select Case p_dgvca
            Case DataGridViewContentAlignment.BottomCenter
                tff = TextFormatFlags.Bottom Or TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter
            Case DataGridViewContentAlignment.BottomLeft
                tff = TextFormatFlags.Bottom Or TextFormatFlags.EndEllipsis
            Case DataGridViewContentAlignment.BottomRight
                tff = TextFormatFlags.Bottom Or TextFormatFlags.EndEllipsis Or TextFormatFlags.Right
            Case DataGridViewContentAlignment.MiddleCenter
                tff = TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
            Case DataGridViewContentAlignment.MiddleLeft
                tff = TextFormatFlags.EndEllipsis Or TextFormatFlags.VerticalCenter
            Case DataGridViewContentAlignment.MiddleRight
                tff = TextFormatFlags.EndEllipsis Or TextFormatFlags.Right Or TextFormatFlags.VerticalCenter
            Case DataGridViewContentAlignment.TopCenter
                tff = TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter
            Case DataGridViewContentAlignment.TopLeft
                tff = TextFormatFlags.EndEllipsis
            Case DataGridViewContentAlignment.TopRight
                tff = TextFormatFlags.EndEllipsis Or TextFormatFlags.Right
        End Select
        Return tff
    End Function

    ''
    ' 列単位のセルの描画を更新する
    '
    '
    ' @return <&void />
    '
    ' @since Ver1.0
    '
    Private Sub invalidateUnitColumns()
        'DataGridView全体を再描画する
        Me.Invalidate(Me.DisplayRectangle)
    End Sub
#End Region

    ''' <summary>
    ''' One merged header cell. It holds its top row and left column (row 0 is the top header row),
    ''' the number of rows and columns it covers, and the text drawn in it.
    ''' </summary>
    Public Class clsHeaderSpan

#Region "プロパティ"

        Public Property RowIndex As Integer
        Public Property ColumnIndex As Integer
        ''' <summary>
        ''' At paint time RowSpan is cut to the header rows left below RowIndex.
        ''' </summary>
        Public Property RowSpan As Integer
        Public Property ColumnSpan As Integer
        Public Property Text As String

#End Region

#Region "コンストラクタ"
        ''' <summary>
        ''' Arguments come in the order row, column, row span, column span, text. For example (0, 1,
        ''' 1, 2, "Total") covers the top header row over columns 1 and 2.
        ''' </summary>
        Public Sub New(p_intRowIndex As Integer, p_intColumnIndex As Integer, p_intRowSpan As Integer, p_intColumnSpan As Integer, p_strText As String)
            Me.RowIndex = p_intRowIndex
            Me.ColumnIndex = p_intColumnIndex
            Me.RowSpan = p_intRowSpan
            Me.ColumnSpan = p_intColumnSpan
            Me.Text = p_strText
        End Sub
#End Region

    End Class

End Class
