' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.Support (the VB6 compatibility library), which
' Mono does not have at run time: Format with VB6's case-free date letters, and the per-item data
' (ItemData) of list and combo boxes.
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Module Support
        Private ReadOnly itemData As New ConditionalWeakTable(Of Control, Dictionary(Of Object, Integer))

        ''' <summary>VB6 Format: as Strings.Format, but VB6 takes Y and D in any case for dates.</summary>
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If TypeOf Expression Is Date Then Style = Style.Replace("Y"c, "y"c).Replace("D"c, "d"c)
            Return Strings.Format(Expression, Style)
        End Function

        ''' <summary>Keeps a number with an item, as VB6's ItemData; it follows the item, not its index.</summary>
        Public Sub SetItemData(ByVal ctl As Control, ByVal index As Integer, ByVal data As Integer)
            itemData.GetValue(ctl, Function(c) New Dictionary(Of Object, Integer)(New SameItem))(Items(ctl)(index)) = data
        End Sub

        Public Function GetItemData(ByVal ctl As Control, ByVal index As Integer) As Integer
            Dim d As Dictionary(Of Object, Integer) = Nothing
            Dim value As Integer
            If index >= 0 AndAlso itemData.TryGetValue(ctl, d) AndAlso d.TryGetValue(Items(ctl)(index), value) Then Return value
            Return 0
        End Function

        Private Function Items(ByVal ctl As Control) As IList
            If TypeOf ctl Is ComboBox Then Return DirectCast(ctl, ComboBox).Items
            Return DirectCast(ctl, ListBox).Items
        End Function
    End Module

    ''' <summary>Two items are one only when they are the same object, so equal texts keep their own data.</summary>
    Friend Class SameItem
        Implements IEqualityComparer(Of Object)
        Public Overloads Function Equals(x As Object, y As Object) As Boolean Implements IEqualityComparer(Of Object).Equals
            Return x Is y
        End Function
        Public Overloads Function GetHashCode(obj As Object) As Integer Implements IEqualityComparer(Of Object).GetHashCode
            Return RuntimeHelpers.GetHashCode(obj)
        End Function
    End Class
End Namespace
