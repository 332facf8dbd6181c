' Stand-in for System.Diagnostics.Process.Start(document), compiled only off Windows: Mono's Process.Start
' does not hand a document to the desktop. This class in the root namespace takes precedence over the
' System.Diagnostics import and hands the file to xdg-open, which opens the browser that BROWSER names.
Friend Class Process
    Public Shared Sub Start(ByVal fileName As String)
        System.Diagnostics.Process.Start("xdg-open", """" & fileName & """")
    End Sub
End Class
