' Turns the salary-timesheet grid on the form frmalgastabelej1 into report records by handling the
' report's FetchData event in unbound mode. Each event call reads a block of five consecutive grid
' rows and copies them into one record: one employee name, five "Postenis" values, five values for
' each of the day columns "1" to "31", and five values each from columns "32" and "33". A Static
' row pointer moves forward one block per call, and the report ends when the pointer reaches the
' grid's row count. Any runtime error is handed to the shared Kluda procedure, and the report then
' stops.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class ardarbatabele1
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Each call fills one record from grid rows currentRow to currentRow+4. currentRow is Static,
    ''' so it keeps its value between calls on the same report instance and is set to 0 only once.
    ''' The end test checks only the block's first row, so rows +1 to +4 must also exist for a full
    ''' block to be read. For example, with 10 rows the first call reads rows 0 to 4 and sets
    ''' currentRow to 5. The second reads rows 5 to 9 and sets it to 10. The third finds 10 &gt;=
    ''' 10, sets EOF and adds no record. An empty grid ends the report on the first call. Day cells
    ''' whose text is "0" become a single space, so zeros print blank, but columns "32" and "33" are
    ''' copied as they are.
    ''' </summary>
    Private Sub aralgasar1_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
10:     On Error GoTo Kluda
21:     Static currentRow As Integer = 0
30:     eArgs.EOF = False
50:     If currentRow >= frmalgastabelej1.IGrid1.Rows.Count Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If
110:    Fields("Darbinieks").Value = frmalgastabelej1.IGrid1.Cells(currentRow, "Darbinieks").Text
120:    Fields("P0").Value = frmalgastabelej1.IGrid1.Cells(currentRow, "Postenis").Text
121:    Fields("P1").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 1, "Postenis").Text
122:    Fields("P2").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 2, "Postenis").Text
123:    Fields("P3").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 3, "Postenis").Text
124:    Fields("P4").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 4, "Postenis").Text
125:    Fields("D10").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "1").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "1").Text)
126:    Fields("D11").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "1").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "1").Text)
127:    Fields("D12").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "1").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "1").Text)
128:    Fields("D13").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "1").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "1").Text)
129:    Fields("D14").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "1").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "1").Text)
130:    Fields("D20").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "2").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "2").Text)
131:    Fields("D21").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "2").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "2").Text)
132:    Fields("D22").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "2").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "2").Text)
133:    Fields("D23").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "2").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "2").Text)
134:    Fields("D24").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "2").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "2").Text)
140:    Fields("D30").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "3").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "3").Text)
141:    Fields("D31").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "3").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "3").Text)
142:    Fields("D32").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "3").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "3").Text)
143:    Fields("D33").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "3").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "3").Text)
144:    Fields("D34").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "3").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "3").Text)
150:    Fields("D40").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "4").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "4").Text)
151:    Fields("D41").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "4").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "4").Text)
152:    Fields("D42").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "4").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "4").Text)
153:    Fields("D43").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "4").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "4").Text)
154:    Fields("D44").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "4").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "4").Text)
160:    Fields("D50").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "5").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "5").Text)
161:    Fields("D51").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "5").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "5").Text)
162:    Fields("D52").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "5").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "5").Text)
163:    Fields("D53").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "5").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "5").Text)
164:    Fields("D54").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "5").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "5").Text)
170:    Fields("D60").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "6").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "6").Text)
171:    Fields("D61").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "6").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "6").Text)
172:    Fields("D62").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "6").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "6").Text)
173:    Fields("D63").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "6").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "6").Text)
174:    Fields("D64").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "6").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "6").Text)
180:    Fields("D70").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "7").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "7").Text)
181:    Fields("D71").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "7").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "7").Text)
182:    Fields("D72").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "7").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "7").Text)
183:    Fields("D73").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "7").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "7").Text)
184:    Fields("D74").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "7").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "7").Text)
190:    Fields("D80").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "8").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "8").Text)
191:    Fields("D81").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "8").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "8").Text)
192:    Fields("D82").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "8").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "8").Text)
193:    Fields("D83").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "8").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "8").Text)
194:    Fields("D84").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "8").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "8").Text)
        'D9
