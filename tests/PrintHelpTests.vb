Imports Diary.Tests.MainWindowTests

Public Class PrintHelpTests
    <Fact>
    Public Sub PrintSendsDateAndTextOverPages()
        Dim dir = NewCopy()
        Dim words = Enumerable.Range(1, 1200).Select(Function(i) "w" & i).ToArray
        Seed(dir, String.Join(" ", words))
        Dim pdfs = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim started = Date.Now.AddSeconds(-1)
        ' Runs PrintEntry through Run with the seeded copy; Passes checks the outcome before the
        ' PDF is looked for.
        Passes(Run(dir, GetType(PrintHelpTests), NameOf(PrintEntry)))
        Dim pdf As String = Nothing
        ' Polls up to 60 times, 500 ms apart (about 30 s), for a PDF in ~/PDF written after
        ' started; started is one second early so a file stamped within the same second still
        ' counts.
        For i = 1 To 60
            pdf = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs, "*.pdf").FirstOrDefault(Function(f) File.GetLastWriteTime(f) > started), Nothing)
            If pdf IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(pdf)
        Threading.Thread.Sleep(1000)
        Dim tool = Function(name As String, args As String) System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(name, args) With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd
        Dim text = tool("pdftotext", """" & pdf & """ -")
        Assert.Contains("Wednesday January 01, 2020 -9:30 AM", text)
        ' Every word from w1 to w1200 must appear among the whitespace-split tokens; Except leaves
        ' only the missing ones.
        Assert.Empty(words.Except(text.Split()))
        ' Each page's first line lies at the 1-inch top margin (72 pt), as in the preview.
        Dim tops = Regex.Matches(tool("pdftotext", "-bbox """ & pdf & """ -"), "<page.*\s*<word xMin=""[\d.]+"" yMin=""(\d+)").Cast(Of Match).Select(Function(m) CInt(m.Groups(1).Value)).ToList
        ' Each match is one page's first word, so a count of 2 or more shows the 1200 words
        ' spilled over several pages.
        Assert.InRange(tops.Count, 2, 9)
        Assert.All(tops, Sub(top) Assert.InRange(top, 72, 76))
        File.Delete(pdf)
    End Sub
    Public Shared Sub PrintEntry()
        Dim main = MainWindowTests.Main()
        Click(main, "butEditMode")
        Click(main, "butEditMode")
        Click(main, "btnPrint")
        Click(WaitFor("ReportViewer"), "btnPrint")
        Answer("OK")
        ' Exits with code 0 once the print dialog has been answered.
        Environment.Exit(0)
    End Sub

    <Fact>
    Public Sub ExportWritesDateAndText()
        Dim dir = NewCopy()
        Seed(dir, "first", "second entry")
        Passes(Run(dir, GetType(PrintHelpTests), NameOf(ExportEntry)))
        ' Scrolling by one selects the second seeded entry, so the export shows the day after the
        ' print test's date, followed by that entry's text.
        Assert.Equal("Thursday January 02, 2020 -9:30 AM" & vbNewLine & "second entry", File.ReadAllText(Path.Combine(dir, "home", "entry.txt")))
    End Sub
    Public Shared Sub ExportEntry()
        Dim main = MainWindowTests.Main()
        Scroll(main, 1)
        Click(main, "btnPrint")
        Click(WaitFor("ReportViewer"), "btnExport")
        ' The test reads entry.txt from dir/home, so this relies on HOME pointing there during the
        ' run.
        Answer("Save", Path.Combine(Environment.GetEnvironmentVariable("HOME"), "entry.txt"))
        Environment.Exit(0)
    End Sub

    <Fact>
    Public Sub HelpHandsTheShippedPageToTheBrowser()
        Dim dir = NewCopy()
        Dim browser = Path.Combine(dir, "browser.sh")
        ' The script writes its first argument, the address the app opens, into opened.txt.
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & Path.Combine(dir, "opened.txt") & """" & vbLf)
        System.Diagnostics.Process.Start("chmod", "+x " & browser).WaitForExit()
        ' Setting BROWSER routes the help launch to the script; it is cleared after the run.
        Environment.SetEnvironmentVariable("BROWSER", browser)
        Passes(Run(dir, GetType(PrintHelpTests), NameOf(OpenHelp)))
        Environment.SetEnvironmentVariable("BROWSER", Nothing)
        Assert.Equal(Path.Combine(dir, "help", "index.htm"), File.ReadAllText(Path.Combine(dir, "opened.txt")).Trim)
    End Sub
    Public Shared Sub OpenHelp()
        Click(MainWindowTests.Main(), "btnHelp")
        ' Waits up to 50 × 200 ms for opened.txt in the working directory, so the script can
        ' finish before the process exits.
        For i = 1 To 50
            If File.Exists("opened.txt") Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Environment.Exit(0)
    End Sub
End Class
