Imports Microsoft.VisualBasic
Imports TenTec.Windows.iGridLib

''' <summary>
''' iGMultiColDropDownList can be used to show a list of items consisting of one or more columns and multiple rows.
''' </summary>
Public Class iGMultiColDropDownList
	Implements IiGDropDownControl
	Public Sub SetTextRenderingHint(ByVal textRenderingHint As System.Drawing.Text.TextRenderingHint) Implements IiGDropDownControl.SetTextRenderingHint

	End Sub

#Region "@@@Private Fields"
	Private fGrid As iGrid
	''' <summary>
	''' Set by anything that affects size. Sizes are recomputed only when the list is next
	''' requested in GetDropDownControl.
	''' </summary>
	Private fGridWasChanged As Boolean
	''' <summary>
	''' Rows at index 0 to this value minus 1 count toward the list height; any further row
	''' makes the list scroll vertically.
	''' </summary>
	Private fMaxVisibleRowCount As Integer = 20
	''' <summary>
	''' -1 means no width limit. Any value of 0 or more caps the width and adds room for a
	''' horizontal scrollbar.
	''' </summary>
	Private fMaxWidth As Integer = -1
	Private fGridWidth As Integer = 0
	Private fGridHeight As Integer = 0
	Private fParentGrid As iGrid
	''' <summary>
	''' Row keys are this counter as text ("0", "1", ...), unique within the list, so an item
	''' can find its row by key.
	''' </summary>
	Private fLastKey As Integer = 0
	''' <summary>
	''' Both indexes default to column 0, so a single-column list uses that column for value and
	''' display text.
	''' </summary>
	Private fValueColIndex As Integer = 0
	Private fDisplayTextColIndex As Integer = 0
#End Region

#Region "@@@Construction"
	''' <summary>
	''' Row mode plus read-only makes a click select a whole row rather than edit a cell.
	''' </summary>
	Public Sub New()
		fGrid = New iGrid()
		fGrid.BorderStyle = iGBorderStyle.None
		fGrid.RowMode = True
		fGrid.ReadOnly = True
		fGrid.GridLines.Mode = iGGridLinesMode.None
		fGrid.DrawAsFocused = True
		AddHandler fGrid.CellMouseDown, AddressOf fGrid_CellMouseDown
		AddHandler fGrid.CellMouseEnter, AddressOf fGrid_CellMouseEnter
		AddHandler fGrid.Resize, AddressOf fGrid_Resize
		AddHandler fGrid.KeyDown, AddressOf fGrid_KeyDown
	End Sub
#End Region

#Region "@@@Public Methods"
	''' <summary>
	''' Adds a column to the list. By using this method you have to specify if this column is a value column or a display text column.
	''' The value column is the one whose value will be returned when calling <see cref="IiGDropDownControl.GetItemValue">GetItemValue</see>, the display text column's 
	''' value will be used to display the edited item value in the edit box.
	''' </summary>
	''' <param name="name">The name of the column.</param>
	''' <param name="isValueCol">Tells if the column is a value column or not.</param>
	''' <param name="isDisplayTextCol">Tells if the column is a display text column or not.</param>
	''' <returns><see cref="iGCol">iGCol</see> object that represents the newly created column.</returns>
	Public Function AddCol(ByVal name As String, ByVal isValueCol As Boolean, ByVal isDisplayTextCol As Boolean) As iGCol
		' If several columns are flagged as value or display text, the last one flagged wins.
		Dim col = fGrid.Cols.Add(name, name)
		fGridWasChanged = True
		If isValueCol Then
			fValueColIndex = col.Index
		End If
		If isDisplayTextCol Then
			fDisplayTextColIndex = col.Index
		End If
		Return col
	End Function
	''' <summary>
	''' Adds a row containing the specified values to the list.
	''' </summary>
	''' <param name="values">Array of the values to be added. The values in the array correspond to the columns in the control.</param>
	''' <exception cref="ArgumentNullException">When values is a null reference.</exception>
	Public Sub AddRow(ByVal ParamArray values() As Object)
		If values Is Nothing Then
			Throw New ArgumentNullException()
		End If
		Dim row = fGrid.Rows.Add()
		Dim i As Integer = 0
		' Values beyond the column count are ignored and missing values leave cells empty, so
		' columns must be added before rows.
		Dim last = Math.Min(values.Length - 1, fGrid.Cols.Count - 1)
		Do While i <= last
			row.Cells(i).Value = values(i)
			i += 1
		Loop
		row.Key = fLastKey.ToString()
		fLastKey += 1
		row = Nothing
		fGridWasChanged = True
	End Sub
#End Region

