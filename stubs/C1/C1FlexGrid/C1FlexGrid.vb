' Stands in for the ComponentOne FlexGrid control (C1.Win.C1FlexGrid), which cannot be had here.
' Written from the way the screens call it: a control that draws its cells itself; row 0 is the fixed
' caption row, the columns come from the ColumnInfo string the Designer sets, cells hold Objects.
' Editing: a text box, or a drop-down list for ComboList ("A|B|C"; a leading "|" lets the user type),
' Boolean columns toggle on click. BeforeEdit/AfterEdit are raised around each edit.
Imports System.ComponentModel

Namespace C1.Win.C1FlexGrid

    Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Public Event BeforeEdit As RowColEventHandler
        Public Event AfterEdit As RowColEventHandler
        Public Event AfterResizeRow As RowColEventHandler

        Friend ReadOnly mRows As New List(Of Row)
        Friend ReadOnly mCols As New List(Of Column)
        Private mStyles As New CellStyleCollection("")
        Private mColumnInfo, mStyleInfo As String
        Private mRow As Integer = -1
        Private mRowSel As Integer = -1
        Private mCol As Integer
        Private mMouseRow As Integer = -1
        Private mMouseCol As Integer = -1
        Private mUpdating As Integer
        Private mSizingRow As Integer = -1
        Private WithEvents vs As New VScrollBar
        Private WithEvents hs As New HScrollBar
        Private mEditor As Control
        Private mEditRow, mEditCol As Integer
        Private Const DefaultColWidth As Integer = 75

        Public Sub New()
            Rows = New RowCollection(Me)
            Cols = New ColumnCollection(Me)
            mRows.Add(New Row(Me))
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            vs.Visible = False
            hs.Visible = False
            Controls.Add(vs)
            Controls.Add(hs)
        End Sub

        Public Property ExtendLastCol As Boolean
        Public Property AllowEditing As Boolean = True
        Public Property SelectionMode As SelectionModeEnum
        Public Property ComboList As String
        ''' <summary>
        ''' AllowSorting is only stored here, so clicking a caption never sorts the rows, while the
        ''' library's grid sorts by the clicked column when AllowSorting allows it. AllowDragging
        ''' and AutoResize are likewise only stored, where the library lets the user drag columns
        ''' and sizes columns to fit bound data.
        ''' </summary>
        Public Property AllowSorting As AllowSortingEnum
        Public Property AutoResize As Boolean
        Public Property AllowResizing As AllowResizingEnum
        Public Property AllowDragging As AllowDraggingEnum
        Public Property AllowMerging As AllowMergingEnum
        Public Property HighLight As HighLightEnum
        Public ReadOnly Property MergedRanges As New CellRangeCollection
        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property Cols As ColumnCollection

        Public Property Styles As CellStyleCollection
            Get
                Return mStyles
            End Get
            Set(value As CellStyleCollection)
                mStyles = value
                Invalidate()
            End Set
        End Property

        Public Property StyleInfo As String
            Get
                Return mStyleInfo
            End Get
            Set(value As String)
                mStyleInfo = value
                mStyles.Parse(value)
                Invalidate()
            End Set
        End Property

        ''' "N,0,0,0,0,115,Columns:0{Name:""x"";Caption:""y"";Width:80;Visible:False;DataType:System.Int32;AllowEditing:False;}" & vbTab & "1{...}"
        ''' N is the column count; Name, Caption, Width, Visible, DataType and AllowEditing are read, the rest is ignored.
        Public Property ColumnInfo As String
            Get
                Return mColumnInfo
            End Get
            Set(value As String)
                mColumnInfo = value
                mCols.Clear()
                mRows(0).mData = Nothing
                Dim p As Integer = value.IndexOf("Columns:")
                Dim n As Integer = CInt(Val(value.Split(","c)(0)))
                For i As Integer = 0 To n - 1
                    mCols.Add(New Column(Me, i))
                Next
                If p >= 0 Then
                    For Each part As String In value.Substring(p + 8).Split(ControlChars.Tab)
                        Dim b As Integer = part.IndexOf("{"c)
                        Dim e As Integer = part.LastIndexOf("}"c)
                        If b < 1 OrElse e < b OrElse CInt(Val(part.Substring(0, b))) >= n Then Continue For
                        ApplyColumnInfo(mCols(CInt(Val(part.Substring(0, b)))), part.Substring(b + 1, e - b - 1))
                    Next
                End If
                RowsChanged()
            End Set
        End Property

        Private Sub ApplyColumnInfo(col As Column, info As String)
            For Each kv As KeyValuePair(Of String, String) In InfoParser.Pairs(info)
                Select Case kv.Key
                    Case "Name" : col.Name = kv.Value
                    Case "Caption" : col.Caption = kv.Value
                    Case "Width" : col.Width = CInt(Val(kv.Value))
                    Case "Visible" : col.mVisible = (kv.Value <> "False")
                    Case "AllowEditing" : col.AllowEditing = (kv.Value <> "False")
                    Case "DataType" : col.DataType = Type.GetType(kv.Value)
                    Case "Style" : ApplyColumnInfo(col, kv.Value)
                End Select
            Next
        End Sub

        Default Public Property Item(row As Integer, col As Object) As Object
            Get
                Return mRows(row)(col)
            End Get
            Set(value As Object)
                mRows(row)(col) = value
            End Set
        End Property

        ''' The cursor row (-1 when there is none); setting it selects that row.
        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(value As Integer)
                EndEdit(True, mEditor)
                mRow = value
                mRowSel = value
                ShowRow(value)
                Invalidate()
            End Set
        End Property

        Public Property RowSel As Integer
            Get
                Return mRowSel
            End Get
            Set(value As Integer)
                mRowSel = value
                Invalidate()
            End Set
        End Property

        ''' Row and column under the mouse (last mouse move or press over the grid), -1 outside the cells.
        Public ReadOnly Property MouseRow As Integer
            Get
                Return mMouseRow
            End Get
        End Property

        Public ReadOnly Property MouseCol As Integer
            Get
                Return mMouseCol
            End Get
        End Property

        ''' An image drawn in the middle of the cell (Nothing removes it).
        Public Sub SetCellImage(row As Integer, col As Integer, newImage As Image)
            If newImage Is Nothing Then mRows(row).Images.Remove(col) Else mRows(row).Images(col) = newImage
            Invalidate()
        End Sub

        Public Function GetCellImage(row As Integer, col As Integer) As Image
            Dim img As Image = Nothing
            mRows(row).Images.TryGetValue(col, img)
            Return img
        End Function

        Public Function GetCellRange(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer) As CellRange
            Return New CellRange With {.g = Me, .r1 = r1, .c1 = c1, .r2 = r2, .c2 = c2}
        End Function

        Public Sub BeginUpdate()
            mUpdating += 1
        End Sub

        Public Sub EndUpdate()
            mUpdating -= 1
            LayoutChanged()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub

        ''' Sets the row's height to fit its text (wrapped to the column widths when the style wraps).
        Public Sub AutoSizeRow(row As Integer)
            Dim r As Row = mRows(row)
            Dim wrap As Boolean = mStyles.Normal.WordWrap OrElse (r.Style IsNot Nothing AndAlso r.Style.WordWrap)
            Dim h As Integer = DefaultRowHeight()
            Dim c As Integer = 0
            While c < mCols.Count
                Dim w As Integer = ColWidth(c)
                Dim t As String = CellText(row, c)
                ' A merged range is measured at its full width, as it is drawn.
                Dim last As Integer = c
                If AllowMerging = AllowMergingEnum.Custom AndAlso row > 0 Then
                    For Each cr As CellRange In MergedRanges.mRanges
                        If cr.Contains(row, c) Then last = Math.Min(cr.c2, mCols.Count - 1)
                    Next
                    For j As Integer = c + 1 To last
                        w += ColWidth(j)
                    Next
                End If
                c = last + 1
                If w <= 4 OrElse t = "" Then Continue While
                Dim flags As TextFormatFlags = TextFormatFlags.NoPrefix Or TextFormatFlags.TextBoxControl
                If wrap Then flags = flags Or TextFormatFlags.WordBreak
                h = Math.Max(h, TextRenderer.MeasureText(t, Font, New Size(w - 4, 0), flags).Height + 4)
            End While
            r.Height = h
            LayoutChanged()
        End Sub

        Public Sub AutoSizeRows()
            BeginUpdate()
            For r As Integer = 0 To mRows.Count - 1
                AutoSizeRow(r)
            Next
            EndUpdate()
        End Sub

        ' ---- inside ----

        Friend Function FindCol(name As String) As Integer
            For i As Integer = 0 To mCols.Count - 1
                If String.Equals(mCols(i).Name, name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Friend Function ColIndex(col As Object) As Integer
            Dim i As Integer
            If TypeOf col Is String Then i = FindCol(CStr(col)) Else i = CInt(col)
            If i < 0 OrElse i >= mCols.Count Then Throw New ArgumentOutOfRangeException("col", col, "No such column.")
            Return i
        End Function

        ''' After rows were added or removed: renumber them and keep the cursor on a data row.
        Friend Sub RowsChanged()
            For i As Integer = 0 To mRows.Count - 1
                mRows(i).mIndex = i
            Next
            If mRows.Count <= Rows.Fixed Then
                mRow = -1
            ElseIf mRow >= mRows.Count Then
                mRow = mRows.Count - 1
            ElseIf mRow < Rows.Fixed Then
                mRow = Rows.Fixed
            End If
            If mRowSel < Rows.Fixed OrElse mRowSel >= mRows.Count Then mRowSel = mRow
            LayoutChanged()
        End Sub

        Private Function DefaultRowHeight() As Integer
            Return If(Rows.DefaultSize > 0, Rows.DefaultSize, Font.Height + 4)
        End Function

        Private Function RowHeight(r As Integer) As Integer
            If Not mRows(r).mVisible Then Return 0
            Return If(mRows(r).Height >= 0, mRows(r).Height, DefaultRowHeight())
        End Function

        Private Function DataWidth() As Integer
            Return ClientSize.Width - If(vs.Visible, vs.Width, 0)
        End Function

        Private Function ColWidth(c As Integer) As Integer
            If Not mCols(c).mVisible Then Return 0
            Dim w As Integer = If(mCols(c).Width >= 0, mCols(c).Width, DefaultColWidth)
            If ExtendLastCol AndAlso mCols.FindLastIndex(Function(x) x.mVisible) = c Then
                Dim others As Integer = 0
                For j As Integer = 0 To c - 1
                    others += ColWidth(j)
                Next
                w = Math.Max(w, DataWidth() - others)
            End If
            Return w
        End Function

        Private Function ScrollY() As Integer
            Return If(vs.Visible, vs.Value, 0)
        End Function

        Private Function ScrollX() As Integer
            Return If(hs.Visible, hs.Value, 0)
        End Function

        Private Function RowTop(r As Integer) As Integer
            If r = 0 Then Return 0
            Dim y As Integer = RowHeight(0) - ScrollY()
            For i As Integer = 1 To r - 1
                y += RowHeight(i)
            Next
            Return y
        End Function

        Private Function ColLeft(c As Integer) As Integer
            Dim x As Integer = -ScrollX()
            For i As Integer = 0 To c - 1
                x += ColWidth(i)
            Next
            Return x
        End Function

        Private Function CellRect(r As Integer, c As Integer) As Rectangle
            Return New Rectangle(ColLeft(c), RowTop(r), ColWidth(c), RowHeight(r))
        End Function

        Private Function HitRow(y As Integer) As Integer
            If y < 0 Then Return -1
            If y < RowHeight(0) Then Return 0
            For r As Integer = 1 To mRows.Count - 1
                Dim top As Integer = RowTop(r)
                If y >= top AndAlso y < top + RowHeight(r) Then Return r
            Next
            Return -1
        End Function

        Private Function HitCol(x As Integer) As Integer
            For c As Integer = 0 To mCols.Count - 1
                Dim left As Integer = ColLeft(c)
                If x >= left AndAlso x < left + ColWidth(c) Then Return c
            Next
            Return -1
        End Function

        ''' The data row whose bottom edge is at y (for resizing rows with the mouse), else -1.
        Private Function RowEdgeAt(y As Integer) As Integer
            ' Only the exact value Rows turns on resizing in this stub, and only for row heights.
            ' The library also resizes column widths with the mouse, and also does so for values
            ' such as Columns and Both.
            If AllowResizing <> AllowResizingEnum.Rows Then Return -1
            For r As Integer = 1 To mRows.Count - 1
                If RowHeight(r) > 0 AndAlso Math.Abs(RowTop(r) + RowHeight(r) - y) <= 2 Then Return r
            Next
            Return -1
        End Function

        Private Function CellText(r As Integer, c As Integer) As String
            Dim v As Object = mRows(r)(c)
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return v.ToString()
        End Function

        ''' Places the scroll bars after a change of rows, columns or sizes, and repaints.
        Friend Sub LayoutChanged()
            If mUpdating > 0 Then Return
            Dim total As Integer = 0
            For r As Integer = 1 To mRows.Count - 1
                total += RowHeight(r)
            Next
            Dim avail As Integer = ClientSize.Height - RowHeight(0)
            vs.Visible = total > avail
            Dim width As Integer = 0
            For c As Integer = 0 To mCols.Count - 1
                width += ColWidth(c)
            Next
            hs.Visible = width > DataWidth()
            If hs.Visible Then avail -= hs.Height
            vs.Visible = total > avail
            vs.SetBounds(ClientSize.Width - vs.Width, 0, vs.Width, ClientSize.Height - If(hs.Visible, hs.Height, 0))
            hs.SetBounds(0, ClientSize.Height - hs.Height, DataWidth(), hs.Height)
            SetScroll(vs, total, avail)
            SetScroll(hs, width, DataWidth())
            Invalidate()
        End Sub

        Private Shared Sub SetScroll(bar As ScrollBar, total As Integer, avail As Integer)
            avail = Math.Max(1, avail)
            bar.Maximum = Math.Max(0, total - 1)
            bar.LargeChange = avail
            bar.SmallChange = 20
            bar.Value = Math.Max(0, Math.Min(bar.Value, total - avail))
        End Sub

        Private Sub ShowRow(r As Integer)
            If r < Rows.Fixed OrElse r >= mRows.Count OrElse Not vs.Visible Then Return
            Dim top As Integer = RowTop(r) + ScrollY() - RowHeight(0)
            Dim avail As Integer = vs.LargeChange
            If top < vs.Value Then
                vs.Value = top
            ElseIf top + RowHeight(r) > vs.Value + avail Then
                vs.Value = Math.Min(Math.Max(0, vs.Maximum - avail + 1), top + RowHeight(r) - avail)
            End If
        End Sub

        Private Sub Scrolled(sender As Object, e As EventArgs) Handles vs.ValueChanged, hs.ValueChanged
            EndEdit(True, mEditor)
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            LayoutChanged()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            LayoutChanged()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        ' ---- drawing ----

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(If(mStyles.EmptyArea.BackColor.IsEmpty, SystemColors.AppWorkspace, mStyles.EmptyArea.BackColor))
            If mUpdating > 0 OrElse mCols.Count = 0 Then Return
            Dim head As Integer = RowHeight(0)
            g.SetClip(New Rectangle(0, head, ClientSize.Width, Math.Max(0, ClientSize.Height - head)))
            For r As Integer = 1 To mRows.Count - 1
                Dim top As Integer = RowTop(r)
                If top > ClientSize.Height Then Exit For
                If top + RowHeight(r) >= head Then DrawRow(g, r)
            Next
            g.ResetClip()
            If head > 0 Then DrawRow(g, 0)
        End Sub

        Private Sub DrawRow(g As Graphics, r As Integer)
            Dim c As Integer = 0
            While c < mCols.Count
                Dim rect As Rectangle = CellRect(r, c)
                Dim last As Integer = c
                ' Only AllowMergingEnum.Custom merges cells in this stub, and a range only widens
                ' a cell across the columns of its own row. The library also merges cells with
                ' equal content in its other merge modes, and merged ranges there can span rows as
                ' well as columns.
                If AllowMerging = AllowMergingEnum.Custom AndAlso r > 0 Then
                    For Each cr As CellRange In MergedRanges.mRanges
                        If cr.Contains(r, c) Then last = Math.Min(cr.c2, mCols.Count - 1)
                    Next
                    For j As Integer = c + 1 To last
                        rect.Width += ColWidth(j)
                    Next
                End If
                If rect.Width > 0 Then DrawCell(g, r, c, rect)
                c = last + 1
            End While
        End Sub

        Private Sub DrawCell(g As Graphics, r As Integer, c As Integer, rect As Rectangle)
            Dim st As CellStyle = mStyles.Normal
            Dim rowStyle As CellStyle = mRows(r).Style
            If r = 0 Then
                st = mStyles.Fixed
            ElseIf IsSelected(r, c) Then
                st = mStyles.Highlight
            ElseIf rowStyle IsNot Nothing AndAlso Not rowStyle.BackColor.IsEmpty Then
                st = rowStyle
            ElseIf r Mod 2 = 0 AndAlso Not mStyles.Alternate.BackColor.IsEmpty Then
                st = mStyles.Alternate
            End If
            Using b As New SolidBrush(If(st.BackColor.IsEmpty, SystemColors.Window, st.BackColor))
                g.FillRectangle(b, rect)
            End Using
            g.DrawRectangle(SystemPens.ControlDark, rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
            Dim img As Image = GetCellImage(r, c)
            If img IsNot Nothing Then g.DrawImage(img, rect.X + (rect.Width - img.Width) \ 2, rect.Y + (rect.Height - img.Height) \ 2, img.Width, img.Height)
            Dim v As Object = mRows(r)(c)
            If r > 0 AndAlso mCols(c).DataType Is GetType(Boolean) Then
                Dim state As ButtonState = If(TypeOf v Is Boolean AndAlso CBool(v), ButtonState.Checked, ButtonState.Normal)
                ControlPaint.DrawCheckBox(g, rect.X + (rect.Width - 13) \ 2, rect.Y + (rect.Height - 13) \ 2, 13, 13, state Or ButtonState.Flat)
                Return
            End If
            Dim flags As TextFormatFlags = TextFormatFlags.NoPrefix Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.TextBoxControl
            If mStyles.Normal.WordWrap OrElse (rowStyle IsNot Nothing AndAlso rowStyle.WordWrap) OrElse r = 0 Then flags = flags Or TextFormatFlags.WordBreak
            Dim fore As Color = If(st.ForeColor.IsEmpty, mStyles.Normal.ForeColor, st.ForeColor)
            TextRenderer.DrawText(g, CellText(r, c), Font, Rectangle.Inflate(rect, -2, 0), If(fore.IsEmpty, ForeColor, fore), flags)
        End Sub

        Private Function IsSelected(r As Integer, c As Integer) As Boolean
            If mRow < Rows.Fixed OrElse (HighLight = HighLightEnum.WithFocus AndAlso Not ContainsFocus) Then Return False
            If SelectionMode = SelectionModeEnum.Row Then Return r >= Math.Min(mRow, mRowSel) AndAlso r <= Math.Max(mRow, mRowSel)
            Return r = mRow AndAlso c = mCol
        End Function

        ' ---- mouse and keys ----

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            If mSizingRow > 0 Then
                mRows(mSizingRow).Height = Math.Max(2, e.Y - RowTop(mSizingRow))
                LayoutChanged()
            Else
                mMouseRow = HitRow(e.Y)
                mMouseCol = HitCol(e.X)
                Cursor = If(RowEdgeAt(e.Y) > 0, Cursors.HSplit, Cursors.Default)
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            EndEdit(True, mEditor)
            Focus()
            mMouseRow = HitRow(e.Y)
            mMouseCol = HitCol(e.X)
            If e.Button = MouseButtons.Left Then
                mSizingRow = RowEdgeAt(e.Y)
                If mSizingRow < 0 AndAlso mMouseRow >= Rows.Fixed AndAlso mMouseCol >= 0 Then
                    MoveTo(mMouseRow, mMouseCol)
                    If mCols(mMouseCol).DataType Is GetType(Boolean) Then StartEdit(mMouseRow, mMouseCol, Nothing)
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            If mSizingRow > 0 Then
                Dim r As Integer = mSizingRow
                mSizingRow = -1
                RaiseEvent AfterResizeRow(Me, New RowColEventArgs(r, -1))
            End If
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            If mMouseRow = mRow AndAlso mMouseCol = mCol AndAlso mCol >= 0 AndAlso mCol < mCols.Count AndAlso mCols(mCol).DataType IsNot GetType(Boolean) Then StartEdit(mRow, mCol, Nothing)
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            ' Only the arrow keys move the cursor in this stub. The library's grid also moves it
            ' with keys such as Page Up, Page Down, Home, End and Tab.
            Select Case e.KeyCode
                Case Keys.Up : If mRow > Rows.Fixed Then MoveTo(mRow - 1, mCol)
                Case Keys.Down : If mRow < mRows.Count - 1 Then MoveTo(mRow + 1, mCol)
                Case Keys.Left : If mCol > 0 Then MoveTo(mRow, mCol - 1)
                Case Keys.Right : If mCol < mCols.Count - 1 Then MoveTo(mRow, mCol + 1)
                Case Keys.F2, Keys.Enter, Keys.Space
                    If e.KeyCode <> Keys.Space OrElse IsBoolCell() Then StartEdit(mRow, mCol, Nothing)
            End Select
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Not Char.IsControl(e.KeyChar) AndAlso Not IsBoolCell() AndAlso mEditor Is Nothing Then StartEdit(mRow, mCol, e.KeyChar.ToString())
        End Sub

        Private Function IsBoolCell() As Boolean
            Return mCol >= 0 AndAlso mCol < mCols.Count AndAlso mCols(mCol).DataType Is GetType(Boolean)
        End Function

        Private Sub MoveTo(r As Integer, c As Integer)
            mCol = c
            Row = r
        End Sub

        ' ---- editing ----

        Private Sub StartEdit(r As Integer, c As Integer, firstChar As String)
            If Not AllowEditing OrElse r < Rows.Fixed OrElse r >= mRows.Count OrElse c < 0 OrElse c >= mCols.Count OrElse Not mCols(c).AllowEditing Then Return
            ' In this stub the edit goes ahead whatever the handlers do with the arguments. In the
            ' library, a BeforeEdit handler can stop the edit by setting Cancel on the
            ' RowColEventArgs.
            RaiseEvent BeforeEdit(Me, New RowColEventArgs(r, c))
            If mCols(c).DataType Is GetType(Boolean) Then
                Dim v As Object = mRows(r)(c)
                mRows(r)(c) = Not (TypeOf v Is Boolean AndAlso CBool(v))
                RaiseEvent AfterEdit(Me, New RowColEventArgs(r, c))
                Return
            End If
            Dim list As String = If(String.IsNullOrEmpty(ComboList), mCols(c).ComboList, ComboList)
            If Not String.IsNullOrEmpty(list) Then
                Dim cb As New ComboBox With {.DropDownStyle = If(list.StartsWith("|"), ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)}
                For Each s As String In list.Split("|"c)
                    If s <> "" Then cb.Items.Add(s)
                Next
                cb.SelectedIndex = cb.Items.IndexOf(CellText(r, c))
                If cb.DropDownStyle = ComboBoxStyle.DropDown Then cb.Text = If(firstChar, CellText(r, c))
                mEditor = cb
            Else
                mEditor = New TextBox With {.Text = If(firstChar, CellText(r, c))}
            End If
            mEditRow = r
            mEditCol = c
            mEditor.Font = Font
            mEditor.Bounds = CellRect(r, c)
            AddHandler mEditor.KeyDown, AddressOf EditorKeyDown
            AddHandler mEditor.Leave, AddressOf EditorLeave
            Controls.Add(mEditor)
            mEditor.BringToFront()
            mEditor.Focus()
            If TypeOf mEditor Is TextBox Then CType(mEditor, TextBox).SelectionStart = mEditor.Text.Length
        End Sub

        Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then
                EndEdit(e.KeyCode = Keys.Enter, CType(sender, Control))
                Focus()
                e.Handled = True
            End If
        End Sub

        Private Sub EditorLeave(sender As Object, e As EventArgs)
            If IsHandleCreated Then BeginInvoke(New Action(Of Boolean, Control)(AddressOf EndEdit), True, sender)
        End Sub

        ''' Ends the edit in editor ed (if it is still the current one), storing its text when commit is True.
        Private Sub EndEdit(commit As Boolean, ed As Control)
            If mEditor Is Nothing OrElse ed IsNot mEditor Then Return
            mEditor = Nothing
            Dim cb As ComboBox = TryCast(ed, ComboBox)
            If cb IsNot Nothing AndAlso cb.DropDownStyle = ComboBoxStyle.DropDownList AndAlso cb.SelectedIndex < 0 Then commit = False
            ' The editor's text is stored as a String whatever the column's DataType. The library
            ' converts the edited value to that type, or rejects it, before it stores it.
            If commit Then mRows(mEditRow)(mEditCol) = ed.Text
            Controls.Remove(ed)
            ed.Dispose()
            If commit Then RaiseEvent AfterEdit(Me, New RowColEventArgs(mEditRow, mEditCol))
        End Sub

    End Class

End Namespace