200:    Fields("D90").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "9").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "9").Text)
201:    Fields("D91").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "9").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "9").Text)
202:    Fields("D92").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "9").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "9").Text)
203:    Fields("D93").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "9").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "9").Text)
204:    Fields("D94").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "9").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "9").Text)
        '10
210:    Fields("D100").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "10").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "10").Text)
211:    Fields("D101").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "10").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "10").Text)
212:    Fields("D102").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "10").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "10").Text)
213:    Fields("D103").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "10").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "10").Text)
214:    Fields("D104").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "10").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "10").Text)
        '11
220:    Fields("D110").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "11").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "11").Text)
221:    Fields("D111").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "11").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "11").Text)
222:    Fields("D112").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "11").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "11").Text)
223:    Fields("D113").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "11").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "11").Text)
224:    Fields("D114").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "11").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "11").Text)
        '12
230:    Fields("D120").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "12").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "12").Text)
231:    Fields("D121").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "12").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "12").Text)
232:    Fields("D122").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "12").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "12").Text)
233:    Fields("D123").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "12").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "12").Text)
234:    Fields("D124").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "12").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "12").Text)
        '13
235:    Fields("D130").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "13").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "13").Text)
236:    Fields("D131").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "13").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "13").Text)
237:    Fields("D132").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "13").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "13").Text)
238:    Fields("D133").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "13").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "13").Text)
239:    Fields("D134").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "13").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "13").Text)
        '14
240:    Fields("D140").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "14").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "14").Text)
241:    Fields("D141").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "14").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "14").Text)
242:    Fields("D142").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "14").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "14").Text)
243:    Fields("D143").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "14").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "14").Text)
244:    Fields("D144").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "14").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "14").Text)
        '15
245:    Fields("D150").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "15").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "15").Text)
246:    Fields("D151").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "15").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "15").Text)
247:    Fields("D152").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "15").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "15").Text)
248:    Fields("D153").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "15").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "15").Text)
249:    Fields("D154").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "15").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "15").Text)
        '16
250:    Fields("D160").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "16").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "16").Text)
251:    Fields("D161").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "16").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "16").Text)
252:    Fields("D162").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "16").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "16").Text)
253:    Fields("D163").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "16").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "16").Text)
254:    Fields("D164").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "16").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "16").Text)
        '17
260:    Fields("D170").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "17").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "17").Text)
261:    Fields("D171").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "17").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "17").Text)
262:    Fields("D172").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "17").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "17").Text)
263:    Fields("D173").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "17").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "17").Text)
264:    Fields("D174").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "17").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "17").Text)
        '18
270:    Fields("D180").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "18").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "18").Text)
271:    Fields("D181").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "18").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "18").Text)
272:    Fields("D182").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "18").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "18").Text)
273:    Fields("D183").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "18").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "18").Text)
274:    Fields("D184").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "18").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "18").Text)
        '19
280:    Fields("D190").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "19").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "19").Text)
281:    Fields("D191").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "19").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "19").Text)
282:    Fields("D192").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "19").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "19").Text)
283:    Fields("D193").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "19").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "19").Text)
284:    Fields("D194").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "19").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "19").Text)
        '20
290:    Fields("D200").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "20").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "20").Text)
291:    Fields("D201").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "20").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "20").Text)
292:    Fields("D202").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "20").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "20").Text)
293:    Fields("D203").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "20").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "20").Text)
294:    Fields("D204").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "20").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "20").Text)
        '21
300:    Fields("D210").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "21").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "21").Text)
301:    Fields("D211").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "21").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "21").Text)
302:    Fields("D212").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "21").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "21").Text)
303:    Fields("D213").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "21").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "21").Text)
304:    Fields("D214").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "21").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "21").Text)
        '22
310:    Fields("D220").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "22").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "22").Text)
311:    Fields("D221").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "22").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "22").Text)
312:    Fields("D222").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "22").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "22").Text)
313:    Fields("D223").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "22").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "22").Text)
314:    Fields("D224").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "22").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "22").Text)
        '23
