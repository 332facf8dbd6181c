''' <summary>
''' Scenarios for the main diary window. Each Fact makes a fresh copy, seeds rows, runs one Shared
''' Sub of this class in a child process, then checks the child's output and the rows it left. The
''' Shared Subs run in the child on the driver thread. They find the window with Main, drive it with
''' Click, TypeInto, Scroll and Raise, and print the lines the Fact looks for. Passes only proves
''' that the child ended cleanly.
''' </summary>
Public Class MainWindowTests
    ''' <summary>
    ''' Inserts the entries with keys 1, 2, ... and dates at 9:30 on 1, 2, ... January 2020, so
    ''' ("first", "second") gives key 2 dated Thursday 2 January. More than 31 entries would make an
    ''' invalid date and throw.
    ''' </summary>
    Public Shared Sub Seed(ByVal dir As String, ByVal ParamArray entries() As String)
        For i = 0 To entries.Length - 1
            Sql(dir, "INSERT INTO Entries (PrimaryKey, DateTime, Entry) VALUES (?, ?, ?)", i + 1, New Date(2020, 1, i + 1, 9, 30, 0), entries(i))
        Next
    End Sub

    Public Shared Function Stored(ByVal dir As String) As String()
        Return Sql(dir, "SELECT Entry FROM Entries ORDER BY PrimaryKey").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray
    End Function

    Public Shared Sub Passes(ByVal result As (ExitCode As Integer, Output As String))
        ' The child's exit code must be 0 and no FAILED: line may appear; the harness prints that
        ' line when a scenario or a clicked handler throws. The whole output becomes the failure
        ' message.
        Assert.True(result.ExitCode = 0 AndAlso Not result.Output.Contains("FAILED:"), result.Output)
    End Sub

    Public Shared Function Main() As Form
        ' Waits up to 20 s for the main window to be shown; a timeout throws and fails the
        ' scenario.
        Return WaitFor("frmViewAndAdd")
    End Function

    Private Shared Function Shown(ByVal main As Form) As String
        Return OnUI(main, Function() main.Controls("EntryTextBox").Text & "|" & main.Controls("LabelDateTime").Text)
    End Function

    ' Prints what the main window shows, entry by entry, then exits.
    Public Shared Sub ListEntries()
        Dim main = MainWindowTests.Main()
        ' The first line carries the opacity, the background size and the white text pixels on
        ' butWriteNew, which OptionsTests match after changing settings.
        Console.WriteLine(OnUI(main, Function() "opacity: " & main.Opacity & " background: " & main.BackgroundImage.Size.ToString) & " text pixels: " & WhitePixels(main.Controls("butWriteNew")))
        For i = 0 To Count(main) - 1
            Scroll(main, i)
            Console.WriteLine("entry: " & Shown(main))
        Next
        Click(main, "btnExit")
    End Sub

    ' How many white pixels (a button's text) a user sees on the control, waiting up to 5 s for them to be drawn.
    Private Shared Function WhitePixels(ByVal control As Control) As Integer
        Dim box = OnUI(control.FindForm, Function() control.RectangleToScreen(control.ClientRectangle))
        Dim white As Integer
        Using shot As New Bitmap(box.Width, box.Height), screen = Graphics.FromImage(shot)
            ' Up to 50 captures 100 ms apart make the 5 s. The loop stops at the first capture
            ' with any white pixel; otherwise it returns the last count, which may be 0.
            For i = 1 To 50
                screen.CopyFromScreen(box.Location, Point.Empty, box.Size)
                ' Pixel p sits at column p Mod Width and row p \ Width, so with a width of 100, p
                ' = 250 is (50, 2); brightness above 0.9 counts as white.
                white = Enumerable.Range(0, box.Width * box.Height).Count(Function(p) shot.GetPixel(p Mod box.Width, p \ box.Width).GetBrightness > 0.9)
                If white > 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
        End Using
        Return white
    End Function

    ' How many entries the scroll bar moves through.
    Private Shared Function Count(ByVal main As Form) As Integer
        ' The bar runs from 0 to Maximum with one position per entry, so two entries give Maximum
        ' 1 and a count of 2.
        Return OnUI(main, Function() CType(main.Controls("HScrollBarEntries"), HScrollBar).Maximum + 1)
    End Function

    Public Shared Sub Scroll(ByVal main As Form, ByVal value As Integer)
        OnUI(main, Function()
                       Dim bar = CType(main.Controls("HScrollBarEntries"), HScrollBar)
                       bar.Value = value
                       ' Setting Value raises ValueChanged but not Scroll, so the Scroll that a
                       ' user's drag would send is raised as well.
                       Raise(bar, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, value))
                       Return True
                   End Function)
    End Sub

    <Fact>
    Public Sub StartShowsTheShapedWindowWithEntriesAndBackground()
        Dim dir = NewCopy()
        Seed(dir, "first", "second")
        Passes(Run(dir, GetType(MainWindowTests), NameOf(Start)))
    End Sub
    Public Shared Sub Start()
        Dim main = MainWindowTests.Main()
        OnUI(main, Function()
                       Assert.Equal(FormBorderStyle.None, main.FormBorderStyle)
                       Assert.NotNull(main.Region)
                       Assert.NotNull(main.BackgroundImage)
                       Assert.Equal(0.9, main.Opacity, 2)
                       Assert.Equal(1, CType(main.Controls("HScrollBarEntries"), HScrollBar).Maximum)
                       Return True
                   End Function)
        Assert.Equal("first|Wednesday January 01, 2020 -9:30 AM", Shown(main))
        Click(main, "btnExit")
    End Sub

    <Fact>
    Public Sub RightPasswordOpensTheDiaryAndWrongOneEndsIt()
        Dim dir = NewCopy()
        ' The stored password is the hash code of "secret" as text. The harness writes these
        ' settings before the program starts, in both runs.
        Dim settings = {"PasswordRequired=True", "Password=" & "secret".GetHashCode}
        Passes(Run(dir, GetType(MainWindowTests), NameOf(RightPassword), settings))
        Dim wrong = Run(dir, GetType(MainWindowTests), NameOf(WrongPassword), settings)
        Passes(wrong)
        Assert.Contains("The password doesn't match...", wrong.Output)
        Assert.DoesNotContain("main window", wrong.Output)
    End Sub
    Public Shared Sub RightPassword()
        Answer("OK", "secret")
        Click(Main(), "btnExit")
    End Sub
    Public Shared Sub WrongPassword()
        ' Types a wrong password, then acknowledges the mismatch message. The program then ends,
        ' so Main never finds the window and "main window" is never printed.
        Answer("OK", "guess")
        Answer("OK")
        Main()
        Console.WriteLine("main window")
    End Sub

    <Fact>
    Public Sub NoDatabaseSaysSoAndEnds()
        Dim dir = NewCopy()
        ' A zero-byte diary.mdb must bring up the message asking the user to check the database
        ' install.
        File.WriteAllBytes(Path.Combine(dir, "diary.mdb"), {})
        Dim result = Run(dir, GetType(MainWindowTests), NameOf(NoDatabase))
        Passes(result)
        Assert.Contains("Please check to make you have installed the Personal Diary database.", result.Output)
    End Sub
    Public Shared Sub NoDatabase()
        Answer("OK")
        Main()
        Console.WriteLine("main window")
    End Sub

    <Fact>
    Public Sub ScrollBarBrowsesEntriesAndDate()
        Dim dir = NewCopy()
        Seed(dir, "first", "second", "third")
        Dim result = Run(dir, GetType(MainWindowTests), NameOf(ListEntries))
        Passes(result)
        Assert.Contains("entry: second|Thursday January 02, 2020 -9:30 AM", result.Output)
        Assert.Contains("entry: third|Friday January 03, 2020 -9:30 AM", result.Output)
    End Sub

    <Fact>
    Public Sub WrittenEntryIsSavedAndShownAfterRestart()
        Dim dir = NewCopy()
        Seed(dir, "first")
        Passes(Run(dir, GetType(MainWindowTests), NameOf(WriteAndSave)))
        Dim row = Sql(dir, "SELECT PrimaryKey, DateTime, Entry FROM Entries WHERE Entry = ?", "written today, changed").Rows(0)
        ' The new entry follows the seeded key 1, and its date is the save time, within the last
        ' five minutes.
        Assert.Equal(2, CInt(row(0)))
        Assert.InRange(CDate(row(1)), Now.AddMinutes(-5), Now)
        ' A second run shows the entry with its stored date, formatted the way the window formats
        ' it.
        Assert.Contains("entry: written today, changed|" & CDate(row(1)).ToString("dddd MMMM dd, yyyy -h:mm tt"), Run(dir, GetType(MainWindowTests), NameOf(ListEntries)).Output)
    End Sub
    Public Shared Sub WriteAndSave()
        Dim main = MainWindowTests.Main()
        ' Writes and saves a new entry, then edits that same entry and saves again. The Fact looks
        ' the row up by the changed text and expects key 2.
        Click(main, "butWriteNew")
        TypeInto(main, "EntryTextBox", "written today")
        Click(main, "butSaveChanges")
        Click(main, "butEditMode")
        TypeInto(main, "EntryTextBox", "written today, changed")
        Click(main, "butSaveChanges")
        Click(main, "btnExit")
    End Sub

    <Fact>
    Public Sub EditedEntryIsSaved()
        Dim dir = NewCopy()
        Seed(dir, "first", "second")
        Passes(Run(dir, GetType(MainWindowTests), NameOf(EditAndSave)))
        Assert.Equal({"first", "second, edited"}, Stored(dir))
    End Sub
    Public Shared Sub EditAndSave()
        Dim main = MainWindowTests.Main()
        ' Goes to the second entry. Edit mode is left again before saving, so the typed text must
        ' survive leaving edit mode.
        Scroll(main, 1)
        Click(main, "butEditMode")
        TypeInto(main, "EntryTextBox", "second, edited")
        Click(main, "butEditMode")
        Click(main, "butSaveChanges")
        Click(main, "btnExit")
    End Sub

    <Fact>
    Public Sub ErasedEntryIsGoneAfterSave()
        Dim dir = NewCopy()
        Seed(dir, "first", "second")
        Dim result = Run(dir, GetType(MainWindowTests), NameOf(EraseAndSave))
        Passes(result)
        Assert.Contains("Would you like to remove this entry?", result.Output)
        Assert.Equal({"second"}, Stored(dir))
    End Sub
    Public Shared Sub EraseAndSave()
        Dim main = MainWindowTests.Main()
        ' No keeps the first entry; Yes erases it, and the save stores that. The next Yes erases
        ' second without a save, and an erase with nothing left must not fail. No to the exit
        ' question discards that unsaved erase, so only second remains.
        Click(main, "butErase")
        Answer("No")
        Click(main, "butErase")
        Answer("Yes")
        Click(main, "butSaveChanges")
        Click(main, "butErase")
        Answer("Yes")
        Click(main, "butErase") ' with no entry left
        Answer("Yes")
        Click(main, "btnExit")
        Answer("No")
    End Sub

    <Fact>
    Public Sub SearchFiltersByWordAndClearSearchShowsAll()
        Dim dir = NewCopy()
        ' apple matches both an apple pie and Apple tree, so the search ignores case. nana matches
        ' bananas from inside the word. Clearing brings back all 3.
        Seed(dir, "an apple pie", "bananas", "Apple tree")
        Dim result = Run(dir, GetType(MainWindowTests), NameOf(SearchAndClear))
        Passes(result)
        Assert.Contains("after Enter: 2", result.Output)
        Assert.Contains("after button: 1", result.Output)
        Assert.Contains("after clear: 3", result.Output)
    End Sub
    Public Shared Sub SearchAndClear()
        Dim main = MainWindowTests.Main()
        TypeInto(main, "txtSearch", "apple")
        OnUI(main, Function()
                       Raise(main.Controls("txtSearch"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
                       Return True
                   End Function)
        Threading.Thread.Sleep(300)
        Console.WriteLine("after Enter: " & Count(main))
        TypeInto(main, "txtSearch", "nana")
        Click(main, "butSearch")
        Console.WriteLine("after button: " & Count(main))
        Click(main, "butClearSearch")
        Console.WriteLine("after clear: " & Count(main))
        Click(main, "btnExit")
    End Sub

    <Fact>
    Public Sub SearchIsRefusedWhileChangesAreUnsaved()
        Dim dir = NewCopy()
        Seed(dir, "apple", "pear")
        Dim result = Run(dir, GetType(MainWindowTests), NameOf(SearchUnsaved))
        Passes(result)
        Assert.Contains("Before using the search feature, please save the changes.", result.Output)
        Assert.Contains("entries: 3", result.Output)
    End Sub
    Public Shared Sub SearchUnsaved()
        Dim main = MainWindowTests.Main()
        Click(main, "butWriteNew")
        TypeInto(main, "txtSearch", "apple")
        Click(main, "butSearch")
        Answer("OK")
        ' WriteNew added a third, unsaved entry; the count staying at 3 shows that the search did
        ' not filter.
        Console.WriteLine("entries: " & Count(main))
        Click(main, "btnExit")
        Answer("No")
    End Sub

    <Fact>
    Public Sub EscWithUnsavedChangesAsksAndSaves()
        Dim dir = NewCopy()
        Dim result = Run(dir, GetType(MainWindowTests), NameOf(EscAndSave))
        Passes(result)
        Assert.Contains("Would you like to save the changes made during this session?", result.Output)
        Assert.Equal({"kept on exit"}, Stored(dir))
    End Sub
    Public Shared Sub EscAndSave()
        Dim main = MainWindowTests.Main()
        Click(main, "butWriteNew")
        TypeInto(main, "EntryTextBox", "kept on exit")
        ' BeginInvoke is used because the key opens a modal question, and a blocking Invoke would
        ' not return until that question is answered. Answering Yes saves, and the program ends
        ' without btnExit.
        main.BeginInvoke(New Action(Sub() Raise(main, "ProcessDialogKey", Keys.Escape)))
        Answer("Yes")
    End Sub

    <Fact>
    Public Sub EntryBoxGrowsWithItsTextAndBodyDragsTheWindow()
        Dim dir = NewCopy()
        Seed(dir, "first")
        Passes(Run(dir, GetType(MainWindowTests), NameOf(GrowAndDrag)))
    End Sub
    Public Shared Sub GrowAndDrag()
        Dim main = MainWindowTests.Main()
        Click(main, "butEditMode")
        ' Width stays 550 while height follows the text: 100, 300 and 600 characters give heights
        ' of 100, 200 and 500.
        For Each pair In {(100, 100), (300, 200), (600, 500)}
            TypeInto(main, "EntryTextBox", New String("a"c, pair.Item1))
            Threading.Thread.Sleep(500) ' as a typist's pace: X confirms one resize before the next
            Assert.Equal(New Size(550, pair.Item2), OnUI(main, Function() main.Controls("EntryTextBox").Size))
        Next
        Dim moved = OnUI(main, Function()
                                   Dim start = main.Location
                                   ' A left drag on the body from (300, 600) to (340, 620) must
                                   ' move the window by (40, 20).
                                   Raise(main, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 300, 600, 0))
                                   Raise(main, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 1, 340, 620, 0))
                                   Raise(main, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 340, 620, 0))
                                   Return main.Location - New Size(start)
                               End Function)
        Assert.Equal(New Point(40, 20), moved)
        Click(main, "btnExit")
        ' The typed text is unsaved, so exit asks first; No ends without saving.
        Answer("No")
    End Sub
End Class
