<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.VScrollBarOpacity = New System.Windows.Forms.VScrollBar
        Me.lblOpacity = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.lblEffect = New System.Windows.Forms.Label
        Me.chkPassword = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnPassword = New System.Windows.Forms.Button
        Me.lblHint = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnBackupDatabase = New System.Windows.Forms.Button
        Me.btnRestoreDatabase = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.picPreview = New System.Windows.Forms.PictureBox
        Me.cmbBackgroundList = New System.Windows.Forms.ComboBox
        Me.btnBroweBackground = New System.Windows.Forms.Button
        Me.lblPicLocation = New System.Windows.Forms.Label
        Me.lblPhotoInfo = New System.Windows.Forms.Label
        Me.OpenFilePhoto = New System.Windows.Forms.OpenFileDialog
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VScrollBarOpacity
        '
        Me.VScrollBarOpacity.LargeChange = 1
        Me.VScrollBarOpacity.Location = New System.Drawing.Point(9, 9)
        Me.VScrollBarOpacity.Minimum = 10
        Me.VScrollBarOpacity.Name = "VScrollBarOpacity"
        Me.VScrollBarOpacity.Size = New System.Drawing.Size(17, 233)
        Me.VScrollBarOpacity.TabIndex = 0
        Me.VScrollBarOpacity.Value = 90
        '
        'lblOpacity
        '
        Me.lblOpacity.AutoSize = True
        Me.lblOpacity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblOpacity.Location = New System.Drawing.Point(29, 93)
        Me.lblOpacity.Name = "lblOpacity"
        Me.lblOpacity.Size = New System.Drawing.Size(50, 13)
        Me.lblOpacity.TabIndex = 1
        Me.lblOpacity.Text = "Opacity"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnExit.Location = New System.Drawing.Point(65, 170)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(110, 55)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "Save"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'lblEffect
        '
        Me.lblEffect.Location = New System.Drawing.Point(29, 106)
        Me.lblEffect.Name = "lblEffect"
        Me.lblEffect.Size = New System.Drawing.Size(185, 46)
        Me.lblEffect.TabIndex = 3
        Me.lblEffect.Text = "The opacity will take effect the next time the application is opened."
        '
        'chkPassword
        '
        Me.chkPassword.AutoSize = True
        Me.chkPassword.Location = New System.Drawing.Point(65, 9)
        Me.chkPassword.Name = "chkPassword"
        Me.chkPassword.Size = New System.Drawing.Size(180, 17)
        Me.chkPassword.TabIndex = 4
        Me.chkPassword.Text = "Require Password to Open Diary"
        Me.chkPassword.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(181, 170)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 55)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel / Close"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnPassword
        '
        Me.btnPassword.Location = New System.Drawing.Point(65, 32)
        Me.btnPassword.Name = "btnPassword"
        Me.btnPassword.Size = New System.Drawing.Size(108, 23)
        Me.btnPassword.TabIndex = 8
        Me.btnPassword.Text = "Set Password"
        Me.btnPassword.UseVisualStyleBackColor = True
        '
        'lblHint
        '
        Me.lblHint.AutoSize = True
        Me.lblHint.Location = New System.Drawing.Point(62, 58)
        Me.lblHint.Name = "lblHint"
        Me.lblHint.Size = New System.Drawing.Size(78, 13)
        Me.lblHint.TabIndex = 9
        Me.lblHint.Text = "Password Hint:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(47, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(221, 81)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'btnBackupDatabase
        '
        Me.btnBackupDatabase.Location = New System.Drawing.Point(304, 61)
        Me.btnBackupDatabase.Name = "btnBackupDatabase"
        Me.btnBackupDatabase.Size = New System.Drawing.Size(114, 23)
        Me.btnBackupDatabase.TabIndex = 11
        Me.btnBackupDatabase.Text = "Backup Database"
        Me.btnBackupDatabase.UseVisualStyleBackColor = True
        '
        'btnRestoreDatabase
        '
        Me.btnRestoreDatabase.Location = New System.Drawing.Point(304, 32)
        Me.btnRestoreDatabase.Name = "btnRestoreDatabase"
        Me.btnRestoreDatabase.Size = New System.Drawing.Size(114, 23)
        Me.btnRestoreDatabase.TabIndex = 11
        Me.btnRestoreDatabase.Text = "Restore Database"
        Me.btnRestoreDatabase.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Database|*.mdb"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "mdb"
        Me.SaveFileDialog1.FileName = "Personal Diary Database Backup"
        Me.SaveFileDialog1.Filter = "Database|*.mdb"
        '
        'picPreview
        '
        Me.picPreview.Location = New System.Drawing.Point(304, 106)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(140, 155)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPreview.TabIndex = 12
        Me.picPreview.TabStop = False
        '
        'cmbBackgroundList
        '
        Me.cmbBackgroundList.FormattingEnabled = True
        Me.cmbBackgroundList.Location = New System.Drawing.Point(265, 270)
        Me.cmbBackgroundList.Name = "cmbBackgroundList"
        Me.cmbBackgroundList.Size = New System.Drawing.Size(179, 21)
        Me.cmbBackgroundList.TabIndex = 13
        Me.cmbBackgroundList.Text = "Click here to choose a preset"
        '
        'btnBroweBackground
        '
        Me.btnBroweBackground.AutoSize = True
        Me.btnBroweBackground.Location = New System.Drawing.Point(258, 297)
        Me.btnBroweBackground.Name = "btnBroweBackground"
        Me.btnBroweBackground.Size = New System.Drawing.Size(186, 23)
        Me.btnBroweBackground.TabIndex = 14
        Me.btnBroweBackground.Text = "Browse for Background"
        Me.btnBroweBackground.UseVisualStyleBackColor = True
        '
        'lblPicLocation
        '
        Me.lblPicLocation.Location = New System.Drawing.Point(9, 323)
        Me.lblPicLocation.Name = "lblPicLocation"
        Me.lblPicLocation.Size = New System.Drawing.Size(435, 47)
        Me.lblPicLocation.TabIndex = 15
        Me.lblPicLocation.Text = "sadffffffffffffffffffffffffffffff"
        '
        'lblPhotoInfo
        '
        Me.lblPhotoInfo.Location = New System.Drawing.Point(32, 273)
        Me.lblPhotoInfo.Name = "lblPhotoInfo"
        Me.lblPhotoInfo.Size = New System.Drawing.Size(227, 47)
        Me.lblPhotoInfo.TabIndex = 16
        Me.lblPhotoInfo.Text = "Here you may select a background image.   Select an image from your hard drive, o" & _
            "r you can use some presets in the drop down box."
        '
        'OpenFilePhoto
        '
        Me.OpenFilePhoto.Filter = "Image Files (*.jpg;*.jpeg;*.gif;*.png;*.bmp;*.wmf)|*.jpg;*.jpeg;*.gif;*.png;*.bmp;*" & _
            ".wmf"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(317, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Backup Operations"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(456, 379)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblPhotoInfo)
        Me.Controls.Add(Me.lblPicLocation)
        Me.Controls.Add(Me.btnBroweBackground)
        Me.Controls.Add(Me.cmbBackgroundList)
        Me.Controls.Add(Me.picPreview)
        Me.Controls.Add(Me.btnRestoreDatabase)
        Me.Controls.Add(Me.btnBackupDatabase)
        Me.Controls.Add(Me.lblHint)
        Me.Controls.Add(Me.btnPassword)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkPassword)
        Me.Controls.Add(Me.lblEffect)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblOpacity)
        Me.Controls.Add(Me.VScrollBarOpacity)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VScrollBarOpacity As System.Windows.Forms.VScrollBar
    Friend WithEvents lblOpacity As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblEffect As System.Windows.Forms.Label
    Friend WithEvents chkPassword As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPassword As System.Windows.Forms.Button
    Friend WithEvents lblHint As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBackupDatabase As System.Windows.Forms.Button
    Friend WithEvents btnRestoreDatabase As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents cmbBackgroundList As System.Windows.Forms.ComboBox
    Friend WithEvents btnBroweBackground As System.Windows.Forms.Button
    Friend WithEvents lblPicLocation As System.Windows.Forms.Label
    Friend WithEvents lblPhotoInfo As System.Windows.Forms.Label
    Friend WithEvents OpenFilePhoto As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
