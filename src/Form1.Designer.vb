Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents fpSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpread_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
