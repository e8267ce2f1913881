' Stand-in for the grid library's iGrid control (TenTec.Windows.iGridLib): rows, columns and cell values
' are kept here; drawing and in-cell text editing are handed to a DataGridView inside (virtual mode),
' and a column's drop-down control is shown under the cell, over the form.
Namespace TenTec.Windows.iGridLib

    ''' <summary>
    ''' In this stub the view draws every cell in its own column, so iGrid's cell merging is not
    ''' imitated.
    ''' </summary>
    Public Class iGrid
        Inherits Control
        Implements ISupportInitialize

        Friend ReadOnly View As New iGView With {.VirtualMode = True, .Dock = DockStyle.Fill, .RowHeadersVisible = False,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False,
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing,
            .BackgroundColor = SystemColors.Window}
        Private fUpdating As Integer
        Private fSyncing As Boolean
        Private fCurRow As Integer = -1
        Private fCurCol As Integer = -1
        ' The open drop-down, its control, and the cell it edits.
        Private fDropDown As IiGDropDownControl
        Private fDropDownCtl As Control
        Private fEditRow, fEditCol As Integer

        Public Event AfterCommitEdit As EventHandler(Of iGAfterCommitEditEventArgs)
        Public Event BeforeCommitEdit As EventHandler(Of iGBeforeCommitEditEventArgs)
        Public Event RequestEdit As EventHandler(Of iGRequestEditEventArgs)
        Public Event CellMouseDown As EventHandler(Of iGCellMouseDownEventArgs)
        Public Event CellMouseEnter As EventHandler(Of iGCellMouseEnterLeaveEventArgs)

        Public Sub New()
            Cols = New iGColCollection(Me)
            Rows = New iGRowCollection(Me, True)
            Cells = New iGCellCollection(Rows)
            Header = New iGHeader(Me)
            Footer = New iGFooter(Me)
            DefaultRow = New iGRowPattern(Me)
            GridLines = New iGGridLines(Me)
            VScrollBar = New iGScrollBar(Me, True)
            HScrollBar = New iGScrollBar(Me, False)
            Controls.Add(View)
            Controls.Add(Footer.Panel)
            AddHandler View.CellValueNeeded, Sub(s, e) e.Value = Cells(e.RowIndex, e.ColumnIndex).Text
            AddHandler View.CellFormatting, AddressOf View_CellFormatting
            AddHandler View.CellBeginEdit, AddressOf View_CellBeginEdit
            AddHandler View.CellValuePushed, Sub(s, e) Commit(e.RowIndex, e.ColumnIndex, Convert.ToString(e.Value), Nothing, False)
            AddHandler View.CurrentCellChanged, AddressOf View_CurrentCellChanged
            AddHandler View.CellClick, AddressOf View_CellClick
            AddHandler View.CellMouseDown, Sub(s, e) If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then RaiseEvent CellMouseDown(Me, New iGCellMouseDownEventArgs(e.RowIndex, e.ColumnIndex))
            AddHandler View.CellMouseEnter, Sub(s, e) If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then RaiseEvent CellMouseEnter(Me, New iGCellMouseEnterLeaveEventArgs(e.RowIndex, e.ColumnIndex))
            AddHandler View.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler View.KeyDown, AddressOf View_KeyDown
            ' Leaving the grid or closing its form commits the open text edit.
            AddHandler View.Validating, Sub(s, e) If View.IsCurrentCellInEditMode Then View.EndEdit()
            AddHandler View.Paint, Sub(s, e) Footer.Panel.Invalidate()
            AddHandler View.Rebound, AddressOf ShowCurCell
        End Sub

        Public ReadOnly Property Cols As iGColCollection
        Public ReadOnly Property Rows As iGRowCollection
        Public ReadOnly Property Cells As iGCellCollection
        Public ReadOnly Property Header As iGHeader
        Public ReadOnly Property Footer As iGFooter
        Public ReadOnly Property DefaultRow As iGRowPattern
        Public ReadOnly Property DefaultCol As New iGColPattern
        Public ReadOnly Property RowTextCol As New iGColPattern
        Public ReadOnly Property GridLines As iGGridLines
        Public ReadOnly Property TreeLines As New iGPenStyle
        Public ReadOnly Property ScrollBarSettings As New iGScrollBarSettings
        Public ReadOnly Property VScrollBar As iGScrollBar
        Public ReadOnly Property HScrollBar As iGScrollBar
        Public Property TreeCol As iGCol
        Public Property Appearance As iGControlPaintAppearance
        Public Property DrawAsFocused As Boolean
        Public Property MarginAfterLastRow As Integer
        Public Property SelRowsBackColor As Color
        Public Property SelRowsBackColorNoFocus As Color
        Public Property SelRowsForeColor As Color
        Public Property SelRowsForeColorNoFocus As Color

        Public Property BorderStyle As iGBorderStyle
            Get
                Return If(View.BorderStyle = Global.System.Windows.Forms.BorderStyle.None, iGBorderStyle.None, CType(1, iGBorderStyle))
            End Get
            Set(ByVal value As iGBorderStyle)
                View.BorderStyle = If(value = iGBorderStyle.None, Global.System.Windows.Forms.BorderStyle.None, Global.System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Property [ReadOnly] As Boolean

        ''' <summary>True: a click selects the whole row.</summary>
        Public Property RowMode As Boolean
            Get
                Return View.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End Get
            Set(ByVal value As Boolean)
                View.SelectionMode = If(value, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            End Set
        End Property

        Public Property SelectionMode As iGSelectionMode
            Get
                Return If(View.MultiSelect, iGSelectionMode.MultiExtended, iGSelectionMode.One)
            End Get
            Set(ByVal value As iGSelectionMode)
                View.MultiSelect = value <> iGSelectionMode.One
            End Set
        End Property

        ''' <summary>The current row, or Nothing.</summary>
        Public Property CurRow As iGRow
            Get
                Return If(fCurRow >= 0 AndAlso fCurRow < Rows.Count, Rows(fCurRow), Nothing)
            End Get
            Set(ByVal value As iGRow)
                fCurRow = If(value Is Nothing, -1, value.Index)
                ShowCurCell()
            End Set
        End Property

        Public Sub SetCurCell(ByVal row As Object, ByVal col As Object)
            fCurRow = Rows(row).Index
            fCurCol = Cols.IndexOf(col)
            ShowCurCell()
        End Sub

        ''' <summary>
        ''' Both arguments are ignored here and the result is always the font height plus 6, whereas
        ''' iGrid measures the contents of the cells and of the row text to find the height.
        ''' </summary>
        Public Function GetPreferredRowHeight(ByVal includeCells As Boolean, ByVal includeRowText As Boolean) As Integer
            Return Font.Height + 6
        End Function

        Public Sub BeginUpdate()
            fUpdating += 1
        End Sub

        Public Sub EndUpdate()
            fUpdating = Math.Max(0, fUpdating - 1)
            Sync(True)
        End Sub

        ''' <summary>Makes one column for each field of the reader (keyed by the field's name) and one row for each record.</summary>
        Public Sub FillWithData(ByVal reader As IDataReader, ByVal keepColumns As Boolean)
            BeginUpdate()
            Rows.Clear()
            Cols.Clear()
            For i = 0 To reader.FieldCount - 1
                Cols.Add(reader.GetName(i))
            Next
            Do While reader.Read()
                Dim row = Rows.Add()
                For i = 0 To reader.FieldCount - 1
                    row.Cells(i).Value = If(reader.IsDBNull(i), Nothing, reader.GetValue(i))
                Next
            Loop
            EndUpdate()
        End Sub

        ''' <summary>Ends the open edit, storing the drop-down's chosen item or the typed text.</summary>
        Public Sub CommitEditCurCell()
            If fDropDown Is Nothing Then
                View.EndEdit()
                Return
            End If
            Dim dd = fDropDown
            Dim item = dd.SelectedItem
            CloseDropDown()
            Commit(fEditRow, fEditCol, If(item Is Nothing, "", item.ToString()), If(item Is Nothing, Nothing, dd.GetItemValue(item)), True)
        End Sub

        Public Sub CancelEditCurCell()
            If fDropDown Is Nothing Then
                View.CancelEdit()
                View.EndEdit()
            Else
                CloseDropDown()
            End If
        End Sub

        ''' <summary>Keys go to the view, which raises the grid's KeyDown.</summary>
        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            View.Focus()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Raises BeforeCommitEdit (whose handlers may change the value), stores the value and raises AfterCommitEdit.</summary>
        Private Sub Commit(ByVal row As Integer, ByVal col As Integer, ByVal text As String, ByVal value As Object, ByVal hasValue As Boolean)
            If Not hasValue AndAlso text <> "" Then
                value = text
                Dim type = Cols(col).CellStyle?.ValueType
                If type IsNot Nothing Then
                    Try
                        value = Convert.ChangeType(text, type)
                    Catch ex As Exception
                    End Try
                End If
            End If
            Dim before As New iGBeforeCommitEditEventArgs(row, col, text, value)
            RaiseEvent BeforeCommitEdit(Me, before)
            Cells(row, col).Value = before.NewValue
            RaiseEvent AfterCommitEdit(Me, New iGAfterCommitEditEventArgs(row, col))
        End Sub

        ''' <summary>Brings the view in line with the columns and rows (rows too when rowsChanged).</summary>
        Friend Sub Sync(ByVal rowsChanged As Boolean)
            If fUpdating > 0 Then Return
            fSyncing = True
            Try
                Do While View.Columns.Count < Cols.Count
                    View.Columns.Add(New DataGridViewTextBoxColumn With {.SortMode = DataGridViewColumnSortMode.NotSortable, .MinimumWidth = 2})
                Loop
                Do While View.Columns.Count > Cols.Count
                    View.Columns.RemoveAt(View.Columns.Count - 1)
                Loop
                For Each col In Cols
                    With View.Columns(col.Index)
                        .HeaderText = col.Text
                        .Width = Math.Max(2, col.Width)
                        .Visible = col.Visible
                    End With
                Next
                If rowsChanged Then
                    View.RowCount = If(Cols.Count = 0, 0, Rows.Count)
                End If
            Finally
                fSyncing = False
            End Try
            ShowCurCell()
            View.Invalidate()
        End Sub

        Friend Sub RowRemoved(ByVal index As Integer)
            If index < 0 OrElse index = fCurRow Then
                fCurRow = -1
            ElseIf index < fCurRow Then
                fCurRow -= 1
            End If
            Sync(True)
        End Sub

        Private Sub ShowCurCell()
            If fUpdating > 0 OrElse fCurRow >= View.RowCount Then Return
            fSyncing = True
            Try
                If fCurRow < 0 Then
                    View.CurrentCell = Nothing
                    View.ClearSelection()
                Else
                    Dim col = fCurCol
                    If col < 0 OrElse Not Cols(col).Visible Then col = Cols.TakeWhile(Function(c) Not c.Visible).Count()
                    View.CurrentCell = View(col, fCurRow)
                End If
            Catch ex As Exception
            Finally
                fSyncing = False
            End Try
        End Sub

        Private Sub View_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            If fSyncing OrElse View.Rebinding OrElse View.CurrentCell Is Nothing Then Return
            fCurRow = View.CurrentCell.RowIndex
            fCurCol = View.CurrentCell.ColumnIndex
        End Sub

        Private Sub View_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim cell = Cells(e.RowIndex, e.ColumnIndex)
            Dim align = Cols(e.ColumnIndex).CellStyle?.TextAlign
            If align.HasValue AndAlso align <> iGContentAlignment.NotSet Then e.CellStyle.Alignment = CType(align.Value, DataGridViewContentAlignment)
            Dim back = If(cell.BackColor.IsEmpty, Cols(e.ColumnIndex).CellStyle?.BackColor, cell.BackColor)
            If back.HasValue AndAlso Not back.Value.IsEmpty Then e.CellStyle.BackColor = back.Value
            If cell.Font IsNot Nothing Then e.CellStyle.Font = cell.Font
        End Sub

        ''' <summary>An arrow key with no current row (which the view leaves alone) makes the first row current.</summary>
        Private Sub View_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If View.CurrentCell Is Nothing AndAlso Rows.Count > 0 AndAlso (e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up) Then
                View.BeginInvoke(Sub() If View.CurrentCell Is Nothing Then CurRow = Rows(0))
            End If
            OnKeyDown(e)
        End Sub

        Private Sub View_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso Cols(e.ColumnIndex).CellStyle?.SingleClickEdit = iGBool.True Then View.BeginEdit(True)
        End Sub

        ''' <summary>Editing starts when RequestEdit lets it; a column with a drop-down control opens it instead of a text box.</summary>
        Private Sub View_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
            Dim style = Cols(e.ColumnIndex).CellStyle
            If [ReadOnly] OrElse style?.ReadOnly = iGBool.True Then
                e.Cancel = True
                Return
            End If
            Dim request As New iGRequestEditEventArgs(e.RowIndex, e.ColumnIndex)
            RaiseEvent RequestEdit(Me, request)
            If Not request.DoDefault Then
                e.Cancel = True
            ElseIf style?.DropDownControl IsNot Nothing Then
                e.Cancel = True
                ShowDropDown(style.DropDownControl, e.RowIndex, e.ColumnIndex)
            End If
        End Sub

        ''' <summary>
        ''' Shows the drop-down control under the cell, over the form (kept inside it), with the focus;
        ''' the cell's value picks its item.
        ''' </summary>
        Private Sub ShowDropDown(ByVal dd As IiGDropDownControl, ByVal row As Integer, ByVal col As Integer)
            Dim host As Control = If(FindForm(), Parent)
            Dim ctl = dd.GetDropDownControl(Me, Font, GetType(IiGDropDownControl))
            dd.SelectedItem = dd.GetItemByValue(Cells(row, col).Value, True)
            dd.OnShowing()
            fDropDown = dd
            fDropDownCtl = ctl
            fEditRow = row
            fEditCol = col
            Dim r = View.GetCellDisplayRectangle(col, row, False)
            Dim p = host.PointToClient(View.PointToScreen(New Point(r.Left, r.Bottom)))
            Dim w = Math.Max(dd.Width, 20), h = Math.Max(dd.Height, 20)
            ctl.Bounds = New Rectangle(Math.Max(0, Math.Min(p.X, host.ClientSize.Width - w)), Math.Max(0, Math.Min(p.Y, host.ClientSize.Height - h)), w, h)
            host.Controls.Add(ctl)
            ctl.BringToFront()
            ctl.Focus()
            AddHandler ctl.Leave, AddressOf DropDown_Leave
            dd.OnShow()
        End Sub

        Private Sub CloseDropDown()
            Dim dd = fDropDown
            fDropDown = Nothing
            RemoveHandler fDropDownCtl.Leave, AddressOf DropDown_Leave
            fDropDownCtl.Parent.Controls.Remove(fDropDownCtl)
            View.Focus()
            dd.OnHide()
        End Sub

        ''' <summary>The focus went elsewhere: the choice is kept only where CommitOnHide says so.</summary>
        Private Sub DropDown_Leave(ByVal sender As Object, ByVal e As EventArgs)
            If fDropDown Is Nothing Then Return
            If fDropDown.CommitOnHide Then CommitEditCurCell() Else CloseDropDown()
        End Sub

    End Class

    ''' <summary>
    ''' The view makes its first cell current when its handle or binding context comes; Rebinding marks
    ''' that, so the grid keeps its own current row (Nothing until set or clicked) and shows it again.
    ''' </summary>
    Friend Class iGView
        Inherits DataGridView
        Friend Rebinding As Boolean
        Friend Event Rebound()
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            Rebinding = True
            MyBase.OnHandleCreated(e)
            Rebinding = False
            RaiseEvent Rebound()
        End Sub
        Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
            Rebinding = True
            MyBase.OnBindingContextChanged(e)
            Rebinding = False
            RaiseEvent Rebound()
        End Sub
    End Class

End Namespace
