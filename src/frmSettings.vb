''' <summary>
''' Shows and edits the application's stored settings (window opacity, password requirement and
''' hint, background picture) and backs up or restores the diary.mdb database. Load copies each
''' value from My.Settings into a control, and only btnExit_Click writes them back and saves, except
''' the password and hint, which ChangePassword assigns to My.Settings as soon as they are entered.
''' lblPicLocation's text is the chosen background path: the preset list, the browse button and Load
''' all set it, LoadPhoto previews it and Exit stores it. Backup and restore work in two steps: the
''' button opens a file dialog, and that dialog's FileOk handler does the copy.
''' </summary>
Public Class frmSettings
    Dim sPassword
    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblHint.Text = "Your password hint is: " & My.Settings.PasswordHint
        ' Opacity is stored as a fraction but the scroll bar holds whole numbers, so it is scaled
        ' by 100: 0.85 becomes 85, and btnExit_Click divides by 100 to get 0.85 back.
        VScrollBarOpacity.Value = My.Settings.windowOpacity * 100
        lblOpacity.Text = "Opacity is: " & VScrollBarOpacity.Value
        chkPassword.Checked = My.Settings.PasswordRequired
        lblPicLocation.Text = My.Settings.BackgroundFile
        ' The preview is loaded before the preset list is filled.
        LoadPhoto()

        Try
            ' Every file in the backgrounds folder is listed, whatever its type, so LoadPhoto must
            ' cope with a file that is not an image; a missing folder throws and lands in the
            ' Catch.
            Dim ImageDirectory As New System.IO.DirectoryInfo(Application.StartupPath & "/backgrounds")
            For Each File As System.IO.FileInfo In ImageDirectory.GetFiles
                cmbBackgroundList.Items.Add(File.Name)
            Next
        Catch ex As Exception
            MsgBox("There was a problem loading in the preset images.  You may want to contact tech support for help. " & ex.StackTrace)
        End Try

    End Sub

    Private Sub LoadPhoto()
        Try
            ' A path that does not exist leaves the current preview as it is and shows no message;
            ' only ArgumentException is handled here, so other exceptions are not caught.
            If My.Computer.FileSystem.FileExists(lblPicLocation.Text) Then
                ' The new image is assigned before the old one is disposed, so the picture box
                ' never holds a disposed image.
                Dim oldImage As Image = picPreview.Image
                picPreview.Image = System.Drawing.Image.FromFile(lblPicLocation.Text)
                If oldImage IsNot Nothing Then oldImage.Dispose() 'let go of the earlier picture's file
                Dim iAspectRatio As Double
                Dim oImageSize As Size = picPreview.Image.Size
                ' The height follows the image's proportions for a 150-wide preview: an 800x600
                ' image gives 0.75, and 150 * 0.75 = 112.5, which Integer conversion rounds to
                ' even, giving 112.
                iAspectRatio = oImageSize.Height / oImageSize.Width
                picPreview.Height = 150 * iAspectRatio
            End If
        Catch ex As ArgumentException
            MsgBox("There was a problem with the image specified.")
        End Try
    End Sub

    Private Sub VScrollBarOpacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBarOpacity.ValueChanged
        lblOpacity.Text = "Opacity is: " & sender.Value
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim opacity As Double = VScrollBarOpacity.Value / 100
        My.Settings.windowOpacity = opacity ' set the var
        My.Settings.PasswordRequired = chkPassword.Checked
        My.Settings.BackgroundFile = lblPicLocation.Text
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPassword.Click
        ' ChangePassword unchecks the box when the entry is empty, so the state from before the
        ' click is put back afterwards.
        Dim wasRequired As Boolean = chkPassword.Checked
        ChangePassword()
        chkPassword.Checked = wasRequired 'cancelling a new password keeps the requirement as it was
    End Sub

    Private Sub ChangePassword()
        ' InputBox returns an empty string both on Cancel and on an empty entry, so both take the
        ' Else branch.
        sPassword = InputBox("Enter Password", "Enter Password")
        If sPassword <> "" Then
            My.Settings.Password = sPassword.GetHashCode()
            Beep()
            Dim sPasswordHint As String = InputBox("Enter your password hint", "Enter Your Password Hint")
            My.Settings.PasswordHint = sPasswordHint 'set the password hint
            lblHint.Text = "Your password hint is: " & My.Settings.PasswordHint
        Else
            chkPassword.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' MouseClick is raised after Checked has toggled, so Checked being True means the user has
    ''' just ticked it; toggling with the keyboard does not raise this event.
    ''' </summary>
    Private Sub chkPassword_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkPassword.MouseClick
        'if the user checks this, want to call the password set function
        If sender.Checked = True Then
            ChangePassword()
        End If
    End Sub

    Private Sub btnRestoreDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreDatabase.Click
        Dim deletedAnswer As MsgBoxResult
        deletedAnswer = MsgBox("Are you sure you want to overwrite completely the current database with another backup?  This operation cannot be undone!", MsgBoxStyle.OkCancel, "Restore Database")
        If deletedAnswer = MsgBoxResult.Ok Then
            ' The dialog's result is not checked here; the restore runs only in the FileOk
            ' handler.
            OpenFileDialog1.ShowDialog()
        End If
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            Dim _stApplicationPath As String
            _stApplicationPath = My.Application.Info.DirectoryPath
            Dim _stDatabaseFilename As String
            _stDatabaseFilename = OpenFileDialog1.FileName
            ' CreateDirectory does nothing when the folder already exists.
            My.Computer.FileSystem.CreateDirectory(_stApplicationPath & "\backup") 'create the directory if none
            ' The current database is copied into the backup folder before it is overwritten by
            ' the chosen file; with UICancelOption.DoNothing, cancelling either copy dialog raises
            ' no exception and the code goes on.
            My.Computer.FileSystem.CopyFile(_stApplicationPath & "\" & "diary.mdb", _stApplicationPath & "\backup\" & "backup-diary.mdb", Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            My.Computer.FileSystem.CopyFile(_stDatabaseFilename, _stApplicationPath & "\" & "diary.mdb", Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            ' End stops the program at once, so the replaced database is only opened on the next
            ' start.
            MsgBox("Please restart the Personal Diary program.", MsgBoxStyle.SystemModal)
            End
        Catch ex As Exception
            MsgBox("Can't restore the database file" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub btnBackupDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackupDatabase.Click
        MsgBox("Please choose a location to make the backup file.")
        SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        Try
            Dim _stApplicationPath As String
            _stApplicationPath = My.Application.Info.DirectoryPath
            Dim _stDatabaseFilename As String
            _stDatabaseFilename = SaveFileDialog1.FileName
            My.Computer.FileSystem.CopyFile(_stApplicationPath & "\" & "diary.mdb", _stDatabaseFilename, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            MsgBox("Database copy made.", MsgBoxStyle.SystemModal)
        Catch ex As Exception
            MsgBox("Can't copy the database file" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub cmbBackgroundList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBackgroundList.SelectedIndexChanged
        ' The list holds bare file names, so the full path is rebuilt from the startup folder.
        lblPicLocation.Text = Application.StartupPath & "/backgrounds/" & sender.Text

        LoadPhoto()
    End Sub

    Private Sub btnBroweBackground_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBroweBackground.Click
        ' Only a confirmed choice changes the path; cancelling keeps the current background.
        If OpenFilePhoto.ShowDialog() = DialogResult.OK Then
            lblPicLocation.Text = OpenFilePhoto.FileName
            LoadPhoto()
        End If
    End Sub

    Private Sub lblPicLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPicLocation.Click
        MsgBox(sender.Text)
    End Sub
End Class