320:    Fields("D230").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "23").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "23").Text)
321:    Fields("D231").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "23").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "23").Text)
322:    Fields("D232").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "23").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "23").Text)
323:    Fields("D233").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "23").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "23").Text)
324:    Fields("D234").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "23").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "23").Text)
        '24
330:    Fields("D240").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "24").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "24").Text)
331:    Fields("D241").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "24").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "24").Text)
332:    Fields("D242").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "24").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "24").Text)
333:    Fields("D243").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "24").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "24").Text)
334:    Fields("D244").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "24").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "24").Text)
        '25
340:    Fields("D250").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "25").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "25").Text)
341:    Fields("D251").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "25").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "25").Text)
342:    Fields("D252").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "25").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "25").Text)
343:    Fields("D253").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "25").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "25").Text)
344:    Fields("D254").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "25").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "25").Text)
        '26
350:    Fields("D260").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "26").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "26").Text)
351:    Fields("D261").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "26").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "26").Text)
352:    Fields("D262").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "26").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "26").Text)
353:    Fields("D263").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "26").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "26").Text)
354:    Fields("D264").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "26").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "26").Text)
        '27
360:    Fields("D270").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "27").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "27").Text)
361:    Fields("D271").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "27").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "27").Text)
362:    Fields("D272").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "27").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "27").Text)
363:    Fields("D273").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "27").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "27").Text)
364:    Fields("D274").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "27").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "27").Text)
        '28
370:    Fields("D280").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "28").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "28").Text)
371:    Fields("D281").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "28").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "28").Text)
372:    Fields("D282").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "28").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "28").Text)
373:    Fields("D283").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "28").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "28").Text)
374:    Fields("D284").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "28").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "28").Text)
        '29
380:    Fields("D290").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "29").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "29").Text)
381:    Fields("D291").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "29").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "29").Text)
382:    Fields("D292").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "29").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "29").Text)
383:    Fields("D293").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "29").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "29").Text)
384:    Fields("D294").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "29").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "29").Text)
        '30
390:    Fields("D300").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "30").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "30").Text)
391:    Fields("D301").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "30").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "30").Text)
392:    Fields("D302").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "30").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "30").Text)
393:    Fields("D303").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "30").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "30").Text)
394:    Fields("D304").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "30").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "30").Text)
        '31
400:    Fields("D310").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow, "31").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow, "31").Text)
401:    Fields("D311").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 1, "31").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 1, "31").Text)
402:    Fields("D312").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 2, "31").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 2, "31").Text)
403:    Fields("D313").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 3, "31").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 3, "31").Text)
404:    Fields("D314").Value = IIf(frmalgastabelej1.IGrid1.Cells(currentRow + 4, "31").Text = "0", " ", frmalgastabelej1.IGrid1.Cells(currentRow + 4, "31").Text)
        '32kopstrādātās stundas-skaitlis
500:    Fields("ST0").Value = frmalgastabelej1.IGrid1.Cells(currentRow, "32").Text
501:    Fields("ST1").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 1, "32").Text
502:    Fields("ST2").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 2, "32").Text
503:    Fields("ST3").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 3, "32").Text
504:    Fields("ST4").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 4, "32").Text
        '33virsstundas-skaitlis
510:    Fields("DI0").Value = frmalgastabelej1.IGrid1.Cells(currentRow, "33").Text
511:    Fields("DI1").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 1, "33").Text
512:    Fields("DI2").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 2, "33").Text
513:    Fields("DI3").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 3, "33").Text
514:    Fields("DI4").Value = frmalgastabelej1.IGrid1.Cells(currentRow + 4, "33").Text
1000:   currentRow += 5
9000:   Exit Sub
' The error path passes the literal module and procedure names, Erl(), and the Err details to the
' Kluda procedure, then clears the error. Erl() returns the numeric label of the last labelled
' line that ran, which is why every statement above carries a number, so an unlabelled new line
' would be reported under the label before it. Setting EOF to True here makes a failing call end
' the report instead of asking for more records.
Kluda:
9030:   Call Kluda("ardarbatabele1", "ardarbatabele1_FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
9060:   eArgs.EOF = True
    End Sub
End Class