#Region "@@@Grid Event Handlers"
	Private Sub fGrid_CellMouseDown(ByVal sender As Object, ByVal e As iGCellMouseDownEventArgs)
		' The row under the mouse is made current before committing, so the parent takes the
		' clicked item.
		fGrid.CurRow = fGrid.Rows(e.RowIndex)
		fParentGrid.CommitEditCurCell()
	End Sub

	Private Sub fGrid_CellMouseEnter(ByVal sender As Object, ByVal e As iGCellMouseEnterLeaveEventArgs)
		' Hovering moves the current row, so Enter commits the hovered item.
		fGrid.CurRow = fGrid.Rows(e.RowIndex)
	End Sub

	Private Sub fGrid_Resize(ByVal sender As Object, ByVal e As EventArgs)
		' Sizeable is True. Keeping the user's resized size here makes the next drop-down open
		' at that size.
		If fGrid.Visible Then
			fGridWidth = fGrid.Width
			fGridHeight = fGrid.Height
		End If
	End Sub

	Private Sub fGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		If e.KeyCode = Keys.Enter Then
			If fGrid.CurRow IsNot Nothing Then
				fParentGrid.CommitEditCurCell()
			End If
		Else
			If e.KeyCode = Keys.Escape Then
				fParentGrid.CancelEditCurCell()
			End If
		End If
	End Sub
#End Region

#Region "@@@Private Methods"
	''' <summary>
	''' Example: a 20 px header, 18 px rows, 25 rows and the default limit of 20 give a height
	''' of 20 + 20 * 18 = 380. The vertical scrollbar width is then added to the column widths.
	''' If fMaxWidth cuts the width, the horizontal scrollbar height is added to the height.
	''' </summary>
	Private Sub AdjustGridColAndRowSizes()
		fGrid.Cols.AutoWidth()
		fGrid.Rows.AutoHeight()
		fGridHeight = 0
		Dim scroll As Boolean = False
		Dim scrollsHorz As Boolean
		If fGrid.Header.Visible Then
			fGridHeight += fGrid.Header.Height
		End If
		For Each row As iGRow In fGrid.Rows
			If row.Index >= fMaxVisibleRowCount Then
				scroll = True
				Exit For
			End If
			fGridHeight += row.Height
		Next row
		fGridWidth = 0
		scrollsHorz = False
		For Each col As iGCol In fGrid.Cols
			fGridWidth += col.Width
		Next col
		If scroll Then
			fGridWidth += fGrid.VScrollBar.Width
		End If
		If fMaxWidth >= 0 AndAlso fGridWidth > fMaxWidth Then
			fGridWidth = fMaxWidth
			scrollsHorz = True
		End If
		If scrollsHorz Then
			fGridHeight += fGrid.HScrollBar.Height
		End If
		fGridWasChanged = False
	End Sub

#End Region

#Region "@@@Properties"
	''' <summary>
	''' Gets or sets the maximum visible row count in the list. For more rows, scrollbars will be shown in the list.
	''' <para>Default value: 20</para>
	''' </summary>
	Public Property MaxVisibleRowCount() As Integer
		Get
			Return fMaxVisibleRowCount
		End Get
		Set(ByVal value As Integer)
			fMaxVisibleRowCount = value
			fGridWasChanged = True
		End Set
	End Property
	''' <summary>
	''' Gets or sets the maximum width of the list.
	''' <para>Default value: -1</para>
	''' </summary>
	''' <remarks>
	''' Setting this to -1 will allow the control to grow horizontally to the point of not fitting the screen.
	''' </remarks>
	Public Property MaxWidth() As Integer
		Get
			Return fMaxWidth
		End Get
		Set(ByVal value As Integer)
			fMaxWidth = value
			fGridWasChanged = True
		End Set
	End Property
#End Region

