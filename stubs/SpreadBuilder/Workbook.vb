' Stand-in for GrapeCity.SpreadBuilder's Workbook, which Module1's XLS exports fill: a workbook of
' sheets of cells, saved as a plain Excel 2.1 (BIFF2) worksheet file with the Baltic code page.
Imports System.IO
Imports System.Text

Namespace GrapeCity.SpreadBuilder
    Public Class Workbook
        Public Property FileFormat As Integer
        ''' <summary>
        ''' Save never reads either flag, so the written file carries no workbook protection, unlike
        ''' the library's workbook, which applies it when these are set.
        ''' </summary>
        Public Property ProtectWorkBookStructure As Boolean
        Public Property ProtectWorkbookWindows As Boolean
        Public ReadOnly Property Sheets As New Sheets

        ''' <summary>Writes the first sheet; a BIFF2 file holds one worksheet.</summary>
        Public Sub Save(ByVal fileName As String)
            Dim enc As Encoding = Encoding.GetEncoding(1257)
            Using w As New BinaryWriter(File.Create(fileName))
                Rec(w, &H9, New Byte() {2, 0, &H10, 0})
                Rec(w, &H42, BitConverter.GetBytes(CShort(1257)))
                ' Only sheet 0 is written, and its Name is dropped; the library's workbook saves
                ' every sheet it holds.
                For Each kv In Sheets(0).Cells
                    Dim head As Byte() = {CByte(kv.Key.Item1 And &HFF), CByte(kv.Key.Item1 >> 8), CByte(kv.Key.Item2 And &HFF), CByte(kv.Key.Item2 >> 8), 0, 0, 0}
                    If TypeOf kv.Value.Value Is Double Then
                        Rec(w, &H3, head.Concat(BitConverter.GetBytes(CDbl(kv.Value.Value))).ToArray())
                    Else
                        Dim text As Byte() = enc.GetBytes(Left(CStr(kv.Value.Value), 255))
                        Rec(w, &H4, head.Concat({CByte(text.Length)}).Concat(text).ToArray())
                    End If
                Next
                Rec(w, &HA, New Byte() {})
            End Using
        End Sub

        Private Shared Sub Rec(ByVal w As BinaryWriter, ByVal id As Short, ByVal data As Byte())
            w.Write(id)
            w.Write(CShort(data.Length))
            w.Write(data)
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly list As New List(Of Worksheet)
        Public Sub AddNew()
            list.Add(New Worksheet)
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As Worksheet
            Get
                Return list(index)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public Property Name As String
        Friend ReadOnly Cells As New SortedDictionary(Of Tuple(Of Integer, Integer), Cell)
        Public Function Cell(ByVal row As Integer, ByVal col As Integer) As Cell
            Dim key = Tuple.Create(row, col)
            If Not Cells.ContainsKey(key) Then Cells(key) = New Cell
            Return Cells(key)
        End Function
    End Class

    Public Class Cell
        Friend Value As Object
        Public Sub SetValue(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class
End Namespace
