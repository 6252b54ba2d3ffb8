<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1RescueGroupsValidation
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.lblPrimaryBreed = New System.Windows.Forms.Label()
        Me.CmbboxPrimaryBreed = New System.Windows.Forms.ComboBox()
        Me.lblSecondaryBreed = New System.Windows.Forms.Label()
        Me.CmbboxSecondaryBreed = New System.Windows.Forms.ComboBox()
        Me.lblPrimaryColor = New System.Windows.Forms.Label()
        Me.CmbboxPrimaryColor = New System.Windows.Forms.ComboBox()
        Me.lblSize = New System.Windows.Forms.Label()
        Me.CmbboxSize = New System.Windows.Forms.ComboBox()
        Me.lblAge = New System.Windows.Forms.Label()
        Me.CmbboxAge = New System.Windows.Forms.ComboBox()
        Me.lblCoatLength = New System.Windows.Forms.Label()
        Me.CmbboxCoatLength = New System.Windows.Forms.ComboBox()
        Me.lblPattern = New System.Windows.Forms.Label()
        Me.CmbboxPattern = New System.Windows.Forms.ComboBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.TxtboxDescription = New System.Windows.Forms.TextBox()
        Me.BtnGetDescription = New System.Windows.Forms.Button()
        Me.lblPhotos = New System.Windows.Forms.Label()
        Me.DgvPhotos = New System.Windows.Forms.DataGridView()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(20, 10)
        Me.lblTitle.Name = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(20, 45)
        Me.lblMessage.Name = "lblMessage"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Location = New System.Drawing.Point(20, 75)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(780, 10)
        Me.picboxPhoto.Size = New System.Drawing.Size(100, 100)
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxPhoto.Name = "picboxPhoto"
        '
        'lblPrimaryBreed
        '
        Me.lblPrimaryBreed.AutoSize = True
        Me.lblPrimaryBreed.Location = New System.Drawing.Point(20, 150)
        Me.lblPrimaryBreed.Text = "Primary Breed*"
        Me.lblPrimaryBreed.Name = "lblPrimaryBreed"
        '
        'CmbboxPrimaryBreed
        '
        Me.CmbboxPrimaryBreed.Location = New System.Drawing.Point(150, 147)
        Me.CmbboxPrimaryBreed.Size = New System.Drawing.Size(200, 22)
        Me.CmbboxPrimaryBreed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxPrimaryBreed.Name = "CmbboxPrimaryBreed"
        '
        'lblSecondaryBreed
        '
        Me.lblSecondaryBreed.AutoSize = True
        Me.lblSecondaryBreed.Location = New System.Drawing.Point(370, 150)
        Me.lblSecondaryBreed.Text = "Secondary Breed"
        Me.lblSecondaryBreed.Name = "lblSecondaryBreed"
        '
        'CmbboxSecondaryBreed
        '
        Me.CmbboxSecondaryBreed.Location = New System.Drawing.Point(500, 147)
        Me.CmbboxSecondaryBreed.Size = New System.Drawing.Size(200, 22)
        Me.CmbboxSecondaryBreed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxSecondaryBreed.Name = "CmbboxSecondaryBreed"
        '
        'lblPrimaryColor
        '
        Me.lblPrimaryColor.AutoSize = True
        Me.lblPrimaryColor.Location = New System.Drawing.Point(20, 185)
        Me.lblPrimaryColor.Text = "Primary Color"
        Me.lblPrimaryColor.Name = "lblPrimaryColor"
        '
        'CmbboxPrimaryColor
        '
        Me.CmbboxPrimaryColor.Location = New System.Drawing.Point(150, 182)
        Me.CmbboxPrimaryColor.Size = New System.Drawing.Size(200, 22)
        Me.CmbboxPrimaryColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxPrimaryColor.Name = "CmbboxPrimaryColor"
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(20, 220)
        Me.lblSize.Text = "Size*"
        Me.lblSize.Name = "lblSize"
        '
        'CmbboxSize
        '
        Me.CmbboxSize.Location = New System.Drawing.Point(150, 217)
        Me.CmbboxSize.Size = New System.Drawing.Size(200, 22)
        Me.CmbboxSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxSize.Name = "CmbboxSize"
        '
        'lblAge
        '
        Me.lblAge.AutoSize = True
        Me.lblAge.Location = New System.Drawing.Point(370, 220)
        Me.lblAge.Text = "Age*"
        Me.lblAge.Name = "lblAge"
        '
        'CmbboxAge
        '
        Me.CmbboxAge.Location = New System.Drawing.Point(500, 217)
        Me.CmbboxAge.Size = New System.Drawing.Size(200, 22)
        Me.CmbboxAge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxAge.Name = "CmbboxAge"
        '
        'lblCoatLength
        '
        Me.lblCoatLength.AutoSize = True
        Me.lblCoatLength.Location = New System.Drawing.Point(20, 255)
        Me.lblCoatLength.Text = "Coat Length"
        Me.lblCoatLength.Name = "lblCoatLength"
        '
        'CmbboxCoatLength
        '
        Me.CmbboxCoatLength.Location = New System.Drawing.Point(150, 252)
        Me.CmbboxCoatLength.Size = New System.Drawing.Size(200, 22)
        Me.CmbboxCoatLength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxCoatLength.Name = "CmbboxCoatLength"
        '
        'lblPattern
        '
        Me.lblPattern.AutoSize = True
        Me.lblPattern.Location = New System.Drawing.Point(370, 255)
        Me.lblPattern.Text = "Pattern"
        Me.lblPattern.Name = "lblPattern"
        '
        'CmbboxPattern
        '
        Me.CmbboxPattern.Location = New System.Drawing.Point(500, 252)
        Me.CmbboxPattern.Size = New System.Drawing.Size(200, 22)
        Me.CmbboxPattern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxPattern.Name = "CmbboxPattern"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(20, 290)
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Name = "lblDescription"
        '
        'TxtboxDescription
        '
        Me.TxtboxDescription.Location = New System.Drawing.Point(150, 287)
        Me.TxtboxDescription.Size = New System.Drawing.Size(730, 90)
        Me.TxtboxDescription.Multiline = True
        Me.TxtboxDescription.Name = "TxtboxDescription"
        '
        'BtnGetDescription
        '
        Me.BtnGetDescription.Location = New System.Drawing.Point(20, 315)
        Me.BtnGetDescription.Size = New System.Drawing.Size(120, 30)
        Me.BtnGetDescription.Text = "From Animal"
        Me.BtnGetDescription.Name = "BtnGetDescription"
        '
        'lblPhotos
        '
        Me.lblPhotos.AutoSize = True
        Me.lblPhotos.Location = New System.Drawing.Point(20, 390)
        Me.lblPhotos.Text = "Photos"
        Me.lblPhotos.Name = "lblPhotos"
        '
        'DgvPhotos
        '
        Me.DgvPhotos.Location = New System.Drawing.Point(150, 390)
        Me.DgvPhotos.Size = New System.Drawing.Size(730, 110)
        Me.DgvPhotos.AllowUserToAddRows = False
        Me.DgvPhotos.AllowUserToDeleteRows = False
        Me.DgvPhotos.ReadOnly = True
        Me.DgvPhotos.MultiSelect = True
        Me.DgvPhotos.RowHeadersWidth = 25
        Me.DgvPhotos.Name = "DgvPhotos"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(690, 520)
        Me.BtnSave.Size = New System.Drawing.Size(90, 30)
        Me.BtnSave.Text = "Save"
        Me.BtnSave.Name = "BtnSave"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(790, 520)
        Me.BtnClose.Size = New System.Drawing.Size(90, 30)
        Me.BtnClose.Text = "Close"
        Me.BtnClose.Name = "BtnClose"
        '
        'Frm1RescueGroupsValidation
        '
        Me.ClientSize = New System.Drawing.Size(900, 570)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblPrimaryBreed)
        Me.Controls.Add(Me.CmbboxPrimaryBreed)
        Me.Controls.Add(Me.lblSecondaryBreed)
        Me.Controls.Add(Me.CmbboxSecondaryBreed)
        Me.Controls.Add(Me.lblPrimaryColor)
        Me.Controls.Add(Me.CmbboxPrimaryColor)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.CmbboxSize)
        Me.Controls.Add(Me.lblAge)
        Me.Controls.Add(Me.CmbboxAge)
        Me.Controls.Add(Me.lblCoatLength)
        Me.Controls.Add(Me.CmbboxCoatLength)
        Me.Controls.Add(Me.lblPattern)
        Me.Controls.Add(Me.CmbboxPattern)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.TxtboxDescription)
        Me.Controls.Add(Me.BtnGetDescription)
        Me.Controls.Add(Me.lblPhotos)
        Me.Controls.Add(Me.DgvPhotos)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1RescueGroupsValidation"
        Me.Text = "Frm1RescueGroupsValidation"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblObjectIdentification As System.Windows.Forms.Label
    Friend WithEvents picboxPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents lblPrimaryBreed As System.Windows.Forms.Label
    Friend WithEvents CmbboxPrimaryBreed As System.Windows.Forms.ComboBox
    Friend WithEvents lblSecondaryBreed As System.Windows.Forms.Label
    Friend WithEvents CmbboxSecondaryBreed As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrimaryColor As System.Windows.Forms.Label
    Friend WithEvents CmbboxPrimaryColor As System.Windows.Forms.ComboBox
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents CmbboxSize As System.Windows.Forms.ComboBox
    Friend WithEvents lblAge As System.Windows.Forms.Label
    Friend WithEvents CmbboxAge As System.Windows.Forms.ComboBox
    Friend WithEvents lblCoatLength As System.Windows.Forms.Label
    Friend WithEvents CmbboxCoatLength As System.Windows.Forms.ComboBox
    Friend WithEvents lblPattern As System.Windows.Forms.Label
    Friend WithEvents CmbboxPattern As System.Windows.Forms.ComboBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents TxtboxDescription As System.Windows.Forms.TextBox
    Friend WithEvents BtnGetDescription As System.Windows.Forms.Button
    Friend WithEvents lblPhotos As System.Windows.Forms.Label
    Friend WithEvents DgvPhotos As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
