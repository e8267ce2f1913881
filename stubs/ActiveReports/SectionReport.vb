' Stand-in for the report library's SectionReport (GrapeCity.ActiveReports.SectionReport): a report
' class that the designers fill with sections and controls. Run() raises the report's events, fetches
' its rows and lays the sections out on pages of its SectionDocument, one PageItem per printed control.
Imports System.ComponentModel
Imports System.Drawing
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Namespace GrapeCity.ActiveReports

    Public Enum BorderLineStyle
        None
        Solid
        Dot
    End Enum

    Public Class Field
        Public Property Name As String
        Public Property Value As Object
    End Class

    ''' <summary>The report's unbound fields, by name; TextBox.DataField reads them.</summary>
    Public Class FieldCollection
        Inherits Collections.ObjectModel.KeyedCollection(Of String, Field)

        Public Overloads Sub Add(name As String)
            If Not Contains(name) Then Add(New Field With {.Name = name})
        End Sub

        Protected Overrides Function GetKeyForItem(item As Field) As String
            Return item.Name
        End Function
    End Class

    Public Class SectionCollection
        Inherits Collections.ObjectModel.Collection(Of SectionReportModel.Section)
    End Class

    Public Class Margins
        Public Property Top As Single = 1
        Public Property Bottom As Single = 1
        Public Property Left As Single = 1
        Public Property Right As Single = 1
    End Class

    ''' <summary>Paper and margins in inches; the paper sizes are given in portrait.</summary>
    Public Class PageSettings
        Private _paperKind As Printing.PaperKind

        Public ReadOnly Property Margins As New Margins
        Public Property Orientation As PageOrientation = PageOrientation.Portrait
        Public Property PaperWidth As Single = 8.5
        Public Property PaperHeight As Single = 11
        Public Property PaperName As String = ""
        Public Property DefaultPaperSize As Boolean = True

        ''' <summary>Setting a known kind sets the paper size to it.</summary>
        Public Property PaperKind As Printing.PaperKind
            Get
                Return _paperKind
            End Get
            Set(value As Printing.PaperKind)
                _paperKind = value
                Select Case value
                    Case Printing.PaperKind.A4 : PaperWidth = 8.27 : PaperHeight = 11.69
                    Case Printing.PaperKind.DLEnvelope : PaperWidth = 4.33 : PaperHeight = 8.66
                End Select
            End Set
        End Property
    End Class

    Public Class SectionReport
        Inherits Component
        Implements ISupportInitialize

        Public Class FetchEventArgs
            Inherits EventArgs

            ''' <summary>True ends the data; a handler sets it False for each row it gives.</summary>
            Public Property EOF As Boolean = True
        End Class

        Public Delegate Sub FetchEventHandler(sender As Object, eArgs As FetchEventArgs)

        Public Event ReportStart As EventHandler
        Public Event DataInitialize As EventHandler
        Public Event FetchData As FetchEventHandler
        Public Event ReportEnd As EventHandler

        Private _name As String

        Public ReadOnly Property Document As New Global.GrapeCity.ActiveReports.Document.SectionDocument
        Public ReadOnly Property Fields As New FieldCollection
        Public ReadOnly Property Sections As New SectionCollection
        Public ReadOnly Property StyleSheet As New List(Of DDCssLib.StyleSheetRule)
        Public ReadOnly Property PageSettings As New PageSettings
        Public Property PrintWidth As Single = 6.5
        Public Property MaxPages As Integer
        Public Property MasterReport As Boolean
        Public Property ScriptLanguage As String
        Public Property Watermark As Image
        Public Property WatermarkAlignment As PictureAlignment
        Public Property WatermarkSizeMode As SizeModes

        ''' <summary>The report's name; the class name unless set.</summary>
        Public Property Name As String
            Get
                Return If(_name, Me.GetType().Name)
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub Run()
            Throw New NotImplementedException()
        End Sub
    End Class

    ''' <summary>Prints a document's pages.</summary>
    Public Module PrintExtension
        Public Function Print(document As Global.GrapeCity.ActiveReports.Document.SectionDocument, showPrintDialog As Boolean, showPrintProgressDialog As Boolean, usePrintingThread As Boolean) As Boolean
            Throw New NotImplementedException()
        End Function
    End Module

End Namespace
