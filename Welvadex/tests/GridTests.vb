Imports TenTec.Windows.iGridLib

''' <summary>The grid's jobs: text templates kept in Atslega, and a multi-column drop-down list in a grid.</summary>
Public Class GridTests

    <Fact>
    Public Sub TekstuSagatvesGlabajasAtslegaUnNolasas()
        ' Jauna gives the path of a new database file; the Finally deletes that file even when an
        ' assertion fails.
        Dim fails = TestaDatubaze.Jauna()
        Try
            Using frm As New frmtekstusagatves
                frm.Show()
                ' The combo picks which set of templates the grid shows, and each row is saved
                ' under its own Atslega key: row 3 of list 2 is read back at 95 as
                ' txt-izdevier-doknos3, row 0 of list 4 as txt-rekins-apmaksasnot0.
                frm.Combo1.SelectedIndex = 2
                Ierakstit(frm.IGrid1, 3, 0, "Kases čeks")
                Ierakstit(frm.IGrid1, 4, 0, "Rēķins")
                ' Typing an empty text over Rēķins checks that clearing a cell is saved too; it
                ' reads back as an empty value at 101.
                Ierakstit(frm.IGrid1, 4, 0, "")
                frm.Combo1.SelectedIndex = 4
                Ierakstit(frm.IGrid1, 0, 0, "30 dienu laikā")
            End Using
            Assert.Equal("Kases čeks", GetAtslega("txt-izdevier-doknos3"))
            Assert.Equal("30 dienu laikā", GetAtslega("txt-rekins-apmaksasnot0"))
            ' A second form is used, so the values checked here come from Atslega and not from the
            ' first form's grid.
            Using frm As New frmtekstusagatves
                frm.Show()
                frm.Combo1.SelectedIndex = 2
                Assert.Equal("Kases čeks", frm.IGrid1.Cells(3, 0).Value)
                Assert.Equal("", frm.IGrid1.Cells(4, 0).Value)
                frm.Combo1.SelectedIndex = 4
                Assert.Equal("30 dienu laikā", frm.IGrid1.Cells(0, 0).Value)
            End Using
        Finally
            IO.File.Delete(fails)
        End Try
    End Sub

    <Fact>
    Public Sub DaudzkolonnuSarakstsIeliekIzveletoVertibu()
        Dim saraksts As New iGMultiColDropDownList
        ' The asserts at the end expect the cell's Value to come from the Kods column and its Text
        ' from the Piezīmes column.
        saraksts.AddCol("Kods", True, False)
        saraksts.AddCol("Piezīmes", False, True)
        saraksts.AddRow("0", "0-Piezīmes")
        saraksts.AddRow("11", "11-Pieņemts darbā")
        saraksts.AddRow("21", "21-Darba ņēmēja statusa zaudēšana")
        Using frm As New Form, grid As New iGrid With {.Dock = DockStyle.Fill}
            frm.Controls.Add(grid)
            grid.Cols.Add("1", "Statuss").CellStyle.DropDownControl = saraksts
            grid.Rows.Add()
            frm.Show()
            Dim view = DirectCast(grid.Controls(0), DataGridView)
            view.CurrentCell = view(0, 0)
            ' Beginning the edit opens the list as the cell's editor, which is why it is visible
            ' at 128.
            view.BeginEdit(True)
            ' The list shown by the grid; a mouse press on its third row picks that item.
            Dim saraksta = DirectCast(DirectCast(saraksts, IiGDropDownControl).GetDropDownControl(grid, grid.Font, Nothing), iGrid)
            Assert.True(saraksta.Visible)
            Dim nospiest = GetType(DataGridView).GetMethod("OnCellMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' OnCellMouseDown is protected, so it is called by reflection; column 1 and row 2 are
            ' the third item, 21.
            nospiest.Invoke(saraksta.Controls(0), {New DataGridViewCellMouseEventArgs(1, 2, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
            Assert.Equal("21", grid.Cells(0, 0).Value)
            Assert.Equal("21-Darba ņēmēja statusa zaudēšana", grid.Cells(0, 0).Text)
        End Using
    End Sub

End Class
