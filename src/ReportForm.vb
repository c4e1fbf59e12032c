Namespace Fendetix.PRINETRA.EP.CloseContactReport.Service.Report
    Public Class ReportForm
        Inherits System.Windows.Forms.Form

        Friend fpSpread As New FarPoint.Win.Spread.FpSpread()

        Public Sub New()
            ' Adding the spread to Controls makes the form its parent, so disposing the form
            ' disposes it.
            Controls.Add(fpSpread)
        End Sub
    End Class
End Namespace
