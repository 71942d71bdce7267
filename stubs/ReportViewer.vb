' Stand-in for Microsoft.Reporting.WinForms (the ReportViewer report renderer), which no registry
' serves. It has only the members that fScoreList and fCertPrint use. It reads the report
' definition it is given (RDLC XML), checks the parameters and data sources against it, and shows
' what the program computed as plain text: the parameters, then each data source's rows.
' Render("PDF", ...) returns a small PDF document holding the same text; it does not lay out the
' report's items.
Imports System.Xml

Namespace Global.Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private m_LocalReport As New LocalReport
        Private txtReport As New TextBox

        Public Sub New()
            txtReport.Multiline = True
            txtReport.ReadOnly = True
            txtReport.ScrollBars = ScrollBars.Both
            txtReport.WordWrap = False
            txtReport.Font = New Font(FontFamily.GenericMonospace, 9)
            txtReport.Dock = DockStyle.Fill
            Controls.Add(txtReport)
            m_LocalReport.Viewer = Me
        End Sub

        Public ReadOnly Property LocalReport() As LocalReport
            Get
                Return m_LocalReport
            End Get
        End Property

        Friend Sub ShowText(ByVal sText As String)
            txtReport.Text = sText
            txtReport.Select(0, 0)
        End Sub

        ''' <summary>
        ''' Shown, the viewer processes its report; a report that cannot be processed shows its
        ''' errors in the viewer, as the renderer does.
        ''' </summary>
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Try
                m_LocalReport.Refresh()
            Catch ex As Exception
                Dim sErrors As String = ""
                While ex IsNot Nothing
                    sErrors &= ex.Message & vbCrLf
                    ex = ex.InnerException
                End While
                ShowText(sErrors)
            End Try
        End Sub
    End Class

    Public Class LocalReport
        Private m_DataSources As New List(Of ReportDataSource)
        Private m_Parameters As New List(Of ReportParameter)
        Private m_ReportPath As String = ""
        Private m_Definition As XmlDocument
        Friend Viewer As ReportViewer

        Public ReadOnly Property DataSources() As IList(Of ReportDataSource)
            Get
                Return m_DataSources
            End Get
        End Property

        ''' <summary>
        ''' Stored but never read: this stub draws no images, while the real LocalReport uses this
        ''' flag to decide whether images from external URLs may appear in the rendered report.
        ''' </summary>
        Public Property EnableExternalImages() As Boolean

        Public Property ReportPath() As String
            Get
                Return m_ReportPath
            End Get
            Set(ByVal value As String)
                m_ReportPath = value
                m_Definition = Nothing
            End Set
        End Property

        Public Sub LoadReportDefinition(ByVal reader As IO.TextReader)
            Dim xDoc As New XmlDocument
            xDoc.Load(reader)
            m_Definition = xDoc
        End Sub

        ''' <summary>
        ''' Loads the definition from ReportPath when none was given; a missing file or one that is
        ''' no report fails as the renderer does, with the cause as the inner exception.
        ''' </summary>
        Private Function Definition() As XmlDocument
            If m_Definition Is Nothing Then
                Try
                    If m_ReportPath = "" Then Throw New InvalidOperationException("The report definition has not been specified.")
                    Dim xDoc As New XmlDocument
                    xDoc.XmlResolver = Nothing
                    xDoc.Load(m_ReportPath)
                    m_Definition = xDoc
                Catch ex As Exception
                    Throw New LocalProcessingException("An error occurred during local report processing.", ex)
                End Try
            End If
            If m_Definition.DocumentElement Is Nothing OrElse m_Definition.DocumentElement.LocalName <> "Report" Then
                Throw New LocalProcessingException("An error occurred during local report processing.", New InvalidOperationException("The report definition is not valid."))
            End If
            Return m_Definition
        End Function

        Private Function DeclaredNames(ByVal sElement As String) As List(Of String)
            Dim names As New List(Of String)
            For Each xNode As XmlNode In Definition().GetElementsByTagName(sElement, Definition().DocumentElement.NamespaceURI)
                If xNode.Attributes("Name") IsNot Nothing Then names.Add(xNode.Attributes("Name").Value)
            Next
            Return names
        End Function

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            Dim declared As List(Of String) = DeclaredNames("ReportParameter")
            For Each p As ReportParameter In parameters
                If Not declared.Contains(p.Name) Then
                    Throw New LocalProcessingException("An error occurred during local report processing.", New ArgumentException("An attempt was made to set a report parameter '" & p.Name & "' that is not defined in this report."))
                End If
                m_Parameters.RemoveAll(Function(q) q.Name = p.Name)
                m_Parameters.Add(p)
            Next
        End Sub

        ''' <summary>
        ''' The body is empty here; the real LocalReport uses this call to run report expressions in
        ''' the caller's application domain with the evidence given, and this stub evaluates no
        ''' report expressions.
        ''' </summary>
        Public Sub ExecuteReportInCurrentAppDomain(ByVal reportEvidence As Security.Policy.Evidence)
        End Sub

        Public Sub Refresh()
            If Viewer IsNot Nothing Then Viewer.ShowText(String.Join(vbCrLf, ReportLines()))
        End Sub

        ''' <summary>
        ''' deviceInfo is ignored in this stub, whereas the real renderer reads page size, margins
        ''' and other output settings from that XML string; the real one also renders formats
        ''' besides PDF, such as Excel, Word and Image.
        ''' </summary>
        Public Function Render(ByVal format As String, ByVal deviceInfo As String, ByRef mimeType As String, ByRef encoding As String, ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            If Not String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("The rendering extension '" & format & "' is not supported.")
            End If
            Dim bytes As Byte() = PdfWriter.Write(ReportLines())
            mimeType = "application/pdf"
            encoding = Nothing
            fileNameExtension = "pdf"
            streams = New String() {}
            warnings = New Warning() {}
            Return bytes
        End Function

        ''' <summary>
        ''' The report as text: each parameter, then the rows of every data set that the definition
        ''' declares, taken from the data source of the same name.
        ''' </summary>
        Private Function ReportLines() As List(Of String)
            Dim lines As New List(Of String)
            lines.Add("Parameters")
            For Each p As ReportParameter In m_Parameters
                lines.Add("  " & p.Name & ": " & String.Join(", ", p.Values).Replace(vbCrLf, " "))
            Next
            For Each sDataSet As String In DeclaredNames("DataSet")
                Dim source As ReportDataSource = m_DataSources.Find(Function(d) d.Name = sDataSet)
                If source Is Nothing Then
                    Throw New LocalProcessingException("An error occurred during local report processing.", New InvalidOperationException("A data source instance has not been supplied for the data source '" & sDataSet & "'."))
                End If
                Dim dv As DataView = TryCast(source.Value, DataView)
                If dv Is Nothing Then dv = CType(source.Value, DataTable).DefaultView
                lines.Add("")
                lines.Add(sDataSet)
                Dim columns As New List(Of String)
                For Each dc As DataColumn In dv.Table.Columns
                    columns.Add(dc.ColumnName)
                Next
                lines.Add("  " & String.Join(" | ", columns))
                For Each drv As DataRowView In dv
                    Dim values As New List(Of String)
                    For Each dc As DataColumn In dv.Table.Columns
                        values.Add(drv(dc.ColumnName).ToString().Replace(vbCrLf, " "))
                    Next
                    lines.Add("  " & String.Join(" | ", values))
                Next
            Next
            Return lines
        End Function
    End Class

    Public Class ReportDataSource
        Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub
        Public Property Name() As String
        Public Property Value() As Object
    End Class

    Public Class ReportParameter
        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Values = New List(Of String) From {value}
        End Sub
        Public Property Name() As String
        Public Property Values() As List(Of String)
    End Class

    Public Class Warning
        Public Property Message() As String
    End Class

    Public Class LocalProcessingException
        Inherits Exception
        Public Sub New(ByVal message As String, ByVal innerException As Exception)
            MyBase.New(message, innerException)
        End Sub
    End Class

    ''' <summary>
    ''' Writes lines of text as a PDF document: Helvetica 9 pt on Letter pages, 60 lines a page.
    ''' </summary>
    Friend Class PdfWriter
        Public Shared Function Write(ByVal lines As List(Of String)) As Byte()
            Dim latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)
            Dim objects As New List(Of String)
            Dim pageCount As Integer = Math.Max(1, CInt(Math.Ceiling(lines.Count / 60)))
            ' Objects: 1 catalog, 2 page tree, 3 font, then a page and its content for each page.
            Dim kids As New List(Of String)
            For p As Integer = 0 To pageCount - 1
                kids.Add((4 + p * 2) & " 0 R")
            Next
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objects.Add("<< /Type /Pages /Kids [" & String.Join(" ", kids) & "] /Count " & pageCount & " >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            For p As Integer = 0 To pageCount - 1
                Dim content As New Text.StringBuilder("BT /F1 9 Tf 11 TL 36 756 Td" & vbLf)
                For i As Integer = p * 60 To Math.Min(lines.Count, (p + 1) * 60) - 1
                    content.Append("(" & lines(i).Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*" & vbLf)
                Next
                content.Append("ET")
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + p * 2) & " 0 R >>")
                objects.Add("<< /Length " & latin1.GetByteCount(content.ToString()) & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream")
            Next

            Dim pdf As New Text.StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i As Integer = 0 To objects.Count - 1
                offsets.Add(latin1.GetByteCount(pdf.ToString()))
                pdf.Append((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref As Integer = latin1.GetByteCount(pdf.ToString())
            pdf.Append("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each offset As Integer In offsets
                pdf.Append(offset.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            pdf.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            Return latin1.GetBytes(pdf.ToString())
        End Function
    End Class
End Namespace
