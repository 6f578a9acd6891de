' Stand-in for the ActiveReports PDF and Excel exports (DataDynamics.ActiveReports.Export),
' written from the program's calls. The PDF export writes one blank page for each page of the
' document, at its size; the Excel export writes an empty file.
Namespace DataDynamics.ActiveReports.Export.Pdf

    Public Class PdfExport
        ''' <summary>
        ''' Writes each page as an empty page sized in points (inches times 72), unlike
        ''' ActiveReports, which renders its content.
        ''' </summary>
        Public Sub Export(document As Global.DataDynamics.ActiveReports.Document.Document, filePath As String)
            Dim parts As New System.Collections.Generic.List(Of String)
            Dim kids As New System.Text.StringBuilder
            parts.Add("<< /Type /Catalog /Pages 2 0 R >>")
            parts.Add(Nothing)
            For Each page As Global.DataDynamics.ActiveReports.Document.Page In document.Pages
                kids.Append(parts.Count + 1).Append(" 0 R ")
                parts.Add(String.Format(System.Globalization.CultureInfo.InvariantCulture,
                    "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0:0.##} {1:0.##}] >>",
                    page.WidthInches * 72, page.HeightInches * 72))
            Next
            parts(1) = "<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & document.Pages.Count & " >>"
            Dim text As New System.Text.StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New System.Collections.Generic.List(Of Integer)
            For i As Integer = 0 To parts.Count - 1
                offsets.Add(text.Length)
                text.Append(i + 1).Append(" 0 obj" & vbLf).Append(parts(i)).Append(vbLf & "endobj" & vbLf)
            Next
            Dim xref As Integer = text.Length
            text.Append("xref" & vbLf & "0 ").Append(parts.Count + 1).Append(vbLf & "0000000000 65535 f " & vbLf)
            For Each offset As Integer In offsets
                text.Append(offset.ToString("0000000000")).Append(" 00000 n " & vbLf)
            Next
            text.Append("trailer" & vbLf & "<< /Size ").Append(parts.Count + 1).Append(" /Root 1 0 R >>" & vbLf)
            text.Append("startxref" & vbLf).Append(xref).Append(vbLf & "%%EOF" & vbLf)
            System.IO.File.WriteAllText(filePath, text.ToString(), System.Text.Encoding.ASCII)
        End Sub
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Export.Xls

    Public Class XlsExport
        Public Sub Export(document As Global.DataDynamics.ActiveReports.Document.Document, filePath As String)
            ' Writes an empty file, unlike ActiveReports, which writes the pages as a spreadsheet.
            System.IO.File.WriteAllBytes(filePath, New Byte() {})
        End Sub
    End Class

End Namespace
