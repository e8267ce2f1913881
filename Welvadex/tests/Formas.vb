Imports TenTec.Windows.iGridLib

''' <summary>Drives the forms as a user does: their handlers, their grids, their showing and closing.</summary>
Friend Module Formas
    ''' <summary>Runs a form's own event handler by name, as its control's event would.</summary>
    Friend Sub Nospiest(ByVal Forma As Form, ByVal Apstradatajs As String)
        Forma.GetType().GetMethod(Apstradatajs, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(Forma, {Forma, EventArgs.Empty})
    End Sub

    ''' <summary>Types a text into a cell (its column by index or key) as a user does: begin the edit, type, press Enter.</summary>
    Friend Sub Ierakstit(ByVal Grid As iGrid, ByVal Rinda As Integer, ByVal Kolonna As Object, ByVal Teksts As String)
        Dim Skats = DirectCast(Grid.Controls(0), DataGridView)
        Skats.CurrentCell = Skats(Grid.Cols(Kolonna).Index, Rinda)
        Assert.True(Skats.BeginEdit(True))
        Skats.EditingControl.Text = Teksts
        Skats.EndEdit()
    End Sub

    ''' <summary>Shows the form as the program does, as a child of a shown MDI window (a new one where it has none; its Load sizes it to it).</summary>
    Friend Function Paradit(Of T As Form)(ByVal frm As T) As T
        If frm.MdiParent Is Nothing Then
            Dim Galvenais As New Form With {.IsMdiContainer = True, .ClientSize = New Size(1200, 800)}
            Galvenais.Show()
            frm.MdiParent = Galvenais
        End If
        frm.Show()
        Return frm
    End Function

    ''' <summary>Closes every open form but frmMain, so that the next test gets new ones.</summary>
    Friend Sub AizvertFormas()
        For Each frm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot Global.Welvadex.My.MyProject.Forms.frmMain).ToList()
            If Not frm.IsDisposed Then frm.Close()
        Next
    End Sub
End Module

''' <summary>
''' Tests of the screens that open in frmMain from its menu: a fresh database with its first
''' administrator logged in, and frmMain shown (it shows its MDI children only while it is shown; its
''' first showing logs in). Dispose closes the screens and the previews and hides frmMain again.
''' </summary>
Public MustInherit Class GalvenaLogaTests
    Implements IDisposable

    Friend Shared ReadOnly Formas As Global.Welvadex.My.MyProject.MyForms = Global.Welvadex.My.MyProject.Forms

    Public Sub New()
        TestaDatubaze.Pieslegt()
        Using New Dialogi("OK", TestaDatubaze.AdminEpasts, TestaDatubaze.AdminParole)
            Formas.frmMain.Show()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        AizvertFormas()
        Formas.frmMain.Hide()
    End Sub

    ''' <summary>Opens a screen from frmMain's Algas menu.</summary>
    Protected Shared Sub Izvelne(ByVal Izvele As String)
        Formas.frmMain.mnuAlgas.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = Izvele).PerformClick()
    End Sub

    ''' <summary>An employee: a client of Tips 3.</summary>
    Protected Shared Function Darbinieks(ByVal Uzvards As String, ByVal Vards As String) As Integer
        Return AddKlients("Tests", -1, 3, 0, Uzvards, Vards, "LV", "", "", "", "", "", "", "", "", "", "", "")
    End Function

    ''' <summary>The grid's rows, each row's cell texts joined by "|".</summary>
    Protected Shared Function Rindas(ByVal Grid As iGrid) As String()
        Return Enumerable.Range(0, Grid.Rows.Count).Select(Function(r) String.Join("|", Enumerable.Range(0, Grid.Cols.Count).Select(Function(k) Grid.Cells(r, k).Text))).ToArray()
    End Function
End Class
