Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.IO.Path
Imports System.IO.File
Imports Microsoft.Win32

Public Class frmViewAndAdd


#Region "Events"
    Private Sub EntriesBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Save()
    End Sub
    ''' <summary>
    ''' Validate commits the value still held in the focused control, EndEdit pushes the current row
    ''' into the Entries table, and only then does Update write the table's pending inserts, updates
    ''' and deletes. If any step throws, the flags below are left set, so the unsaved-change prompts
    ''' keep appearing.
    ''' </summary>
    Private Sub Save()
        Try
            Me.Validate()
            Me.EntriesBindingSource.EndEdit()

            Me.EntriesTableAdapter.Update(Me.DiaryDataSet.Entries)
            ' A successful save leaves the form in read-only mode.
            If inEditMode = True Then
                ToggleEdit()
            End If
            hasChanged = False
            hasAddedEntryWithoutSaving = False
            hasDeletedItemWithoutSaving = False

        Catch ex As Exception
            MsgBox("Save failed")
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region


    Private iCurrentRecord As Integer
    ''' <summary>
    ''' Edit-mode state; only ToggleEdit flips it, so the controls and this flag change together.
    ''' </summary>
    Private inEditMode As Boolean = False
    ''' <summary>
    ''' Set by any add, delete or edit-mode switch; FormClosing and the search button read it, and
    ''' only a successful Save clears it.
    ''' </summary>
    Private hasChanged As Boolean = False
    Private hasAddedEntryWithoutSaving As Boolean = False
    Private hasDeletedItemWithoutSaving As Boolean = False
    ''' <summary>
    ''' WndProc uses these Win32 hit-test values to let a click anywhere on the form's client area
    ''' drag the window.
    ''' </summary>
    Private Const WM_NCHITTEST As Integer = &H84
    Private Const HTCLIENT As Integer = &H1
    Private Const HTCAPTION As Integer = &H2


#Region "Other Methods/Events"
    Private Sub frmViewAndAdd_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick

    End Sub
    Private Sub frmViewAndAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If hasChanged = True Then
            Dim msgToDisplay As String = "Would you like to save the changes made during this session?  This includes deletions, additions, and changes made."
            Dim msgCaption As String = "Save Changes"

            ' Choosing No closes without writing, so pending rows in the data set are dropped.
            Dim result As MsgBoxResult = MsgBox(msgToDisplay, MsgBoxStyle.YesNo, msgCaption)
            If result = MsgBoxResult.Yes Then
                Save()
            End If
        End If
        butEditMode.BackColor = Color.Transparent
        ToggleEdit()
    End Sub

    Private Sub frmViewAndAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.PasswordRequired = True Then
            ' The typed text is reduced to its String.GetHashCode value, widened to Double, and
            ' compared with the stored setting; the plain text is not kept.
            Dim password As Double = InputBox("Enter Password:", "Enter Password").GetHashCode()

            If password <> My.Settings.Password Then
                MsgBox("The password doesn't match...")
                ' A mismatch disposes the form and then End stops the whole process, so nothing
                ' below runs.
                Me.Dispose()
                Me.Close()
                End
            End If
        End If


        Me.Opacity = My.Settings.windowOpacity


        Try
            ' If loading the entries fails, the program ends here rather than showing an empty
            ' diary.
            Me.EntriesTableAdapter.Fill(Me.DiaryDataSet.Entries)
        Catch ex As Exception
            MsgBox("Please check to make you have installed the Personal Diary database." & vbNewLine & ex.Message)
            End
        End Try
        EntryTextBox.Select(0, 0)
        ' Called twice on purpose: inEditMode starts False, so the first call enters edit mode and
        ' the second returns to read-only, leaving the label placed over the hidden picker and
        ' showing its text.
        ToggleEdit()
        ToggleEdit()
        LabelDateTime.Text = DateTimeDateTimePicker.Text

        Try
            ' An empty BackgroundFile setting means the bundled image is used; otherwise the
            ' user's file is loaded with colour correction.
            If My.Settings.BackgroundFile.Length = 0 Then
                Dim theBackground As New Bitmap(Application.StartupPath & "/backgrounds/Fire.jpg")
                Me.BackgroundImage = New Bitmap(theBackground) 'a 32-bit copy: Mono leaves the transparent buttons over a 24-bit picture undrawn
                Me.BackgroundImageLayout = ImageLayout.Center
            Else
                Dim theUserBackground As New Bitmap(My.Settings.BackgroundFile, True)
                Me.BackgroundImage = New Bitmap(theUserBackground)
                Me.BackgroundImageLayout = ImageLayout.Center
            End If
        Catch exa As ArgumentException
            MessageBox.Show("There was an error.Check the path to the image file.")
            frmSettings.ShowDialog()
        End Try

        ' Eight corners of a 700 by 700 outline with the top corners cut in; the region built from
        ' them becomes the form's shape, so anything outside the polygon is neither drawn nor
        ' clickable.
        Dim pts(7) As Point
        pts(0) = New Point(50, 0)
        pts(1) = New Point(50, 50)
        pts(2) = New Point(0, 100)
        pts(3) = New Point(50, 700)

        pts(4) = New Point(650, 700)

        pts(5) = New Point(700, 100)

        pts(6) = New Point(650, 50)
        pts(7) = New Point(650, 0)
        'figure grpath out
        Dim gp As New GraphicsPath()
        gp.AddPolygon(pts)
        Dim rgn As New Region(gp)
        Dim p As New Pen(System.Drawing.Color.FromArgb(255, Color.AliceBlue), 1)

        Dim g As Graphics = CreateGraphics()
        g.DrawPath(p, gp)
        g.SetClip(rgn, CombineMode.Replace)
        g.Dispose()
        p.Dispose()
        gp.Dispose()

        ' rgn is kept by the form, so unlike the graphics, pen and path it is not disposed here.
        Me.Region = rgn

    End Sub

    ''' <summary>
    ''' Switches between a read-only view, with a label standing in for the date picker, and edit
    ''' mode, with the picker visible and the text box writable and focused.
    ''' </summary>
    Private Sub ToggleEdit()
        If inEditMode = True Then
            EntryTextBox.ReadOnly = True

            butEditMode.BackColor = Color.Transparent
            butEditMode.Text = "Edit Entries"
            inEditMode = False
            DateTimeDateTimePicker.Visible = False
            LabelDateTime.Visible = True
            ' The label takes the picker's position and text so the date shows in the same spot
            ' while read-only.
            LabelDateTime.Left = DateTimeDateTimePicker.Left
            LabelDateTime.Top = DateTimeDateTimePicker.Top
            LabelDateTime.Text = DateTimeDateTimePicker.Text


        Else

            butEditMode.BackColor = Color.DarkViolet
            butEditMode.Text = "End Editing"
            EntryTextBox.ReadOnly = False
            inEditMode = True
            DateTimeDateTimePicker.Visible = True
            LabelDateTime.Visible = False
            EntryTextBox.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Grows the entry box with its text length, always 550 wide and centred: 0 to 254 characters
    ''' gives height 100, 255 to 500 gives 200, and more gives 500. For a 700-wide form, Left = 350
    ''' - 275 = 75.
    ''' </summary>
    Private Sub EntryTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryTextBox.TextChanged

        Dim len As Integer
        len = EntryTextBox.TextLength
        Select Case len
            Case 0 To 137
                EntryTextBox.Size = New Size(550, 100)
                EntryTextBox.Left = Me.Width / 2 - EntryTextBox.Width / 2

            Case 138 To 254
                EntryTextBox.Size = New Size(550, 100)
                EntryTextBox.Left = Me.Width / 2 - EntryTextBox.Width / 2
            Case 255 To 500
                EntryTextBox.Size = New Size(550, 200)
                EntryTextBox.Left = Me.Width / 2 - EntryTextBox.Width / 2
            Case Else
                EntryTextBox.Size = New Size(550, 500)
                EntryTextBox.Left = Me.Width / 2 - EntryTextBox.Width / 2
        End Select
    End Sub
    Private Sub EntriesBindingSource_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EntriesBindingSource.PositionChanged
        LabelDateTime.Text = DateTimeDateTimePicker.Text
    End Sub
    Private Sub HScrollBarEntries_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBarEntries.Scroll
        ' The scroll bar value is used directly as the row position; every place that changes the
        ' row count resets Maximum to Count - 1 so the range matches.
        Me.EntriesBindingSource.Position = HScrollBarEntries.Value
        LabelDateTime.Text = DateTimeDateTimePicker.Text

    End Sub

