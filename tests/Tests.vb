Imports UglyToad.PdfPig

Module Tests
    Function Main() As Integer
        Dim form As New WindowsApplication1.Form1(), folder = Windows.Forms.Application.StartupPath, failed = 0
        form.Show()
        form.Button1.PerformClick()
        ' Both PDFs are opened from the startup folder, so Button1's click must write them there.
        For Each name In {"/0.pdf", "/500.pdf"}
            Dim page = PdfDocument.Open(folder & name).GetPage(1)
            Console.WriteLine($"{name}: {page.Width} x {page.Height}, {page.Text}")
            ' A page passes only if it is A4, not taller than wide, and its text equals the root
            ' text of aaaa.xml.
            If page.Size <> Content.PageSize.A4 Or page.Height > page.Width Or page.Text <> XDocument.Load(folder & "/aaaa.xml").Root.Value Then failed = 1
        Next
        Console.WriteLine($"{1 - failed} passed, {failed} failed")
        Return failed
    End Function
End Module
