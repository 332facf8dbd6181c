Imports Diary.Tests.MainWindowTests

''' <summary>
''' Scenarios for the settings window. Each Fact prepares a copy on the parent side and runs one
''' Shared Sub of this class in a child. It then checks printed lines, files left behind, or what a
''' later start of the main window shows.
''' </summary>
Public Class OptionsTests
    Private Shared Function Options() As Form
        ' Opens settings from the main window and waits up to 20 s for it to be shown.
        Click(MainWindowTests.Main(), "btnOptions")
        Return WaitFor("frmSettings")
    End Function

    Private Shared Function Home(ByVal dir As String) As String
        ' This is the HOME that Run gives the child, so files put here are reached in the child
        ' through the HOME variable.
        Return Path.Combine(dir, "home")
    End Function

    <Fact>
    Public Sub OpacityIsSavedAndUsedAtNextStart()
        Dim dir = NewCopy()
        Seed(dir, "first")
        Dim result = Run(dir, GetType(OptionsTests), NameOf(SetOpacity))
        Passes(result)
        ' The label shows the scroll value as a percentage, and the next start's opacity is that
        ' value over 100: 55 gives 0.55.
        Assert.Contains("label: Opacity is: 90|Opacity is: 55", result.Output)
        Assert.Contains("opacity: 0.55", Run(dir, GetType(MainWindowTests), NameOf(ListEntries)).Output)
    End Sub
    Public Shared Sub SetOpacity()
        Dim settings = Options()
        Console.WriteLine("label: " & OnUI(settings, Function()
                                                         Dim before = settings.Controls("lblOpacity").Text
                                                         CType(settings.Controls("VScrollBarOpacity"), VScrollBar).Value = 55
                                                         Return before & "|" & settings.Controls("lblOpacity").Text
                                                     End Function))
        Click(settings, "btnExit")
        Click(MainWindowTests.Main(), "btnExit")
    End Sub

    <Fact>
    Public Sub RequiredPasswordIsAskedAtNextStart()
        Dim dir = NewCopy()
        Dim result = Run(dir, GetType(OptionsTests), NameOf(RequirePassword))
        Passes(result)
        Assert.Contains("unticked: False", result.Output)
        Assert.Contains("hint: Your password hint is: not a secret", result.Output)
        Passes(Run(dir, GetType(MainWindowTests), NameOf(RightPassword)))
    End Sub
    Public Shared Sub RequirePassword()
        Dim settings = Options()
        ' BeginInvoke is used because ticking opens prompts that Answer must reply to, and a
        ' blocking Invoke would wait on them. Checked is set and a mouse click is raised, as a
        ' user's click gives both.
        Dim tick = Sub() settings.BeginInvoke(New Action(Sub()
                                                              Dim box = CType(settings.Controls("chkPassword"), CheckBox)
                                                              box.Checked = True
                                                              Raise(box, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                                                          End Sub))
        tick()
        ' An empty password leaves the box unticked.
        Answer("OK", "")
        Console.WriteLine("unticked: " & OnUI(settings, Function() CType(settings.Controls("chkPassword"), CheckBox).Checked))
        ' Sets password guess with hint a hint. Ticking again then sets secret with hint not a
        ' secret. The next start accepts secret, so the latest password entered is kept.
        Click(settings, "btnPassword")
        Answer("OK", "guess")
        Answer("OK", "a hint")
        tick()
        Answer("OK", "secret")
        Answer("OK", "not a secret")
        Console.WriteLine("hint: " & OnUI(settings, Function() settings.Controls("lblHint").Text))
        Click(settings, "btnExit")
        Click(MainWindowTests.Main(), "btnExit")
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDatabase()
        Dim dir = NewCopy()
        Seed(dir, "first")
        Dim result = Run(dir, GetType(OptionsTests), NameOf(Backup))
        Passes(result)
        Assert.Contains("Database copy made.", result.Output)
        Assert.Contains("Can't copy the database file", result.Output)
        Assert.Contains("open after error: 2", result.Output)
        ' The first backup, to copy.mdb in HOME, must equal the diary byte for byte.
        Assert.Equal(File.ReadAllBytes(Path.Combine(dir, "diary.mdb")), File.ReadAllBytes(Path.Combine(Home(dir), "copy.mdb")))
    End Sub
    Public Shared Sub Backup()
        Dim settings = Options()
        Click(settings, "btnBackupDatabase")
        Answer("OK")
        Answer("Save", Path.Combine(Environment.GetEnvironmentVariable("HOME"), "copy.mdb"))
        Answer("OK")
        Click(settings, "btnBackupDatabase")
        Answer("OK")
        Answer("Save", Path.Combine(Environment.CurrentDirectory, "diary.mdb")) ' the open diary itself: the copy fails
        Answer("OK") ' overwrite it
        Answer("OK")
        ' After the overwrite prompt and the error, 2 open forms (main and settings) show that the
        ' failed copy closed neither.
        Console.WriteLine("open after error: " & OpenForms().Length)
        Click(settings, "btnCancel")
        Click(MainWindowTests.Main(), "btnExit")
    End Sub

    <Fact>
    Public Sub RestoreReplacesTheDatabaseKeepsABackupAndEnds()
        Dim dir = NewCopy()
        Seed(dir, "before restore")
        Dim other = NewCopy()
        Seed(other, "restored entry")
        File.Copy(Path.Combine(other, "diary.mdb"), Path.Combine(Home(dir), "other.mdb"))
        Dim before = File.ReadAllBytes(Path.Combine(dir, "diary.mdb"))
        ' dir holds "before restore", and other.mdb in its HOME holds "restored entry". The
        ' restore must keep the old file as backup/backup-diary.mdb and end the program. The next
        ' start must then show the restored entry.
        Dim result = Run(dir, GetType(OptionsTests), NameOf(Restore))
        Passes(result)
        Assert.Contains("Please restart the Personal Diary program.", result.Output)
        Assert.DoesNotContain("main window", result.Output)
        Assert.Equal(before, File.ReadAllBytes(Path.Combine(dir, "backup", "backup-diary.mdb")))
        Assert.Contains("entry: restored entry|", Run(dir, GetType(MainWindowTests), NameOf(ListEntries)).Output)
    End Sub
    Public Shared Sub Restore()
        Dim settings = Options()
        Click(settings, "btnRestoreDatabase")
        ' Cancel on the first prompt must leave everything as it was; the second attempt goes
        ' through.
        Answer("Cancel")
        Click(settings, "btnRestoreDatabase")
        Answer("OK")
        Answer("Open", Path.Combine(Environment.GetEnvironmentVariable("HOME"), "other.mdb"))
        Answer("OK")
        ' The program is expected to end within these 5 s, so main window is never printed.
        Threading.Thread.Sleep(5000)
        Console.WriteLine("main window")
    End Sub

    <Fact>
    Public Sub BackgroundIsChosenSavedAndShownAtNextStart()
        Dim dir = NewCopy()
        Seed(dir, "first")
        ' One 700 by 700 picture is saved as a preset JPEG in backgrounds and as a PNG in HOME for
        ' browsing.
        Using picture As New Bitmap(700, 700, Imaging.PixelFormat.Format24bppRgb), paint = Graphics.FromImage(picture)
            paint.Clear(Color.DarkRed) ' a colour photo, lying under the buttons
            picture.Save(Path.Combine(dir, "backgrounds", "Colour.jpg"), Imaging.ImageFormat.Jpeg)
            picture.Save(Path.Combine(Home(dir), "Browsed.png"), Imaging.ImageFormat.Png)
        End Using
        Dim result = Run(dir, GetType(OptionsTests), NameOf(ChooseBackground))
        Passes(result)
        ' The list holds the new preset beside Fire.jpg from the copied output folder.
        Assert.Contains("presets: Colour.jpg|Fire.jpg", result.Output)
        Assert.Contains("browsed: " & Path.Combine(Home(dir), "Browsed.png") & " True", result.Output)
        Assert.Contains("chosen: " & dir & "/backgrounds/Colour.jpg True", result.Output)
        ' The next start uses the 700 by 700 picture, and the button text still shows at least one
        ' white pixel over the dark red.
        Assert.Matches("background: {Width=700, Height=700} text pixels: [1-9]", Run(dir, GetType(MainWindowTests), NameOf(ListEntries)).Output)
        File.Delete(Path.Combine(dir, "backgrounds", "Colour.jpg"))
        ' With the chosen preset deleted, the next start shows the image error and then the
        ' settings window, which MissingBackground closes.
        result = Run(dir, GetType(OptionsTests), NameOf(MissingBackground))
        Passes(result)
        Assert.Contains("There was an error.Check the path to the image file.", result.Output)
    End Sub
    Public Shared Sub ChooseBackground()
        Dim settings = Options()
        ' Each line reports the path label and whether the preview holds an image.
        Dim preview = Function(tag As String) tag & ": " & OnUI(settings, Function() settings.Controls("lblPicLocation").Text & " " & (CType(settings.Controls("picPreview"), PictureBox).Image IsNot Nothing))
        Dim list = CType(settings.Controls("cmbBackgroundList"), ComboBox)
        Console.WriteLine("presets: " & OnUI(settings, Function() String.Join("|", list.Items.Cast(Of String).OrderBy(Function(n) n))))
        Click(settings, "btnBroweBackground")
        Answer("Open", Path.Combine(Environment.GetEnvironmentVariable("HOME"), "Browsed.png"))
        Console.WriteLine(preview("browsed"))
        OnUI(settings, Function()
                           ' Chooses the preset by its name in the list.
                           list.SelectedIndex = list.Items.IndexOf("Colour.jpg")
                           Return True
                       End Function)
        Console.WriteLine(preview("chosen"))
        Click(settings, "btnExit")
        Click(MainWindowTests.Main(), "btnExit")
    End Sub
    Public Shared Sub MissingBackground()
        Answer("OK")
        Click(WaitFor("frmSettings"), "btnCancel")
        Click(MainWindowTests.Main(), "btnExit")
    End Sub

    <Fact>
    Public Sub CancelClosesWithoutSaving()
        Dim dir = NewCopy()
        Seed(dir, "first")
        Dim result = Run(dir, GetType(OptionsTests), NameOf(CancelOptions))
        Passes(result)
        ' Cancel must leave windowOpacity at 0.9 even though the bar was moved to 30, and it must
        ' close the window.
        Assert.Contains("opacity: 0.9 open: False", result.Output)
    End Sub
    Public Shared Sub CancelOptions()
        Dim settings = Options()
        OnUI(settings, Function()
                           CType(settings.Controls("VScrollBarOpacity"), VScrollBar).Value = 30
                           Return True
                       End Function)
        Click(settings, "btnCancel")
        Console.WriteLine("opacity: " & Diary.My.MySettings.Default.windowOpacity & " open: " & OpenForms().Contains(settings))
        Click(MainWindowTests.Main(), "btnExit")
    End Sub
End Class
