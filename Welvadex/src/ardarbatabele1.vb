' Declares the private drawing controls of a GrapeCity ActiveReports section report: straight
' lines, text boxes and a label. Each control is held in a WithEvents field of a partial class
' that derives from SectionReport. These declarations only reserve typed references, so every
' field stays Nothing until some code in the class assigns it a control. The base SectionReport
' then lays out and renders whatever controls the report places in its sections.
#Region "Usings"
Imports System.ComponentModel
#End Region

Partial Public Class ardarbatabele1
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Designer Fields"
    ''' <summary>
    ''' The fields are declared WithEvents so that any method of the class can subscribe to a
    ''' control's events through a Handles clause that names the field. Assigning a new control to
    ''' such a field detaches the handlers from the old control and attaches them to the new one.
    ''' Renaming a field therefore breaks every Handles clause and every other reference that still
    ''' uses the old name.
    ''' </summary>
    Private WithEvents Line133 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line134 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' A section report text box shows a value that is either set from code or taken from a bound
    ''' data field each time its section is processed, while a line draws a fixed rule. Reading Text
    ''' or setting any property through one of these fields before a control has been assigned to it
    ''' raises a NullReferenceException.
    ''' </summary>
    Private WithEvents TextBox103 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line135 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line136 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line137 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox104 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox105 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox106 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox107 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox108 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox109 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox110 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox111 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox112 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox113 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox114 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox115 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox116 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox117 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox118 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox119 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox120 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox121 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox122 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox123 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox124 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox125 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox126 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox127 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox128 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox129 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox130 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox131 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox132 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox133 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox134 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The order of these declarations decides neither the position nor the drawing order of the
    ''' controls. Placement comes from each control's own location and size within its section once
    ''' the control exists, so reordering the fields changes nothing at run time.
    ''' </summary>
    Private WithEvents Line138 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line139 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line140 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line141 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox135 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line142 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line143 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line144 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line145 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line146 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line148 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line149 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line150 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line151 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line152 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line153 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line154 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line155 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line156 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line157 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line158 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line159 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line160 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line161 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Because the fields are Private, only code inside this class can reach these controls, and
    ''' that includes every partial declaration of the class. Other classes can change what the
    ''' report shows only through members the class itself exposes.
    ''' </summary>
    Private WithEvents TextBox136 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line162 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line163 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line164 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line165 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line166 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line167 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox137 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line168 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line169 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line170 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox138 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The label is the only control of its kind declared here. Unlike the text boxes, it suits
    ''' fixed caption text rather than values that change from record to record.
    ''' </summary>
    Private WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
#End Region
End Class
