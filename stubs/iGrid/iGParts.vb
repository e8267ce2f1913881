' Stand-in for the grid library's parts (TenTec.Windows.iGridLib): columns, rows, cells and their
' collections, styles, header and footer, enums and event arguments, with the members the program uses.
Namespace TenTec.Windows.iGridLib

    Public Enum iGAggregateFunction
        None
        Sum
    End Enum

    Public Enum iGBool
        NotSet
        [True]
        [False]
    End Enum

    Public Enum iGBorderStyle
        None
    End Enum

    <Flags>
    Public Enum iGCellTypeFlags
        DropDown = 4
        ComboPreferValue = 8
    End Enum

    ' Values as DataGridViewContentAlignment's, so the view takes them as they are.
    Public Enum iGContentAlignment
        NotSet = 0
        MiddleCenter = 32
        MiddleRight = 64
    End Enum

    Public Enum iGControlPaintAppearance
        [Default]
    End Enum

    Public Enum iGGridLinesMode
        Both
        None
    End Enum

    Public Enum iGMatchRule
        StartsWith
        Beginning
    End Enum

    Public Enum iGSearchAsTypeMode
        Filter
        WholeColumns
    End Enum

    Public Enum iGSelectionMode
        One
        MultiSimple
        MultiExtended
    End Enum

    Public Class iGCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property ColIndex As Integer
        Public Sub New(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            Me.RowIndex = rowIndex
            Me.ColIndex = colIndex
        End Sub
    End Class

    Public Class iGAfterCommitEditEventArgs
        Inherits iGCellEventArgs
        Public Sub New(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            MyBase.New(rowIndex, colIndex)
        End Sub
    End Class

    Public Class iGBeforeCommitEditEventArgs
        Inherits iGCellEventArgs
        Public ReadOnly Property NewText As String
        Public Property NewValue As Object
        Public Sub New(ByVal rowIndex As Integer, ByVal colIndex As Integer, ByVal newText As String, ByVal newValue As Object)
            MyBase.New(rowIndex, colIndex)
            Me.NewText = newText
            Me.NewValue = newValue
        End Sub
    End Class

    Public Class iGRequestEditEventArgs
        Inherits iGCellEventArgs
        Public Property DoDefault As Boolean = True
        Public Sub New(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            MyBase.New(rowIndex, colIndex)
        End Sub
    End Class

    Public Class iGCellMouseDownEventArgs
        Inherits iGCellEventArgs
        Public Sub New(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            MyBase.New(rowIndex, colIndex)
        End Sub
    End Class

    Public Class iGCellMouseEnterLeaveEventArgs
        Inherits iGCellEventArgs
        Public Sub New(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            MyBase.New(rowIndex, colIndex)
        End Sub
    End Class

    ''' <summary>How a column's cells show and take values: format, alignment, type, drop-down list.</summary>
    Public Class iGCellStyle
        Public Property FormatString As String
        Public Property TextAlign As iGContentAlignment
        Public Property BackColor As Color
        Public Property ValueType As Type
        Public Property DropDownControl As IiGDropDownControl
        Public Property TypeFlags As iGCellTypeFlags
        Public Property SingleClickEdit As iGBool
        Public Property [ReadOnly] As iGBool
        Public Sub New(Optional ByVal isDefault As Boolean = False)
        End Sub
    End Class

    Public Class iGColHdrStyle
        Public Sub New(Optional ByVal isDefault As Boolean = False)
        End Sub
    End Class

    ''' <summary>The designer's DefaultCol and RowTextCol: styles only.</summary>
    Public Class iGColPattern
        Public Property CellStyle As iGCellStyle
        Public Property ColHdrStyle As iGColHdrStyle
    End Class

    Public Class iGRowPattern
        Private ReadOnly fGrid As iGrid
        Friend Sub New(ByVal grid As iGrid)
            fGrid = grid
        End Sub
        Public Property Height As Integer
            Get
                Return fGrid.View.RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                fGrid.View.RowTemplate.Height = value
                For Each r As DataGridViewRow In fGrid.View.Rows
                    r.Height = value
                Next
            End Set
        End Property
    End Class

    Public Class iGPenStyle
        Public Property Color As Color = SystemColors.Control
        Public Property Width As Integer = 1
    End Class

    Public Class iGGridLines
        Private ReadOnly fGrid As iGrid
        Friend Sub New(ByVal grid As iGrid)
            fGrid = grid
            fGrid.View.GridColor = Horizontal.Color
        End Sub
        Public ReadOnly Property Horizontal As New iGPenStyle With {.Color = SystemColors.ControlDark}
        Public Property Mode As iGGridLinesMode
            Get
                Return If(fGrid.View.CellBorderStyle = DataGridViewCellBorderStyle.None, iGGridLinesMode.None, iGGridLinesMode.Both)
            End Get
            Set(ByVal value As iGGridLinesMode)
                fGrid.View.CellBorderStyle = If(value = iGGridLinesMode.None, DataGridViewCellBorderStyle.None, DataGridViewCellBorderStyle.Single)
            End Set
        End Property
    End Class

    Public Class iGScrollBarSettings
        Public Property Opacity As Double = 1
    End Class

    Public Class iGScrollBar
        Private ReadOnly fGrid As iGrid
        Private ReadOnly fVertical As Boolean
        Friend Sub New(ByVal grid As iGrid, ByVal vertical As Boolean)
            fGrid = grid
            fVertical = vertical
        End Sub
        Public ReadOnly Property Width As Integer
            Get
                Return SystemInformation.VerticalScrollBarWidth
            End Get
        End Property
        Public ReadOnly Property Height As Integer
            Get
                Return SystemInformation.HorizontalScrollBarHeight
            End Get
        End Property
        Public Property Value As Integer
            Get
                Return If(fVertical, Math.Max(0, fGrid.View.FirstDisplayedScrollingRowIndex), fGrid.View.HorizontalScrollingOffset)
            End Get
            Set(ByVal value As Integer)
                If Not fVertical Then
                    fGrid.View.HorizontalScrollingOffset = value
                ElseIf value < fGrid.View.RowCount Then
                    fGrid.View.FirstDisplayedScrollingRowIndex = value
                End If
            End Set
        End Property
    End Class

    Public Class iGCol
        Private ReadOnly fGrid As iGrid
        Private fText As String
        Private fWidth As Integer = 100
        Private fVisible As Boolean = True
        Friend Sub New(ByVal grid As iGrid, ByVal key As String, ByVal text As String)
            fGrid = grid
            Me.Key = key
            fText = text
        End Sub
        Public ReadOnly Property Key As String
        Public Property CellStyle As New iGCellStyle
        ''' <summary>
        ''' AllowMoving is only stored in this stub and the view's own column reordering is left at
        ''' its default, whereas in iGrid it decides whether the user may drag the column to a new
        ''' place.
        ''' </summary>
        Public Property AllowMoving As Boolean = True
        Public ReadOnly Property Index As Integer
            Get
                Return fGrid.Cols.IndexOf(Me)
            End Get
        End Property
        Public Property Text As String
            Get
                Return fText
            End Get
            Set(ByVal value As String)
                fText = value
                fGrid.Sync(False)
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return fWidth
            End Get
            Set(ByVal value As Integer)
                fWidth = value
                fGrid.Sync(False)
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return fVisible
            End Get
            Set(ByVal value As Boolean)
                fVisible = value
                fGrid.Sync(False)
            End Set
        End Property
        ''' <summary>Fits the width to the widest of the header text and the cells' texts.</summary>
        Public Sub AutoWidth()
            Dim w = TextRenderer.MeasureText(If(fText, ""), fGrid.Font).Width
            For Each row As iGRow In fGrid.Rows
                w = Math.Max(w, TextRenderer.MeasureText(row.Cells(Index).Text, fGrid.Font).Width)
            Next
            Width = w + 10
        End Sub
    End Class

    Public Class iGColCollection
        Inherits ObjectModel.Collection(Of iGCol)
        Private ReadOnly fGrid As iGrid
        Friend Sub New(ByVal grid As iGrid)
            fGrid = grid
        End Sub
        ''' <summary>A column added with its key alone shows the key as its header text.</summary>
        Public Overloads Function Add(ByVal key As String, Optional ByVal text As String = Nothing, Optional ByVal width As Integer = -1) As iGCol
            Dim col As New iGCol(fGrid, key, If(text, key))
            MyBase.Add(col)
            If width >= 0 Then col.Width = width
            fGrid.Sync(True)
            Return col
        End Function
        ''' <summary>A column by its index (a number) or its key (a string, in any letter case).</summary>
        Default Public Overloads ReadOnly Property Item(ByVal indexOrKey As Object) As iGCol
            Get
                Return MyBase.Item(IndexOf(indexOrKey))
            End Get
        End Property
        Friend Overloads Function IndexOf(ByVal indexOrKey As Object) As Integer
            If TypeOf indexOrKey Is iGCol Then Return MyBase.IndexOf(DirectCast(indexOrKey, iGCol))
            If Not TypeOf indexOrKey Is String Then Return CInt(indexOrKey)
            For i = 0 To Count - 1
                If String.Equals(MyBase.Item(i).Key, CStr(indexOrKey), StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New ArgumentException("No column with the key " & CStr(indexOrKey))
        End Function
        Public Sub AutoWidth()
            For Each col In Me
                col.AutoWidth()
            Next
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            fGrid.Sync(True)
        End Sub
    End Class

    Public Class iGRow
        Friend ReadOnly Grid As iGrid
        Private ReadOnly fCells As New List(Of iGCell)
        Friend Sub New(ByVal grid As iGrid)
            Me.Grid = grid
        End Sub
        Public Property Key As String
        Public ReadOnly Property Index As Integer
            Get
                Return Grid.Rows.IndexOf(Me)
            End Get
        End Property
        Public ReadOnly Property Height As Integer
            Get
                Return Grid.DefaultRow.Height
            End Get
        End Property
        ''' <summary>The cell of a column given by index or key.</summary>
        Public ReadOnly Property Cells(ByVal col As Object) As iGCell
            Get
                Dim i = Grid.Cols.IndexOf(col)
                Do While fCells.Count <= i
                    fCells.Add(New iGCell(Me, fCells.Count))
                Loop
                Return fCells(i)
            End Get
        End Property
    End Class

    Public Class iGRowCollection
        Inherits ObjectModel.Collection(Of iGRow)
        Private ReadOnly fGrid As iGrid
        Private ReadOnly fShown As Boolean
        ''' <summary>shown: the grid's own rows, which the view draws (not a header's or footer's).</summary>
        Friend Sub New(ByVal grid As iGrid, ByVal shown As Boolean)
            fGrid = grid
            fShown = shown
        End Sub
        Public Overloads Function Add() As iGRow
            Dim row As New iGRow(fGrid)
            MyBase.Add(row)
            Return row
        End Function
        ''' <summary>A row by its index (a number) or its key (a string).</summary>
        Default Public Overloads ReadOnly Property Item(ByVal indexOrKey As Object) As iGRow
            Get
                If Not TypeOf indexOrKey Is String Then Return MyBase.Item(CInt(indexOrKey))
                For Each row In Me
                    If row.Key = CStr(indexOrKey) Then Return row
                Next
                Throw New ArgumentException("No row with the key " & CStr(indexOrKey))
            End Get
        End Property
        Public Overloads Property Count As Integer
            Get
                Return MyBase.Count
            End Get
            Set(ByVal value As Integer)
                Do While MyBase.Count > value
                    RemoveAt(MyBase.Count - 1)
                Loop
                Do While MyBase.Count < value
                    Add()
                Loop
            End Set
        End Property
        Public Sub AutoHeight()
            fGrid.DefaultRow.Height = fGrid.GetPreferredRowHeight(True, False)
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As iGRow)
            MyBase.InsertItem(index, item)
            If fShown Then fGrid.Sync(True)
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            If fShown Then fGrid.RowRemoved(index)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If fShown Then fGrid.RowRemoved(-1)
        End Sub
    End Class

    Public Class iGCell
        Private ReadOnly fRow As iGRow
        Private ReadOnly fColIndex As Integer
        Private fValue As Object
        Private fBackColor As Color
        Private fFont As Font
        Friend Sub New(ByVal row As iGRow, ByVal colIndex As Integer)
            fRow = row
            fColIndex = colIndex
        End Sub
        Public Property AggregateFunction As iGAggregateFunction
        ''' <summary>
        ''' SpanCols is only stored in this stub and never read, so it changes nothing on screen; in
        ''' iGrid, a value above 1 merges the cell over that many columns.
        ''' </summary>
        Public Property SpanCols As Integer = 1
        Public Property Value As Object
            Get
                Return fValue
            End Get
            Set(ByVal value As Object)
                fValue = value
                fRow.Grid.View.Invalidate()
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return fBackColor
            End Get
            Set(ByVal value As Color)
                fBackColor = value
                fRow.Grid.View.Invalidate()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return fFont
            End Get
            Set(ByVal value As Font)
                fFont = value
                fRow.Grid.View.Invalidate()
            End Set
        End Property
        ''' <summary>
        ''' The value as shown: a drop-down list's item text where the list holds the value, else the
        ''' value through the column's format string.
        ''' </summary>
        Public ReadOnly Property Text As String
            Get
                If fValue Is Nothing OrElse IsDBNull(fValue) Then Return ""
                Dim style = fRow.Grid.Cols(fColIndex).CellStyle
                If style Is Nothing Then Return CStr(fValue)
                If style.DropDownControl IsNot Nothing Then
                    Dim item = style.DropDownControl.GetItemByValue(fValue, True)
                    If item IsNot Nothing AndAlso Not item.Equals(fValue) Then Return item.ToString()
                End If
                If style.FormatString <> "" Then Return String.Format(style.FormatString, fValue)
                Return Convert.ToString(fValue)
            End Get
        End Property
        Public Sub EnsureVisible()
            Dim row = fRow.Index
            If row >= 0 AndAlso row < fRow.Grid.View.RowCount Then fRow.Grid.View.FirstDisplayedScrollingRowIndex = row
        End Sub
    End Class

    ''' <summary>The grid's Cells(row, col): row and column each by index or key.</summary>
    Public Class iGCellCollection
        Private ReadOnly fRows As iGRowCollection
        Friend Sub New(ByVal rows As iGRowCollection)
            fRows = rows
        End Sub
        Default Public ReadOnly Property Item(ByVal row As Object, ByVal col As Object) As iGCell
            Get
                Return fRows(row).Cells(col)
            End Get
        End Property
    End Class

    ''' <summary>Header or footer: rows of cells beside the grid's own rows.</summary>
    Public Class iGSection
        Friend ReadOnly Grid As iGrid
        Friend Sub New(ByVal grid As iGrid)
            Me.Grid = grid
            Rows = New iGRowCollection(grid, False)
            Rows.Add()
            Cells = New iGCellCollection(Rows)
        End Sub
        Public ReadOnly Property Rows As iGRowCollection
        Public ReadOnly Property Cells As iGCellCollection
    End Class

    ''' <summary>The column header row of the view; further header rows are kept but not drawn.</summary>
    Public Class iGHeader
        Inherits iGSection
        Friend Sub New(ByVal grid As iGrid)
            MyBase.New(grid)
        End Sub
        Public Property AllowPress As Boolean = True
        Public ReadOnly Property SeparatingLine As New iGPenStyle
        Public Property Visible As Boolean
            Get
                Return Grid.View.ColumnHeadersVisible
            End Get
            Set(ByVal value As Boolean)
                Grid.View.ColumnHeadersVisible = value
            End Set
        End Property
        Public Property Height As Integer
            Get
                Return Grid.View.ColumnHeadersHeight
            End Get
            Set(ByVal value As Integer)
                Grid.View.ColumnHeadersHeight = Math.Max(4, value)
            End Set
        End Property
        Public Property Font As Font
            Get
                Return Grid.View.ColumnHeadersDefaultCellStyle.Font
            End Get
            Set(ByVal value As Font)
                Grid.View.ColumnHeadersDefaultCellStyle.Font = value
            End Set
        End Property
        Public Sub AutoHeight()
            Height = Grid.GetPreferredRowHeight(True, False)
        End Sub
    End Class

    ''' <summary>A line under the rows showing each column's footer value or its sum.</summary>
    Public Class iGFooter
        Inherits iGSection
        Friend ReadOnly Panel As New Panel With {.Dock = DockStyle.Bottom, .Visible = False}
        Friend Sub New(ByVal grid As iGrid)
            MyBase.New(grid)
            AddHandler Panel.Paint, AddressOf PaintFooter
        End Sub
        Public Property Visible As Boolean
            Get
                Return Panel.Visible
            End Get
            Set(ByVal value As Boolean)
                Panel.Height = Grid.GetPreferredRowHeight(True, False)
                Panel.Visible = value
            End Set
        End Property
        Private Sub PaintFooter(ByVal sender As Object, ByVal e As PaintEventArgs)
            For Each col As iGCol In Grid.Cols
                Dim r = Grid.View.GetColumnDisplayRectangle(col.Index, False)
                If r.Width = 0 Then Continue For
                Dim cell = Cells(0, col.Index)
                Dim text = Convert.ToString(cell.Value)
                If cell.AggregateFunction = iGAggregateFunction.Sum Then
                    Dim sum As Decimal = 0
                    For Each row As iGRow In Grid.Rows
                        If IsNumeric(row.Cells(col.Index).Value) Then sum += CDec(row.Cells(col.Index).Value)
                    Next
                    text = If(col.CellStyle?.FormatString <> "", String.Format(col.CellStyle.FormatString, sum), CStr(sum))
                End If
                TextRenderer.DrawText(e.Graphics, text, Grid.Font, New Rectangle(r.X, 0, r.Width, Panel.Height), Grid.ForeColor,
                                      If(col.CellStyle?.TextAlign = iGContentAlignment.NotSet, TextFormatFlags.Left, TextFormatFlags.Right) Or TextFormatFlags.VerticalCenter)
            Next
        End Sub
    End Class

End Namespace
