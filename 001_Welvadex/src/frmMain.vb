''' <summary>
''' The main MDI window: its caption is the program's version and its menu opens each top-level
''' screen through ParaditF.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As New MenuStrip
    Friend WithEvents mnuDatubaze As New ToolStripMenuItem("Datubāze")
    Friend WithEvents mnuDokumenti As New ToolStripMenuItem("Dokumenti")
    Friend WithEvents mnuAlgas As New ToolStripMenuItem("Algas")
    Friend WithEvents mnuPVN As New ToolStripMenuItem("PVN")
    Friend WithEvents mnuPamatlidzekli As New ToolStripMenuItem("Pamatlīdzekļi")
    Friend WithEvents mnuUzstadijumi As New ToolStripMenuItem("Uzstādījumi")

    Public Sub New()
        Me.Text = WelvadexVersija()
        Me.IsMdiContainer = True
        Me.ClientSize = New Size(logaPlatums, LogaAugstums)
        Me.StartPosition = FormStartPosition.CenterScreen
        MenuStrip1.Items.AddRange({mnuDatubaze, mnuDokumenti, mnuAlgas, mnuPVN, mnuPamatlidzekli, mnuUzstadijumi})
        mnuDatubaze.DropDownItems.Add("Iziet", Nothing, Sub() Close())
        Me.MainMenuStrip = MenuStrip1
        Me.Controls.Add(MenuStrip1)
    End Sub
End Class
