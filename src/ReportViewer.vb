''' <summary>
''' Shows one diary entry in a print preview and lets the user print it or save it as a text file.
''' Load reads the row whose key is in Tag, then keeps that entry's formatted date and its text.
''' Every print run, whether preview or printer, starts at BeginPrint, which joins the date and text
''' into textToPrint. PrintPage then uses that text up page by page.
''' </summary>
Public Class ReportViewer
    Private entryDate As String
    Private entryText As String
    Private textToPrint As String
    Private printFont As New Font("Georgia", 11.0!)
    'GenericTypographic's settings in a format of its own: under Mono, a DateTimePicker once shown changes the shared GenericTypographic to NoWrap
    Private printFormat As New StringFormat(StringFormatFlags.FitBlackBox Or StringFormatFlags.LineLimit Or StringFormatFlags.NoClip) With {.Trimming = StringTrimming.None}

    Private Sub ReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.EntriesTableAdapter.Fill(Me.DiaryDataSet.Entries)
        ' With no row for the key in Tag, theEntry is Nothing and the next line throws.
        Dim theEntry As diaryDataSet.EntriesRow = Me.DiaryDataSet.Entries.FindByPrimaryKey(Me.Tag)
        ' For 1 January 2020 at 9:30 this gives Wednesday January 01, 2020 -9:30 AM.
        entryDate = theEntry.DateTime.ToString("dddd MMMM dd, yyyy -h:mm tt")
        entryText = theEntry.Entry
        PrintPreviewControl1.InvalidatePreview()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' This is rebuilt on each run because PrintPage cuts it down to nothing; without it, a
        ' print after the preview would get an empty page.
        textToPrint = entryDate & vbNewLine & vbNewLine & entryText
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim charactersOnPage As Integer
        Dim linesPerPage As Integer
        e.Graphics.MeasureString(textToPrint, printFont, e.MarginBounds.Size, printFormat, charactersOnPage, linesPerPage)
        e.Graphics.DrawString(textToPrint, printFont, Brushes.Black, e.MarginBounds, printFormat)
        ' Only what did not fit is kept: if 3000 of 5000 characters were drawn, 2000 are left for
        ' the next page.
        textToPrint = textToPrint.Substring(charactersOnPage)
        e.HasMorePages = textToPrint.Length > 0
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrintController = New StandardPrintController 'the preview leaves its own controller behind
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            System.IO.File.WriteAllText(SaveFileDialog1.FileName, entryDate & vbNewLine & entryText)
        End If
    End Sub
End Class
