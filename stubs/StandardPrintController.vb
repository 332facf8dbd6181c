' Stand-in for System.Drawing.Printing.StandardPrintController, compiled only off Windows: Mono's print Graphics
' draws each 1/100 inch as one point, so a printed page came out 100/72 too large and lost what lay past the
' paper's edge. This class in the root namespace takes precedence over the System.Drawing.Printing import and
' scales each page's Graphics by 72/100, so the page matches the preview.
Friend Class StandardPrintController
    Inherits System.Drawing.Printing.StandardPrintController

    Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
        Dim page As Graphics = MyBase.OnStartPage(document, e)
        page.ResetTransform() 'Mono hands every page the same Graphics: the scale must not compound
        page.ScaleTransform(0.72F, 0.72F)
        Return page
    End Function
End Class