#End Region
#Region "Button Event Handlers"
    Private Sub butWriteNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWriteNew.Click
        If inEditMode = False Then
            ToggleEdit()
        End If
        hasChanged = True
        hasAddedEntryWithoutSaving = True
        ' AddNew returns the new row, whose DateTime column is set right away; MoveLast then
        ' selects it and the picker shows the same moment.
        EntriesBindingSource.AddNew()("DateTime") = Now
        EntriesBindingSource.MoveLast()
        DateTimeDateTimePicker.Value = Now
        HScrollBarEntries.Maximum = EntriesBindingSource.Count - 1

    End Sub
    Private Sub butEditMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEditMode.Click
        ToggleEdit()
        hasChanged = True


    End Sub
    Private Sub butSaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSaveChanges.Click
        Save()

    End Sub
    Private Sub butErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butErase.Click
        Dim msgToDisplay As String = "Would you like to remove this entry?"
        Dim msgCaption As String = "Erase Entry"

        Dim msgToDisplaySpanish As String = "¿Le gustaria borrar esta?"
        Dim msgCaptionSpanish As String = "Borrar Entrarda"

        Dim msg As MsgBoxResult = MsgBox(msgToDisplay & ControlChars.NewLine & msgToDisplaySpanish, MsgBoxStyle.YesNo, msgCaption & msgCaptionSpanish)
        ' The prompt appears even when there are no entries; a removal happens only when the
        ' answer is Yes and at least one row exists.
        If msg = MsgBoxResult.Yes And EntriesBindingSource.Count > 0 Then
            EntriesBindingSource.RemoveCurrent()
            hasChanged = True
            hasDeletedItemWithoutSaving = True
            HScrollBarEntries.Maximum = EntriesBindingSource.Count - 1

            LabelDateTime.Text = DateTimeDateTimePicker.Text

        End If




    End Sub
    Private Sub butSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSearch.Click

        ' Searching refills the Entries table, so it is refused while any change, addition or
        ' deletion is pending.
        If hasChanged = True Or hasAddedEntryWithoutSaving = True Or hasDeletedItemWithoutSaving = True Then


            MsgBox("Before using the search feature, please save the changes.  This is because you may have changed an entry, added an entry, or possibly deleted an entry." & _
                   ControlChars.NewLine & _
                   "Antes de usar la busqueda, por favor guarda los combios.  Es porque tal vez, ha cambiado una entrada, añadido una entrada,  o lo mejor, borrado una entrada.", MsgBoxStyle.Information, "Search, Busca")
            Exit Sub
        End If

        Dim searchString As String = txtSearch.Text
        If Not searchString Is "" Then
            ' For example "cat" becomes "%cat%" before being passed to FillBySearchKeyword.
            searchString &= "%" 'ending delimeter
            searchString = "%" & searchString  'starting delimeter

            Me.EntriesTableAdapter.FillBySearchKeyword(Me.DiaryDataSet.Entries, searchString)
            HScrollBarEntries.Maximum = EntriesBindingSource.Count - 1
            butClearSearch.Visible = True
        Else
            ' An empty search reloads every entry; butClearSearch relies on this path.
            Me.EntriesTableAdapter.Fill(Me.DiaryDataSet.Entries)
            HScrollBarEntries.Maximum = EntriesBindingSource.Count - 1
        End If


    End Sub
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            butSearch.PerformClick()
        End If
    End Sub
    Private Sub frmViewAndAdd_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        HScrollBarEntries.Maximum = EntriesBindingSource.Count - 1
    End Sub


    ''' <summary>
    ''' Every message goes to the base handler first; only a hit test that lands in the client area
    ''' has its result changed to the caption area, which Windows treats as a title-bar drag.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case m.Msg
            Case WM_NCHITTEST
                MyBase.WndProc(m)

                ' Re-handle result messages from the base classes.
                If CType(m.Result, Integer) = HTCLIENT Then
                    m.Result = CType(HTCAPTION, IntPtr)
                End If

            Case Else
                MyBase.WndProc(m)
        End Select

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()

    End Sub
    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        frmSettings.ShowDialog()
    End Sub
    Private Sub butClearSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClearSearch.Click
        txtSearch.Text = ""
        butSearch.PerformClick()
        ' sender is the clear button, hidden again once the full list is back.
        sender.Visible = False
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The current entry's key text is handed to the report form through its Tag before it
        ' opens modally.
        ReportViewer.Tag = PrimaryKeyLabel.Text
        ReportViewer.ShowDialog()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Opens the help page with whatever program the system associates with .htm files.
        Process.Start(Application.StartupPath & "/help/index.htm")
    End Sub
#End Region
End Class
