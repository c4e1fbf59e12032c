Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents fpSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpread_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button1 As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.fpSpread = New FarPoint.Win.Spread.FpSpread
        Me.fpSpread_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Button1 = New System.Windows.Forms.Button
        Me.fpSpread.Sheets.Add(Me.fpSpread_Sheet1)
        Me.fpSpread.SetBounds(12, 12, 260, 200)
        Me.Button1.Location = New Point(12, 224)
        Me.Button1.Text = "Button1"
        Me.Controls.Add(Me.fpSpread)
        Me.Controls.Add(Me.Button1)
    End Sub

End Class
