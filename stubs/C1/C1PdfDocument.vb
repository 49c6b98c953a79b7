' Stand-in for ComponentOne's PDF document, which can't be had here: only the members PBPrint calls.
' It keeps what is drawn on its one page and hands the writing of the PDF file on to PDFsharp.
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace C1Pdf

    Public Class C1PdfDocument
        Private ReadOnly pdf As New PdfDocument
        Private ReadOnly page As PdfPage = pdf.AddPage()

        ''' <summary>One letter-size page.</summary>
        Public Sub New()
            page.Size = PdfSharp.PageSize.Letter
        End Sub

        ''' <summary>The page in points.</summary>
        Public ReadOnly Property PageRectangle() As RectangleF
            Get
                Return New RectangleF(0, 0, CSng(page.Width.Point), CSng(page.Height.Point))
            End Get
        End Property

        ''' <summary>Draws the image scaled into rc, in points, keeping its proportions.</summary>
        Public Sub DrawImage(ByVal img As Image, ByVal rc As RectangleF)
            Dim scale As Double = Math.Min(rc.Width / img.Width, rc.Height / img.Height)
            Dim png As New MemoryStream
            img.Save(png, Imaging.ImageFormat.Png)
            png.Position = 0
            Using gfx As XGraphics = XGraphics.FromPdfPage(page, XGraphicsPdfPageOptions.Append)
                gfx.DrawImage(XImage.FromStream(png), rc.X, rc.Y, img.Width * scale, img.Height * scale)
            End Using
        End Sub

        Public Sub Save(ByVal fileName As String)
            pdf.Save(fileName)
        End Sub
    End Class

End Namespace
