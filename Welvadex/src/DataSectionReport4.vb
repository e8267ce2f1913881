' Sets up a partial ActiveReports section report whose layout is built by InitializeComponent,
' with disposal left to the base report.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility.VB6
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports VistaDB
Imports VistaDB.DDA

Partial Public Class DataSectionReport4
	Inherits GrapeCity.ActiveReports.SectionReport

	Public Sub New()
		' The base report must exist before InitializeComponent adds its sections.
		MyBase.New()
		InitializeComponent()
	End Sub

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
		End If
		MyBase.Dispose(disposing)
	End Sub
End Class
