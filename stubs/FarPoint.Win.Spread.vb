' Stand-in for the FarPoint Spread control: only the members this program calls.
Imports PdfSharpCore.Drawing
Imports PdfSharpCore.Pdf

Namespace Global.FarPoint.Win.Spread
    Public Enum PdfWriteMode
        [New]
    End Enum

    Public Enum PrintOrientation
        Portrait
        Landscape
    End Enum

    Public Enum Centering
        None
        Horizontal
    End Enum

    Public Class PrintInfo
        Public PrintToPdf, BestFitWithSpan, UseMax, ShowBorder As Boolean
        Public PdfFileName As String
        Public PdfWriteMode As PdfWriteMode
        Public Orientation As PrintOrientation
        Public Centering As Centering
        Public PaperSize As System.Drawing.Printing.PaperSize
        Public ZoomFactor As Single = 1
    End Class

    Public Class SheetView
        Public PrintInfo As New PrintInfo()
        Friend Rows As New List(Of String())
    End Class

    Public Class FpSpread
        Inherits System.Windows.Forms.Control

        Public Sheets As New List(Of SheetView)
        Public ActiveSheet As SheetView

        Public Sub Open(fileName As String)
            Sheets = XDocument.Load(fileName).Root.<Sheet>.Select(Function(sheet) New SheetView With {.Rows = sheet.<Row>.Select(Function(r) r.<Cell>.Select(Function(c) c.Value).ToArray()).ToList()}).ToList()
        End Sub

        Public Sub SafePrint(spread As FpSpread, sheet As Integer)
            For Each view As SheetView In If(sheet = -1, spread.Sheets, {spread.Sheets(sheet)})
                ' This stub always saves a PDF and ignores PrintToPdf, PdfWriteMode,
                ' BestFitWithSpan, UseMax and ShowBorder, whereas FarPoint Spread prints to a
                ' printer when PrintToPdf is false.
                Dim info = view.PrintInfo, document As New PdfDocument(), page = document.AddPage()
                Dim paperWidth = info.PaperSize.Width * 0.72, paperHeight = info.PaperSize.Height * 0.72
                page.Width = If(info.Orientation = PrintOrientation.Landscape, Math.Max(paperWidth, paperHeight), Math.Min(paperWidth, paperHeight))
                page.Height = paperWidth + paperHeight - page.Width.Point
                Dim size = 10 * info.ZoomFactor, left = 36.0, font As New XFont("DejaVu Sans", size)
                If info.Centering = Centering.Horizontal Then left = (page.Width.Point - view.Rows.Max(Function(r) r.Length) * size * 10) / 2
                Using graphics = XGraphics.FromPdfPage(page)
                    For r = 0 To view.Rows.Count - 1
                        For c = 0 To view.Rows(r).Length - 1
                            graphics.DrawString(view.Rows(r)(c), font, XBrushes.Black, left + c * size * 10, 36 + r * size * 2)
                        Next
                    Next
                End Using
                document.Save(info.PdfFileName)
            Next
        End Sub
    End Class
End Namespace
