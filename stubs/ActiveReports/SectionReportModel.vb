' Stand-in for the report library's section model (GrapeCity.ActiveReports.SectionReportModel):
' the sections and the printable controls that the report designers create, with the members
' that the program's reports set. Positions and sizes are in inches.
Imports System.ComponentModel
Imports System.Drawing

Namespace GrapeCity.ActiveReports.SectionReportModel

    Public Enum SummaryType
        None
        GrandTotal
        SubTotal
        PageCount
    End Enum

    ''' <summary>
    ''' Only None and All are defined here; the library's SummaryRunning also has Group, which
    ''' restarts a running total at each group.
    ''' </summary>
    Public Enum SummaryRunning
        None
        All
    End Enum

    ''' <summary>
    ''' Only Sum, Avg and Count are defined here; the library's SummaryFunc also has others, such as
    ''' Min and Max.
    ''' </summary>
    Public Enum SummaryFunc
        Sum
        Avg
        Count
    End Enum

    Public Enum PictureAlignment
        Center
    End Enum

    Public Enum SizeModes
        Clip
    End Enum

    ''' <summary>The four sides of a control's frame.</summary>
    Public Class Border
        Public Property TopStyle As BorderLineStyle
        Public Property LeftStyle As BorderLineStyle
        Public Property BottomStyle As BorderLineStyle
        Public Property RightStyle As BorderLineStyle
        Public Property TopColor As Color = Color.Black
        Public Property LeftColor As Color = Color.Black
        Public Property BottomColor As Color = Color.Black
        Public Property RightColor As Color = Color.Black
    End Class

    ''' <summary>A control placed on a section.</summary>
    Public MustInherit Class ARControl
        Implements ISupportInitialize

        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As Boolean = True

        Public Property Location As PointF
            Get
                Return New PointF(Left, Top)
            End Get
            Set(value As PointF)
                Left = value.X : Top = value.Y
            End Set
        End Property

        Public Property Size As SizeF
            Get
                Return New SizeF(Width, Height)
            End Get
            Set(value As SizeF)
                Width = value.Width : Height = value.Height
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>What Label, TextBox and ReportInfo share: a text with a style and a frame.</summary>
    Public MustInherit Class TextControl
        Inherits ARControl

        Public Property Text As String = ""
        Public Property Style As String = ""
        Public Property DataField As String = ""
        Public Property Border As New Border
        Public Property Font As Global.GrapeCity.ActiveReports.Document.Drawing.Font
        Public Property ForeColor As Color = Color.Black
        Public Property Alignment As Global.GrapeCity.ActiveReports.Document.Section.TextAlignment
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property MultiLine As Boolean = True
    End Class

    Public Class Label
        Inherits TextControl

        Public Property Angle As Integer
        Public Property HyperLink As String
    End Class

    Public Class TextBox
        Inherits TextControl

        Public Property OutputFormat As String
        Public Property SummaryType As SummaryType
        Public Property SummaryRunning As SummaryRunning
        Public Property SummaryFunc As SummaryFunc
    End Class

    ''' <summary>Page numbers: FormatString holds {PageNumber} and {PageCount}.</summary>
    Public Class ReportInfo
        Inherits TextControl

        Public Property FormatString As String = "{PageNumber}"
        Public Property SummaryRunning As SummaryRunning
    End Class

    Public Class Line
        Inherits ARControl

        Public Property X1 As Single
        Public Property Y1 As Single
        Public Property X2 As Single
        Public Property Y2 As Single
        Public Property LineWeight As Single = 1
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class Shape
        Inherits ARControl

        Public Property BackColor As Color = Color.Transparent
        Public Property LineColor As Color = Color.Black
        Public Property RoundingRadius As Global.GrapeCity.ActiveReports.Controls.CornersRadius
    End Class

    ''' <summary>Starts a new page where it stands.</summary>
    Public Class PageBreak
        Inherits ARControl
    End Class

    Public Class ControlCollection
        Inherits Collections.ObjectModel.Collection(Of ARControl)

        Public Sub AddRange(controls As ARControl())
            For Each c In controls
                Add(c)
            Next
        End Sub
    End Class

    ''' <summary>A band of the report; its controls are laid out relative to its top.</summary>
    Public MustInherit Class Section
        Inherits Component

        Public Property Name As String
        Public Property Height As Single
        Public Property Visible As Boolean = True
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property KeepTogether As Boolean
        Public ReadOnly Property Controls As New ControlCollection
    End Class

    Public Class Detail
        Inherits Section

        Public Property ColumnSpacing As Single
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class ReportHeader
        Inherits Section
    End Class

    Public Class ReportFooter
        Inherits Section
    End Class

    ''' <summary>A group starts where the value of the field that DataField names changes.</summary>
    Public Class GroupHeader
        Inherits Section

        Public Property DataField As String = ""
    End Class

    Public Class GroupFooter
        Inherits Section
    End Class

End Namespace
