' Stand-in for GrapeCity ActiveReports (a report engine that no registry serves here): the PDF
' export, which writes the rendered document through PDFsharp with a Japanese font of the machine.
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace Export.Pdf.Section

    Public Class PdfExport
        Inherits System.ComponentModel.Component

        Private Const FONT_FILE As String = "ipag.ttf"
        Private Const FONT_SIZE As Double = 8

        Public Sub Export(ByVal document As GrapeCity.ActiveReports.Document.SectionDocument, ByVal fileName As String)
            If GlobalFontSettings.FontResolver Is Nothing Then
                GlobalFontSettings.FontResolver = New MachineFontResolver()
            End If
            Dim font As New XFont(FONT_FILE, FONT_SIZE)
            Using pdf As New PdfDocument()
                For Each items As List(Of GrapeCity.ActiveReports.Document.TextItem) In document.Pages
                    Dim page As PdfPage = pdf.AddPage()
                    page.Width = XUnit.FromInch(GrapeCity.ActiveReports.Document.SectionDocument.PageWidth)
                    page.Height = XUnit.FromInch(GrapeCity.ActiveReports.Document.SectionDocument.PageHeight)
                    Using gfx As XGraphics = XGraphics.FromPdfPage(page)
                        For Each item As GrapeCity.ActiveReports.Document.TextItem In items
                            ' Each text item is drawn in one fixed 8-point font whatever its
                            ' control's own font, and nothing but text is drawn, while the
                            ' ActiveReports exporter renders each control with its own font, lines
                            ' included.
                            gfx.DrawString(item.Text, font, XBrushes.Black, item.Left * 72, item.Top * 72 + FONT_SIZE)
                        Next
                    End Using
                Next
                pdf.Save(fileName)
            End Using
        End Sub

        ''' <summary>Gives every typeface the machine's IPA Gothic font (Debian's fonts-ipafont).</summary>
        Private Class MachineFontResolver
            Implements IFontResolver

            Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
                Return New FontResolverInfo(FONT_FILE)
            End Function

            Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
                Dim files As String() = System.IO.Directory.GetFiles("/usr/share/fonts", faceName, System.IO.SearchOption.AllDirectories)
                Return System.IO.File.ReadAllBytes(files(0))
            End Function
        End Class

    End Class

End Namespace
