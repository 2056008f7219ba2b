' Stand-in for the Crystal Reports engine and viewer, a renderer that does not exist off Windows.
' It is a plain stand-in: a template (.rpt) is the stand-in's own plain text form, read by Load:
'   [Section name]             a section; "[Section name suppressed]" starts hidden
'   Text Name = caption        a text object; "\n" in the caption is a line break
'   Picture Name               a picture object
'   Parameter Name             a parameter field
'   Details Col1, Col2, ...    where the data rows are listed, with these columns
'   # ...                      a comment
' The filled report is text: each shown section's text objects and the data rows. A page holds
' RowsPerPage data rows. It is exported as a PDF file of plain text pages in Courier, and printed
' as plain text; a line too long for the page is wrapped. Only the members the program calls are
' present.
Imports System.Drawing
Imports System.Drawing.Printing

Namespace CrystalDecisions.Shared
    Public Enum ExportFormatType
        PortableDocFormat = 5
    End Enum

    Public Class ReportPageRequestContext
    End Class
End Namespace

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportObject
        Public Property Name As String
        Public Property Height As Integer = 100
    End Class

    Public Class TextObject
        Inherits ReportObject
        Public Property Text As String = ""
    End Class

    Public Class PictureObject
        Inherits ReportObject
    End Class

    Public Class ReportObjects
        Friend ReadOnly List As New List(Of ReportObject)

        Default Public ReadOnly Property Item(ByVal name As String) As ReportObject
            Get
                Dim o As ReportObject = List.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If o Is Nothing Then Throw New IndexOutOfRangeException("Invalid report object name.")
                Return o
            End Get
        End Property
    End Class

    Public Class SectionFormat
        Public Property EnableSuppress As Boolean
    End Class

    Public Class Section
        Public ReadOnly Property SectionFormat As New SectionFormat
        Friend ReadOnly Objects As New List(Of ReportObject)
        Friend DetailColumns As String()
    End Class

    Public Class Sections
        Friend ReadOnly List As New List(Of Section)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                Return List(index)
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property ReportObjects As New ReportObjects
        Public ReadOnly Property Sections As New Sections
    End Class

    Public Class FormatEngine
        Private ReadOnly mReport As ReportDocument

        Friend Sub New(ByVal report As ReportDocument)
            mReport = report
        End Sub

        Public Function GetLastPageNumber(ByVal reqContext As CrystalDecisions.Shared.ReportPageRequestContext) As Integer
            Dim rows As Integer = If(mReport.Data Is Nothing, 0, mReport.Data.Rows.Count)
            Return Math.Max(1, CInt(Math.Ceiling(rows / ReportDocument.RowsPerPage)))
        End Function
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

    Public Class ReportDocument
        Public Const RowsPerPage As Integer = 15
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property FormatEngine As FormatEngine
        Friend Data As DataTable
        Private ReadOnly mParameters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Sub New()
            FormatEngine = New FormatEngine(Me)
        End Sub

        Public Sub Load(ByVal filename As String)
            Dim path As String = filename.Replace("\"c, IO.Path.DirectorySeparatorChar)
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("Load report failed.", filename)
            Dim section As Section = Nothing
            For Each raw As String In IO.File.ReadAllLines(path)
                Dim line As String = raw.Trim
                If line = "" OrElse line.StartsWith("#") Then Continue For
                If line.StartsWith("[") Then
                    Dim words As String() = line.Trim("["c, "]"c).Split(" "c)
                    section = New Section
                    section.SectionFormat.EnableSuppress = words.Contains("suppressed")
                    ReportDefinition.Sections.List.Add(section)
                    Continue For
                End If
                Dim kind As String = line.Split(" "c)(0)
                Dim rest As String = line.Substring(kind.Length).Trim
                Select Case kind
                    Case "Text"
                        Dim eq As Integer = rest.IndexOf("="c)
                        Add(section, New TextObject With {.Name = rest.Substring(0, eq).Trim, .Text = rest.Substring(eq + 1).Trim.Replace("\n", vbCrLf)})
                    Case "Picture"
                        Add(section, New PictureObject With {.Name = rest})
                    Case "Parameter"
                        mParameters(rest) = Nothing
                    Case "Details"
                        section.DetailColumns = rest.Split(","c).Select(Function(c) c.Trim).ToArray
                    Case Else
                        Throw New FormatException("Load report failed: " & raw)
                End Select
            Next
        End Sub

        Private Sub Add(ByVal section As Section, ByVal o As ReportObject)
            section.Objects.Add(o)
            ReportDefinition.ReportObjects.List.Add(o)
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataTable)
            Data = dataSet
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            If Not mParameters.ContainsKey(name) Then Throw New ArgumentException("Invalid parameter field name.", name)
            mParameters(name) = val
        End Sub

        ''' <summary>The filled report as text: each shown section's objects, then its data rows.</summary>
        Friend Function ToText() As String
            Dim sb As New System.Text.StringBuilder
            For Each s As Section In ReportDefinition.Sections.List
                If s.SectionFormat.EnableSuppress Then Continue For
                For Each o As ReportObject In s.Objects
                    If TypeOf o Is TextObject AndAlso CType(o, TextObject).Text <> "" Then sb.AppendLine(CType(o, TextObject).Text)
                    If TypeOf o Is PictureObject AndAlso o.Height > 0 AndAlso mParameters.ContainsKey("ImageURL") Then sb.AppendLine("[Logo: " & CStr(mParameters("ImageURL")) & "]")
                Next
                If s.DetailColumns IsNot Nothing AndAlso Data IsNot Nothing Then
                    sb.AppendLine(String.Join(" | ", s.DetailColumns))
                    For Each r As DataRow In Data.Rows
                        sb.AppendLine(String.Join(" | ", s.DetailColumns.Select(Function(c) r(c).ToString)))
                    Next
                End If
            Next
            Return sb.ToString
        End Function

        ''' <summary>The lines of the filled report, each longer than width characters wrapped, at a space where it has one.</summary>
        Friend Function TextLines(ByVal width As Integer) As List(Of String)
            Dim fitted As New List(Of String)
            For Each line As String In ToText().Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.None)
                While line.Length > width
                    Dim cut As Integer = line.LastIndexOf(" "c, width)
                    If cut <= 0 Then cut = width
                    fitted.Add(line.Substring(0, cut).TrimEnd)
                    line = line.Substring(cut).TrimStart
                End While
                fitted.Add(line)
            Next
            Return fitted
        End Function

        ''' <summary>Writes the filled report as a PDF file: A4 pages of Courier 9 pt text, 70 lines of 96 characters a page.</summary>
        Public Sub ExportToDisk(ByVal formatType As CrystalDecisions.Shared.ExportFormatType, ByVal fileName As String)
            Const LinesPerPage As Integer = 70
            Dim lines As List(Of String) = TextLines(96)
            Dim objects As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", "", "<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>"}
            Dim pages As New List(Of String)
            For first As Integer = 0 To lines.Count - 1 Step LinesPerPage
                ' Each ' operator moves down one 11 pt line and shows a string, from a 36 pt margin.
                Dim content As New System.Text.StringBuilder("BT /F1 9 Tf 11 TL 36 806 Td")
                For Each line As String In lines.Skip(first).Take(LinesPerPage)
                    ' A character beyond Latin-1 has no Courier glyph; \, ( and ) are escaped in a PDF string.
                    Dim shown As New String(line.Select(Function(c) If(AscW(c) > 255, "?"c, c)).ToArray)
                    content.Append(" (").Append(shown.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") '")
                Next
                content.Append(" ET")
                objects.Add("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content.ToString & vbLf & "endstream")
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & objects.Count & " 0 R >>")
                pages.Add(objects.Count & " 0 R")
            Next
            objects(1) = "<< /Type /Pages /Kids [" & String.Join(" ", pages) & "] /Count " & pages.Count & " >>"
            ' Every character is one byte in Latin-1, so the text's offsets are the file's.
            Dim pdf As New System.Text.StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i As Integer = 0 To objects.Count - 1
                offsets.Add(pdf.Length)
                pdf.Append(i + 1).Append(" 0 obj" & vbLf).Append(objects(i)).Append(vbLf & "endobj" & vbLf)
            Next
            Dim xref As Integer = pdf.Length
            pdf.Append("xref" & vbLf & "0 ").Append(objects.Count + 1).Append(vbLf & "0000000000 65535 f " & vbLf)
            For Each offset As Integer In offsets
                pdf.Append(offset.ToString("D10")).Append(" 00000 n " & vbLf)
            Next
            pdf.Append("trailer" & vbLf & "<< /Size ").Append(objects.Count + 1).Append(" /Root 1 0 R >>" & vbLf & "startxref" & vbLf).Append(xref).Append(vbLf & "%%EOF" & vbLf)
            IO.File.WriteAllBytes(fileName, System.Text.Encoding.GetEncoding("iso-8859-1").GetBytes(pdf.ToString))
        End Sub

        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim lines As List(Of String) = Nothing
            Dim nextLine As Integer = 0
            Using doc As New PrintDocument(), font As New Font(FontFamily.GenericMonospace, 9)
                doc.PrinterSettings.PrinterName = PrintOptions.PrinterName
                doc.PrinterSettings.Copies = CShort(nCopies)
                doc.PrinterSettings.Collate = collated
                AddHandler doc.PrintPage,
                    Sub(sender, e)
                        ' In points: Mono's printing places text in points whatever the page unit.
                        e.Graphics.PageUnit = GraphicsUnit.Point
                        Dim area As New RectangleF(e.MarginBounds.Left * 0.72F, e.MarginBounds.Top * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
                        ' As many characters a line as the margins' width holds.
                        If lines Is Nothing Then lines = TextLines(CInt(Math.Floor(area.Width * 100 / e.Graphics.MeasureString(New String("M"c, 100), font, PointF.Empty, StringFormat.GenericTypographic).Width)))
                        Dim lineHeight As Single = font.GetHeight(e.Graphics)
                        Dim y As Single = area.Top
                        While nextLine < lines.Count AndAlso y + lineHeight <= area.Bottom
                            e.Graphics.DrawString(lines(nextLine), font, Brushes.Black, area.Left, y)
                            y += lineHeight
                            nextLine += 1
                        End While
                        e.HasMorePages = nextLine < lines.Count
                    End Sub
                doc.Print()
            End Using
        End Sub
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    Public Enum ToolPanelViewType
        None = 0
    End Enum

    ''' <summary>The page area of the viewer: a tab holding the report's text.</summary>
    Public Class PageView
        Inherits Control
        Friend ReadOnly Tabs As New TabControl With {.Dock = DockStyle.Fill}
        Friend ReadOnly Page As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}

        Public Sub New()
            Dim tab As New TabPage("Main Report")
            tab.Controls.Add(Page)
            Tabs.TabPages.Add(tab)
            Controls.Add(Tabs)
        End Sub
    End Class

    Public Class CrystalReportViewer
        Inherits UserControl
        Private ReadOnly mPageView As New PageView With {.Dock = DockStyle.Fill}
        Private mReportSource As Object

        Public Sub New()
            Controls.Add(mPageView)
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Property DisplayStatusBar As Boolean
        Public Property ToolPanelView As ToolPanelViewType
        Public Property ShowGroupTreeButton As Boolean
        Public Property ShowCloseButton As Boolean
        Public Property ShowCopyButton As Boolean
        Public Property ShowGotoPageButton As Boolean
        Public Property ShowRefreshButton As Boolean
        Public Property ShowTextSearchButton As Boolean
        Public Property ShowZoomButton As Boolean
        Public Property ShowParameterPanelButton As Boolean
        Public Property ShowExportButton As Boolean

        Public Property ReportSource As Object
            Get
                Return mReportSource
            End Get
            Set(ByVal value As Object)
                mReportSource = value
                Refresh()
            End Set
        End Property

        Public Sub Zoom(ByVal ZoomLevel As Integer)
        End Sub

        ''' <summary>Shows the report as it is filled now.</summary>
        Public Overrides Sub Refresh()
            Dim report = TryCast(mReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            mPageView.Page.Text = If(report Is Nothing, "", report.ToText())
            MyBase.Refresh()
        End Sub
    End Class
End Namespace
