' Stand-in for the grid library's drop-down editing (TenTec.Windows.iGridLib): the interface a cell's
' drop-down control implements, and the plain list of values and texts, shown in a ListBox.
Namespace TenTec.Windows.iGridLib

    Public Interface IiGDropDownControl
        ReadOnly Property CommitOnHide As Boolean
        ReadOnly Property AutoSubstitution As Boolean
        ReadOnly Property CloseButton As Boolean
        ReadOnly Property HideColHdrDropDown As Boolean
        ReadOnly Property Sizeable As Boolean
        ReadOnly Property Height As Integer
        ReadOnly Property Width As Integer
        ReadOnly Property ImageList As ImageList
        ReadOnly Property Text As String
        Property SelectedItem As Object
        Function GetDropDownControl(ByVal grid As iGrid, ByVal font As Font, ByVal interfaceType As Type) As Control
        Function GetItemByText(ByVal text As String) As Object
        Function GetItemByValue(ByVal value As Object, ByVal firstByOrder As Boolean) As Object
        Function GetItemImageIndex(ByVal item As Object) As Integer
        Function GetItemValue(ByVal item As Object) As Object
        Sub OnHide()
        Sub OnShow()
        Sub OnShowing()
        Sub SetTextRenderingHint(ByVal textRenderingHint As Drawing.Text.TextRenderingHint)
    End Interface

    Public Class iGDropDownListItem
        Public ReadOnly Property Value As Object
        Public ReadOnly Property Text As String
        Public Sub New(ByVal value As Object, ByVal text As String)
            Me.Value = value
            Me.Text = text
        End Sub
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class iGDropDownListItemCollection
        Inherits List(Of iGDropDownListItem)
        Public Overloads Sub Add(ByVal value As Object, ByVal text As String)
            Add(New iGDropDownListItem(value, text))
        End Sub
    End Class

    Public Class iGSearchAsTypeSettings
        Public Property DropDownMode As iGSearchAsTypeMode
        Public Property MatchRule As iGMatchRule
    End Class

    ''' <summary>A list of (value, text) items; a click or Enter commits the item's value to the cell.</summary>
    Public Class iGDropDownList
        Implements IiGDropDownControl
        Private ReadOnly fList As New ListBox With {.IntegralHeight = False}
        Private fGrid As iGrid

        Public Sub New()
            AddHandler fList.MouseClick, Sub() fGrid.CommitEditCurCell()
            AddHandler fList.KeyDown, Sub(s As Object, e As KeyEventArgs)
                                          If e.KeyCode = Keys.Enter Then fGrid.CommitEditCurCell()
                                          If e.KeyCode = Keys.Escape Then fGrid.CancelEditCurCell()
                                      End Sub
        End Sub

        Public ReadOnly Property Items As New iGDropDownListItemCollection
        Public ReadOnly Property SearchAsType As New iGSearchAsTypeSettings
        Public Property AutoWidth As Boolean = True
        Public Property MaxVisibleRowCount As Integer = 8

        Public Function GetDropDownControl(ByVal grid As iGrid, ByVal font As Font, ByVal interfaceType As Type) As Control Implements IiGDropDownControl.GetDropDownControl
            fGrid = grid
            fList.Font = font
            fList.Items.Clear()
            fList.Items.AddRange(Items.ToArray())
            Return fList
        End Function

        Public Function GetItemByText(ByVal text As String) As Object Implements IiGDropDownControl.GetItemByText
            Return Items.Find(Function(i) i.Text = text)
        End Function

        Public Function GetItemByValue(ByVal value As Object, ByVal firstByOrder As Boolean) As Object Implements IiGDropDownControl.GetItemByValue
            Return Items.Find(Function(i) Object.Equals(i.Value, value))
        End Function

        Public Function GetItemValue(ByVal item As Object) As Object Implements IiGDropDownControl.GetItemValue
            Return DirectCast(item, iGDropDownListItem).Value
        End Function

        Public Function GetItemImageIndex(ByVal item As Object) As Integer Implements IiGDropDownControl.GetItemImageIndex
            Return -1
        End Function

        Public Property SelectedItem As Object Implements IiGDropDownControl.SelectedItem
            Get
                Return fList.SelectedItem
            End Get
            Set(ByVal value As Object)
                fList.SelectedItem = value
            End Set
        End Property

        Public ReadOnly Property Width As Integer Implements IiGDropDownControl.Width
            Get
                Dim w = 100
                If AutoWidth Then
                    For Each i In Items
                        w = Math.Max(w, TextRenderer.MeasureText(i.Text, fList.Font).Width + SystemInformation.VerticalScrollBarWidth + 8)
                    Next
                End If
                Return w
            End Get
        End Property

        Public ReadOnly Property Height As Integer Implements IiGDropDownControl.Height
            Get
                Return Math.Max(1, Math.Min(Items.Count, MaxVisibleRowCount)) * fList.ItemHeight + 4
            End Get
        End Property

        Public ReadOnly Property CommitOnHide As Boolean Implements IiGDropDownControl.CommitOnHide
        Public ReadOnly Property AutoSubstitution As Boolean Implements IiGDropDownControl.AutoSubstitution
        Public ReadOnly Property CloseButton As Boolean Implements IiGDropDownControl.CloseButton
        Public ReadOnly Property HideColHdrDropDown As Boolean Implements IiGDropDownControl.HideColHdrDropDown
        Public ReadOnly Property Sizeable As Boolean Implements IiGDropDownControl.Sizeable
        Public ReadOnly Property ImageList As ImageList Implements IiGDropDownControl.ImageList
        Public ReadOnly Property Text As String Implements IiGDropDownControl.Text

        Public Sub OnHide() Implements IiGDropDownControl.OnHide
        End Sub
        Public Sub OnShow() Implements IiGDropDownControl.OnShow
        End Sub
        Public Sub OnShowing() Implements IiGDropDownControl.OnShowing
        End Sub
        Public Sub SetTextRenderingHint(ByVal textRenderingHint As Drawing.Text.TextRenderingHint) Implements IiGDropDownControl.SetTextRenderingHint
        End Sub
    End Class

End Namespace
