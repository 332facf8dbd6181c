<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmViewAndAdd
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewAndAdd))
        Me.DateTimeDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.EntriesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DiaryDataSet = New Diary.diaryDataSet
        Me.EntryTextBox = New System.Windows.Forms.TextBox
        Me.LabelDateTime = New System.Windows.Forms.Label
        Me.HScrollBarEntries = New System.Windows.Forms.HScrollBar
        Me.butWriteNew = New System.Windows.Forms.Button
        Me.butEditMode = New System.Windows.Forms.Button
        Me.butSaveChanges = New System.Windows.Forms.Button
        Me.butSearch = New System.Windows.Forms.Button
        Me.butErase = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnOptions = New System.Windows.Forms.Button
        Me.butClearSearch = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.EntriesTableAdapter = New Diary.diaryDataSetTableAdapters.EntriesTableAdapter
        Me.btnHelp = New System.Windows.Forms.Button
        Me.PrimaryKeyLabel = New System.Windows.Forms.Label
        CType(Me.EntriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiaryDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateTimeDateTimePicker
        '
        Me.DateTimeDateTimePicker.CalendarFont = New System.Drawing.Font("Georgia", 8.25!)
        Me.DateTimeDateTimePicker.CustomFormat = "dddd MMMM dd, yyyy -h:mm tt"
        Me.DateTimeDateTimePicker.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.EntriesBindingSource, "DateTime", True))
        Me.DateTimeDateTimePicker.Font = New System.Drawing.Font("Georgia", 12.0!)
        Me.DateTimeDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeDateTimePicker.Location = New System.Drawing.Point(32, 85)
        Me.DateTimeDateTimePicker.Name = "DateTimeDateTimePicker"
        Me.DateTimeDateTimePicker.Size = New System.Drawing.Size(354, 26)
        Me.DateTimeDateTimePicker.TabIndex = 2
        '
        'EntriesBindingSource
        '
        Me.EntriesBindingSource.DataMember = "Entries"
        Me.EntriesBindingSource.DataSource = Me.DiaryDataSet
        '
        'DiaryDataSet
        '
        Me.DiaryDataSet.DataSetName = "diaryDataSet"
        Me.DiaryDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'EntryTextBox
        '
        Me.EntryTextBox.BackColor = System.Drawing.Color.White
        Me.EntryTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EntryTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EntriesBindingSource, "Entry", True))
        Me.EntryTextBox.Font = New System.Drawing.Font("Georgia", 11.0!)
        Me.EntryTextBox.Location = New System.Drawing.Point(190, 117)
        Me.EntryTextBox.Multiline = True
        Me.EntryTextBox.Name = "EntryTextBox"
        Me.EntryTextBox.ReadOnly = True
        Me.EntryTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.EntryTextBox.Size = New System.Drawing.Size(317, 270)
        Me.EntryTextBox.TabIndex = 4
        '
        'LabelDateTime
        '
        Me.LabelDateTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelDateTime.CausesValidation = False
        Me.LabelDateTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelDateTime.Font = New System.Drawing.Font("Georgia", 12.0!)
        Me.LabelDateTime.ForeColor = System.Drawing.Color.White
        Me.LabelDateTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelDateTime.Location = New System.Drawing.Point(106, 71)
        Me.LabelDateTime.Name = "LabelDateTime"
        Me.LabelDateTime.Size = New System.Drawing.Size(280, 20)
        Me.LabelDateTime.TabIndex = 5
        Me.LabelDateTime.Text = "Date!"
        '
        'HScrollBarEntries
        '
        Me.HScrollBarEntries.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HScrollBarEntries.LargeChange = 1
        Me.HScrollBarEntries.Location = New System.Drawing.Point(151, 652)
        Me.HScrollBarEntries.Name = "HScrollBarEntries"
        Me.HScrollBarEntries.Size = New System.Drawing.Size(394, 18)
        Me.HScrollBarEntries.TabIndex = 6
        '
        'butWriteNew
        '
        Me.butWriteNew.AutoSize = True
        Me.butWriteNew.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.butWriteNew.BackColor = System.Drawing.Color.Transparent
        Me.butWriteNew.FlatAppearance.BorderSize = 0
        Me.butWriteNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butWriteNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butWriteNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butWriteNew.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Bold)
        Me.butWriteNew.ForeColor = System.Drawing.Color.White
        Me.butWriteNew.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.butWriteNew.Location = New System.Drawing.Point(100, 38)
        Me.butWriteNew.Name = "butWriteNew"
        Me.butWriteNew.Padding = New System.Windows.Forms.Padding(1)
        Me.butWriteNew.Size = New System.Drawing.Size(173, 30)
        Me.butWriteNew.TabIndex = 7
        Me.butWriteNew.Text = "Write in Your Diary"
        Me.butWriteNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butWriteNew.UseVisualStyleBackColor = False
        '
        'butEditMode
        '
        Me.butEditMode.AutoSize = True
        Me.butEditMode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.butEditMode.BackColor = System.Drawing.Color.Transparent
        Me.butEditMode.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butEditMode.FlatAppearance.BorderSize = 0
        Me.butEditMode.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butEditMode.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butEditMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butEditMode.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Bold)
        Me.butEditMode.ForeColor = System.Drawing.Color.White
        Me.butEditMode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.butEditMode.Location = New System.Drawing.Point(282, 38)
        Me.butEditMode.Name = "butEditMode"
        Me.butEditMode.Padding = New System.Windows.Forms.Padding(1)
        Me.butEditMode.Size = New System.Drawing.Size(98, 30)
        Me.butEditMode.TabIndex = 8
        Me.butEditMode.Text = "Edit Mode"
        Me.butEditMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butEditMode.UseVisualStyleBackColor = False
        '
        'butSaveChanges
        '
        Me.butSaveChanges.AutoSize = True
        Me.butSaveChanges.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.butSaveChanges.BackColor = System.Drawing.Color.Transparent
        Me.butSaveChanges.FlatAppearance.BorderSize = 0
        Me.butSaveChanges.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butSaveChanges.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butSaveChanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butSaveChanges.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Bold)
        Me.butSaveChanges.ForeColor = System.Drawing.Color.White
        Me.butSaveChanges.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.butSaveChanges.Location = New System.Drawing.Point(395, 38)
        Me.butSaveChanges.Name = "butSaveChanges"
        Me.butSaveChanges.Padding = New System.Windows.Forms.Padding(1)
        Me.butSaveChanges.Size = New System.Drawing.Size(123, 30)
        Me.butSaveChanges.TabIndex = 9
        Me.butSaveChanges.Text = "Save Changes"
        Me.butSaveChanges.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSaveChanges.UseVisualStyleBackColor = False
        '
        'butSearch
        '
        Me.butSearch.AutoSize = True
        Me.butSearch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.butSearch.BackColor = System.Drawing.Color.Transparent
        Me.butSearch.FlatAppearance.BorderSize = 0
        Me.butSearch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butSearch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butSearch.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Bold)
        Me.butSearch.ForeColor = System.Drawing.Color.White
        Me.butSearch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.butSearch.Location = New System.Drawing.Point(245, 5)
        Me.butSearch.Name = "butSearch"
        Me.butSearch.Padding = New System.Windows.Forms.Padding(1)
        Me.butSearch.Size = New System.Drawing.Size(73, 30)
        Me.butSearch.TabIndex = 10
        Me.butSearch.Text = "Search"
        Me.butSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butSearch.UseVisualStyleBackColor = False
        '
        'butErase
        '
        Me.butErase.AutoSize = True
        Me.butErase.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.butErase.BackColor = System.Drawing.Color.Transparent
        Me.butErase.FlatAppearance.BorderSize = 0
        Me.butErase.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butErase.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butErase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butErase.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Bold)
        Me.butErase.ForeColor = System.Drawing.Color.White
        Me.butErase.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.butErase.Location = New System.Drawing.Point(526, 38)
        Me.butErase.Name = "butErase"
        Me.butErase.Padding = New System.Windows.Forms.Padding(1)
        Me.butErase.Size = New System.Drawing.Size(63, 30)
        Me.butErase.TabIndex = 11
        Me.butErase.Text = "Erase"
        Me.butErase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butErase.UseVisualStyleBackColor = False
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(332, 12)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(119, 20)
        Me.txtSearch.TabIndex = 12
        '
        'btnExit
        '
        Me.btnExit.AutoSize = True
        Me.btnExit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnExit.ForeColor = System.Drawing.Color.Lime
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(542, 9)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Padding = New System.Windows.Forms.Padding(1)
        Me.btnExit.Size = New System.Drawing.Size(51, 30)
        Me.btnExit.TabIndex = 13
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnOptions
        '
        Me.btnOptions.AutoSize = True
        Me.btnOptions.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnOptions.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnOptions.ForeColor = System.Drawing.Color.Lime
        Me.btnOptions.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOptions.Location = New System.Drawing.Point(457, 9)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Padding = New System.Windows.Forms.Padding(1)
        Me.btnOptions.Size = New System.Drawing.Size(79, 30)
        Me.btnOptions.TabIndex = 14
        Me.btnOptions.Text = "&Options"
        Me.btnOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOptions.UseVisualStyleBackColor = False
        '
        'butClearSearch
        '
        Me.butClearSearch.AutoSize = True
        Me.butClearSearch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.butClearSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.butClearSearch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.butClearSearch.Location = New System.Drawing.Point(159, 9)
        Me.butClearSearch.Name = "butClearSearch"
        Me.butClearSearch.Padding = New System.Windows.Forms.Padding(1)
        Me.butClearSearch.Size = New System.Drawing.Size(80, 25)
        Me.butClearSearch.TabIndex = 15
        Me.butClearSearch.Text = "Clear Search"
        Me.butClearSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butClearSearch.UseVisualStyleBackColor = False
        Me.butClearSearch.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.AutoSize = True
        Me.btnPrint.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPrint.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnPrint.ForeColor = System.Drawing.Color.Lime
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(392, 81)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Padding = New System.Windows.Forms.Padding(1)
        Me.btnPrint.Size = New System.Drawing.Size(138, 30)
        Me.btnPrint.TabIndex = 16
        Me.btnPrint.Text = "&Print or Export"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'EntriesTableAdapter
        '
        Me.EntriesTableAdapter.ClearBeforeFill = True
        '
        'btnHelp
        '
        Me.btnHelp.AutoSize = True
        Me.btnHelp.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnHelp.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnHelp.ForeColor = System.Drawing.Color.Lime
        Me.btnHelp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnHelp.Location = New System.Drawing.Point(532, 81)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Padding = New System.Windows.Forms.Padding(1)
        Me.btnHelp.Size = New System.Drawing.Size(57, 30)
        Me.btnHelp.TabIndex = 18
        Me.btnHelp.Text = "&Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'PrimaryKeyLabel
        '
        Me.PrimaryKeyLabel.AutoSize = True
        Me.PrimaryKeyLabel.BackColor = System.Drawing.Color.Transparent
        Me.PrimaryKeyLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EntriesBindingSource, "PrimaryKey", True))
        Me.PrimaryKeyLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryKeyLabel.ForeColor = System.Drawing.Color.White
        Me.PrimaryKeyLabel.Location = New System.Drawing.Point(571, 652)
        Me.PrimaryKeyLabel.Name = "PrimaryKeyLabel"
        Me.PrimaryKeyLabel.Size = New System.Drawing.Size(77, 16)
        Me.PrimaryKeyLabel.TabIndex = 19
        Me.PrimaryKeyLabel.Text = "PrimaryKey"
        '
        'frmViewAndAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(700, 690)
        Me.ControlBox = False
        Me.Controls.Add(Me.PrimaryKeyLabel)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.butClearSearch)
        Me.Controls.Add(Me.btnOptions)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.butErase)
        Me.Controls.Add(Me.butSearch)
        Me.Controls.Add(Me.butSaveChanges)
        Me.Controls.Add(Me.butEditMode)
        Me.Controls.Add(Me.butWriteNew)
        Me.Controls.Add(Me.HScrollBarEntries)
        Me.Controls.Add(Me.LabelDateTime)
        Me.Controls.Add(Me.EntryTextBox)
        Me.Controls.Add(Me.DateTimeDateTimePicker)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(700, 690)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(700, 690)
        Me.Name = "frmViewAndAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My Diary"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.EntriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiaryDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DiaryDataSet As Diary.diaryDataSet
    Friend WithEvents EntriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EntriesTableAdapter As Diary.diaryDataSetTableAdapters.EntriesTableAdapter
    Friend WithEvents DateTimeDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents EntryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelDateTime As System.Windows.Forms.Label
    Friend WithEvents HScrollBarEntries As System.Windows.Forms.HScrollBar
    Friend WithEvents butWriteNew As System.Windows.Forms.Button
    Friend WithEvents butEditMode As System.Windows.Forms.Button
    Friend WithEvents butSaveChanges As System.Windows.Forms.Button
    Friend WithEvents butSearch As System.Windows.Forms.Button
    Friend WithEvents butErase As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents butClearSearch As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents PrimaryKeyLabel As System.Windows.Forms.Label

End Class
