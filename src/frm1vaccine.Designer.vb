<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Vaccine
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1Vaccine))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.dtpExpirationDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstboxAnimals = New System.Windows.Forms.ListBox()
        Me.lblVaccineExplanation = New System.Windows.Forms.Label()
        Me.lblAnimal = New System.Windows.Forms.Label()
        Me.TxtboxKind = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.TxtboxSerialNumber = New System.Windows.Forms.TextBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.TxtboxManufacturer = New System.Windows.Forms.TextBox()
        Me.lblManufacturer = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.pnCenterContent.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(651, 11)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 655)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.SystemColors.Control
        Me.pnCenterContent.Controls.Add(Me.dtpExpirationDate)
        Me.pnCenterContent.Controls.Add(Me.Label1)
        Me.pnCenterContent.Controls.Add(Me.lstboxAnimals)
        Me.pnCenterContent.Controls.Add(Me.lblVaccineExplanation)
        Me.pnCenterContent.Controls.Add(Me.lblAnimal)
        Me.pnCenterContent.Controls.Add(Me.TxtboxKind)
        Me.pnCenterContent.Controls.Add(Me.lblZip)
        Me.pnCenterContent.Controls.Add(Me.TxtboxSerialNumber)
        Me.pnCenterContent.Controls.Add(Me.lblState)
        Me.pnCenterContent.Controls.Add(Me.TxtboxManufacturer)
        Me.pnCenterContent.Controls.Add(Me.lblManufacturer)
        Me.pnCenterContent.Location = New System.Drawing.Point(156, 101)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(1052, 532)
        Me.pnCenterContent.TabIndex = 5
        '
        'dtpExpirationDate
        '
        Me.dtpExpirationDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpirationDate.Location = New System.Drawing.Point(447, 443)
        Me.dtpExpirationDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpExpirationDate.Name = "dtpExpirationDate"
        Me.dtpExpirationDate.Size = New System.Drawing.Size(131, 22)
        Me.dtpExpirationDate.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(163, 55)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(706, 40)
        Me.Label1.TabIndex = 267
        Me.Label1.Text = "Note:  Only enter vaccines here that are part of your shelter's/rescue's inventory" &
    " of vaccines. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "They will then be available to be selected on the vaccination scree" &
    "n."
        '
        'lstboxAnimals
        '
        Me.lstboxAnimals.FormattingEnabled = True
        Me.lstboxAnimals.ItemHeight = 16
        Me.lstboxAnimals.Location = New System.Drawing.Point(447, 187)
        Me.lstboxAnimals.Margin = New System.Windows.Forms.Padding(4)
        Me.lstboxAnimals.Name = "lstboxAnimals"
        Me.lstboxAnimals.Size = New System.Drawing.Size(187, 132)
        Me.lstboxAnimals.TabIndex = 1
        '
        'lblVaccineExplanation
        '
        Me.lblVaccineExplanation.AutoSize = True
        Me.lblVaccineExplanation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblVaccineExplanation.Location = New System.Drawing.Point(124, 132)
        Me.lblVaccineExplanation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVaccineExplanation.Name = "lblVaccineExplanation"
        Me.lblVaccineExplanation.Size = New System.Drawing.Size(300, 34)
        Me.lblVaccineExplanation.TabIndex = 265
        Me.lblVaccineExplanation.Text = "Enter the kind of vaccine.  Examples would be " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FVRCP, DHPP,  or Rabies*"
        Me.lblVaccineExplanation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAnimal
        '
        Me.lblAnimal.AutoSize = True
        Me.lblAnimal.Location = New System.Drawing.Point(335, 187)
        Me.lblAnimal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimal.Name = "lblAnimal"
        Me.lblAnimal.Size = New System.Drawing.Size(102, 17)
        Me.lblAnimal.TabIndex = 264
        Me.lblAnimal.Text = "Vaccine is for* " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblAnimal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TxtboxKind
        '
        Me.TxtboxKind.Location = New System.Drawing.Point(447, 138)
        Me.TxtboxKind.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxKind.Name = "TxtboxKind"
        Me.TxtboxKind.Size = New System.Drawing.Size(185, 22)
        Me.TxtboxKind.TabIndex = 0
        '
        'lblZip
        '
        Me.lblZip.AutoSize = True
        Me.lblZip.Location = New System.Drawing.Point(327, 446)
        Me.lblZip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(109, 17)
        Me.lblZip.TabIndex = 262
        Me.lblZip.Text = "Expiration Date*"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxSerialNumber
        '
        Me.TxtboxSerialNumber.Location = New System.Drawing.Point(447, 394)
        Me.TxtboxSerialNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxSerialNumber.Name = "TxtboxSerialNumber"
        Me.TxtboxSerialNumber.Size = New System.Drawing.Size(117, 22)
        Me.TxtboxSerialNumber.TabIndex = 3
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(335, 402)
        Me.lblState.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(98, 17)
        Me.lblState.TabIndex = 260
        Me.lblState.Text = "Serial Number"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxManufacturer
        '
        Me.TxtboxManufacturer.Location = New System.Drawing.Point(447, 350)
        Me.TxtboxManufacturer.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxManufacturer.Name = "TxtboxManufacturer"
        Me.TxtboxManufacturer.Size = New System.Drawing.Size(156, 22)
        Me.TxtboxManufacturer.TabIndex = 2
        '
        'lblManufacturer
        '
        Me.lblManufacturer.AutoSize = True
        Me.lblManufacturer.Location = New System.Drawing.Point(340, 354)
        Me.lblManufacturer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblManufacturer.Name = "lblManufacturer"
        Me.lblManufacturer.Size = New System.Drawing.Size(92, 17)
        Me.lblManufacturer.TabIndex = 261
        Me.lblManufacturer.Text = "Manufacturer"
        Me.lblManufacturer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(906, 644)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 23
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave.Location = New System.Drawing.Point(1122, 644)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 17
        Me.BtnSave.Text = "Save"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(1230, 644)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(1014, 644)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 268
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1Vaccine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 687)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1Vaccine"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents dtpExpirationDate As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents lstboxAnimals As ListBox
    Friend WithEvents lblVaccineExplanation As Label
    Friend WithEvents lblAnimal As Label
    Friend WithEvents TxtboxKind As TextBox
    Friend WithEvents lblZip As Label
    Friend WithEvents TxtboxSerialNumber As TextBox
    Friend WithEvents lblState As Label
    Friend WithEvents TxtboxManufacturer As TextBox
    Friend WithEvents lblManufacturer As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
End Class
