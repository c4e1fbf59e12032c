' Writes a batch of PDF files from one saved spreadsheet. Each pass builds a report form, borrows
' its spreadsheet control into this form's field, loads aaaa.xml from the startup folder, sets
' landscape A4 print options on the active sheet, then prints to a numbered PDF and closes the
' form.
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Both bounds are inclusive, so 501 files are written, named 0.pdf through 500.pdf.
        For fileNumber As Integer = 0 To 500
            Dim s As New WindowsApplication1.Fendetix.PRINETRA.EP.CloseContactReport.Service.Report.ReportForm
            s.Show()
            s.Hide()
            fpSpread = s.fpSpread
            Dim path As String = Windows.Forms.Application.StartupPath & "\aaaa.xml"
            fpSpread.Open(path)
            fpSpread.Sheets.Remove(fpSpread_Sheet1)
            ' After the removal, index 0 is whichever sheet then comes first.
            fpSpread.ActiveSheet = fpSpread.Sheets(0)

            Dim info As PrintInfo = New PrintInfo
            info.PrintToPdf = True
            info.PdfFileName = Windows.Forms.Application.StartupPath & "\" & fileNumber.ToString & ".pdf"
            info.BestFitWithSpan = True
            info.PdfWriteMode = PdfWriteMode.[New]
            info.Orientation = PrintOrientation.Landscape
            info.UseMax = True
            info.Centering = Centering.Horizontal
            ' Sizes are in hundredths of an inch, so this is 11.69 by 8.26 inches.
            info.PaperSize = New Printing.PaperSize("A4", 1169, 826)
            info.ShowBorder = False
            info.ZoomFactor = 0.9F
            fpSpread.ActiveSheet.PrintInfo = info
            fpSpread.SafePrint(fpSpread, -1)
            s.Close()
        Next
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
