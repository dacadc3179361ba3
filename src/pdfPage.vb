Public Class pdfPage
    Inherits iTextSharp.text.pdf.PdfPageEventHelper

    'This class inherits from PdfPageEventHelper which allows you to
    'write text or tables on every page as a header or footer

    'The footer object
    Protected ReadOnly Property footer As iTextSharp.text.Font
        Get
            'Define the font and colour of the text in the footer
            Dim normal_color As iTextSharp.text.BaseColor = New iTextSharp.text.BaseColor(128, 128, 128)
            ' A new font is built on every call.
            Return iTextSharp.text.FontFactory.GetFont("Arial", 9, iTextSharp.text.Font.NORMAL, normal_color)
        End Get
    End Property

    Protected _showPageCount As Boolean
    Public Property showPageCount As Boolean
        Get
            Return _showPageCount
        End Get
        Set(value As Boolean)
            _showPageCount = value
        End Set
    End Property
    Public Sub New()

    End Sub

    'Write the header in the OnStartPage event
    'This could also be changed to just use a static, non-dynamic image
    Public Overrides Sub OnStartPage(writer As iTextSharp.text.pdf.PdfWriter, doc As iTextSharp.text.Document)
        'Convert the static header to a table, and add the logo to the top right corner
        Dim PdfTable As New iTextSharp.text.pdf.PdfPTable(1)
        ' WriteSelectedRows needs TotalWidth set first. The table spans the full page from x = 0,
        ' so cell padding supplies the side margins.
        PdfTable.TotalWidth = doc.PageSize.Width

        ' The logo is reloaded on every page, and its bitmap released once copied. Transparent
        ' pixels are filled with white.
        Dim logoBitmap = My.Resources.Resources.MiviRaLogo
        Dim logo As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(logoBitmap, iTextSharp.text.BaseColor.WHITE)
        logoBitmap.Dispose()

        ' The logo is drawn at a quarter of its native size.
        logo.ScalePercent(25)
        Dim cell = New iTextSharp.text.pdf.PdfPCell(logo)
        ' Right-aligned, which puts the logo in the top right corner.
        cell.HorizontalAlignment = iTextSharp.text.Element.ALIGN_RIGHT
        cell.PaddingRight = 25
        cell.PaddingTop = 10
        cell.Border = iTextSharp.text.Rectangle.NO_BORDER
        PdfTable.AddCell(cell)

        'Relative positioning
        PdfTable.WriteSelectedRows(0, -1, 0.0F, doc.PageSize.Height - 10.0F, writer.DirectContent)

    End Sub

    'Write the footer in the OnEndPage event
    Public Overrides Sub OnEndPage(writer As iTextSharp.text.pdf.PdfWriter, doc As iTextSharp.text.Document)
        ' The two columns get equal widths by default.
        Dim PdfTable As New iTextSharp.text.pdf.PdfPTable(2)
        PdfTable.TotalWidth = doc.PageSize.Width
        PdfTable.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER

        'Create a paragraph with program name and user
        Dim paragraph As New iTextSharp.text.Paragraph("MiviRa Blast Resistant Window Anchor Design v1.0" & Environment.NewLine, footer)
        paragraph.Add("Anchor Design Output Report" & Environment.NewLine)
        ' The timestamp is taken each time a page ends, so pages of one report can show different
        ' minutes. "f" gives the long date with short time in the current culture.
        paragraph.Add("Created: " & Date.Now.ToString("f") & " by  " & Environment.UserName)

        'Add program name and user on the left
        Dim cell = New iTextSharp.text.pdf.PdfPCell(paragraph)
        cell.Border = iTextSharp.text.Rectangle.NO_BORDER
        cell.PaddingLeft = 30
        ' The top of the table sits 10 points above the bottom margin. This padding adds space
        ' below the text.
        cell.PaddingBottom = 30
        PdfTable.AddCell(cell)

        'Add the page number
        paragraph = New iTextSharp.text.Paragraph("Page " & doc.PageNumber, footer)
        'Create a cell and add teh page number, align so it is right aligned on the page
        cell = New iTextSharp.text.pdf.PdfPCell(paragraph)
        cell.HorizontalAlignment = iTextSharp.text.Element.ALIGN_RIGHT
        cell.Border = iTextSharp.text.Rectangle.NO_BORDER
        cell.PaddingRight = 30
        PdfTable.AddCell(cell)

        'Write table in footer position based on the bottom margin of the document
        PdfTable.WriteSelectedRows(0, -1, 0.0F, doc.BottomMargin + 10.0F, writer.DirectContent)
    End Sub
End Class