#Region "@@@IiGDropDownControl Members"

	''' <summary>
	''' Closing the list without Enter or a click leaves the cell value unchanged.
	''' </summary>
	Private ReadOnly Property IiGDropDownControlCommitOnHide() As Boolean Implements IiGDropDownControl.CommitOnHide
		Get
			Return False
		End Get
	End Property

	Public Function GetDropDownControl(ByVal grid As iGrid, ByVal font As System.Drawing.Font, ByVal interfaceType As System.Type) As System.Windows.Forms.Control Implements IiGDropDownControl.GetDropDownControl
		fParentGrid = grid
		' Fonts are compared by reference, so any new Font object triggers a size
		' recalculation.
		If fGrid.Font IsNot font Then
			fGrid.Font = font
			fGridWasChanged = True
		End If
		fGrid.RightToLeft = grid.RightToLeft
		If fGridWasChanged Then
			AdjustGridColAndRowSizes()
		End If
		Return fGrid
	End Function

	''' <summary>
	''' Uses a case-sensitive, culture-sensitive compare and returns the first matching row;
	''' with no columns it returns Nothing.
	''' </summary>
	Private Function IiGDropDownControlGetItemByText(ByVal text As System.String) As System.Object Implements IiGDropDownControl.GetItemByText
		If fGrid.Cols.Count = 0 Then
			Return Nothing
		End If
		Dim item As iGMultiColDropDownListItem
		For Each row As iGRow In fGrid.Rows
			If String.Compare(row.Cells(fDisplayTextColIndex).Text, text) = 0 Then
				item = New iGMultiColDropDownListItem(row.Key, Me)
				Return item
			End If
		Next row
		Return Nothing
	End Function

	Private Function IiGDropDownControlGetItemByValue(
	 ByVal value As System.Object, ByVal firstByOrder As System.Boolean) As System.Object Implements IiGDropDownControl.GetItemByValue
		If fGrid.Cols.Count = 0 Then
			Return Nothing
		End If
		Dim item As iGMultiColDropDownListItem
		For Each row As iGRow In fGrid.Rows
			' Object.Equals needs matching boxed types, so an Integer 5 does not match a Long
			' 5.
			If Object.Equals(row.Cells(fValueColIndex).Value, value) Then
				item = New iGMultiColDropDownListItem(row.Key, Me)
				Return item
			End If
		Next row
		Return Nothing
	End Function

	Private Function IiGDropDownControlGetItemImageIndex(ByVal item As System.Object) As Integer Implements IiGDropDownControl.GetItemImageIndex
		Return -1
	End Function

	Private Function IiGDropDownControlGetItemValue(ByVal item As System.Object) As System.Object Implements IiGDropDownControl.GetItemValue
		Dim val As Object
		Try
			' An unknown key or a foreign item type yields Nothing instead of an exception.
			Dim row = fGrid.Rows(DirectCast(item, iGMultiColDropDownListItem).RowKey)
			val = row.Cells(fValueColIndex).Value
		Catch
			val = Nothing
		End Try
		Return val
	End Function

	Private ReadOnly Property IiGDropDownControlHeight() As Integer Implements IiGDropDownControl.Height
		Get
			Return fGridHeight
		End Get
	End Property

	Private ReadOnly Property IiGDropDownControlImageList() As System.Windows.Forms.ImageList Implements IiGDropDownControl.ImageList
		Get
			Return Nothing
		End Get
	End Property

	Private Property IiGDropDownControlSelectedItem() As System.Object Implements IiGDropDownControl.SelectedItem
		Get
			If fGrid.CurRow Is Nothing Then
				Return Nothing
			End If
			Return New iGMultiColDropDownListItem(fGrid.CurRow.Key, Me)
		End Get
		Set(ByVal value As Object)
			' Reset the horizontal scrollbar
			fGrid.HScrollBar.Value = 0
			' Nothing clears the selection and scrolls back to the top.
			If value Is Nothing Then
				fGrid.CurRow = Nothing
				fGrid.VScrollBar.Value = 0
				Return
			End If
			' An item whose row is gone leaves the current row unchanged.
			Try
				Dim row = fGrid.Rows(DirectCast(value, iGMultiColDropDownListItem).RowKey)
				fGrid.CurRow = row
			Catch
			End Try
		End Set
	End Property

	Private ReadOnly Property IiGDropDownControlSizeable() As Boolean Implements IiGDropDownControl.Sizeable
		Get
			Return True
		End Get
	End Property

	Private ReadOnly Property IiGDropDownControlWidth() As Integer Implements IiGDropDownControl.Width
		Get
			Return fGridWidth
		End Get
	End Property

	Public Sub OnHide() Implements IiGDropDownControl.OnHide

	End Sub

	Public Sub OnShow() Implements IiGDropDownControl.OnShow

	End Sub

	Private ReadOnly Property IiGDropDownControlAutoSubstitution() As Boolean Implements IiGDropDownControl.AutoSubstitution
		Get
			Return False
		End Get
	End Property

	Public ReadOnly Property CloseButton() As Boolean Implements IiGDropDownControl.CloseButton
		Get
			Return False
		End Get
	End Property

	Public ReadOnly Property Text() As String Implements IiGDropDownControl.Text
		Get
			Return Nothing
		End Get
	End Property

	Public ReadOnly Property HideColHdrDropDown() As Boolean Implements IiGDropDownControl.HideColHdrDropDown
		Get
			Return True
		End Get
	End Property

	Public Sub OnShowing() Implements IiGDropDownControl.OnShowing

	End Sub

#End Region

	''' <summary>
	''' Holds only a row key and its list. ToString reads the grid each time, so it shows the
	''' current cell text.
	''' </summary>
	Private Class iGMultiColDropDownListItem
#Region "@@@Private Class Fields"

		Private fRowKey As String
		Private fList As iGMultiColDropDownList
#End Region

#Region "@@@Construction"


		Public Sub New(ByVal rowKey As String, ByVal list As iGMultiColDropDownList)
			fList = list
			fRowKey = rowKey
		End Sub
#End Region

#Region "@@@Overridden Methods"
		Public Overrides Function ToString() As String
			If fList.fGrid.Cols.Count = 0 Then
				Return String.Empty
			End If
			Return fList.fGrid.Cells(fRowKey, fList.fDisplayTextColIndex).Text
		End Function
#End Region

#Region "@@@Properties"

		Public ReadOnly Property RowKey() As String
			Get
				Return fRowKey
			End Get
		End Property
#End Region
	End Class
End Class
