<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1NewMilestone
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1NewMilestone))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.grpboxActions = New System.Windows.Forms.GroupBox()
        Me.rbTransfer = New System.Windows.Forms.RadioButton()
        Me.rbReIntake = New System.Windows.Forms.RadioButton()
        Me.rbReturnedToOwner = New System.Windows.Forms.RadioButton()
        Me.rbNote = New System.Windows.Forms.RadioButton()
        Me.rbAdoption = New System.Windows.Forms.RadioButton()
        Me.rbFosterReturn = New System.Windows.Forms.RadioButton()
        Me.rbFoster = New System.Windows.Forms.RadioButton()
        Me.rbAdoptionReturn = New System.Windows.Forms.RadioButton()
        Me.rbReleased = New System.Windows.Forms.RadioButton()
        Me.rbDeath = New System.Windows.Forms.RadioButton()
        Me.rbFound = New System.Windows.Forms.RadioButton()
        Me.rbLost = New System.Windows.Forms.RadioButton()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.TxtboxAmount = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lblDetails = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.DgvPeople = New System.Windows.Forms.DataGridView()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnAddNew = New System.Windows.Forms.PictureBox()
        Me.BtnHistory = New System.Windows.Forms.Button()
        Me.grpboxActions.SuspendLayout()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Size = New System.Drawing.Size(176, 25)
        Me.lblObjectIdentification.TabIndex = 144
        Me.lblObjectIdentification.Text = "object identification"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(16, 601)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'grpboxActions
        '
        Me.grpboxActions.Controls.Add(Me.rbTransfer)
        Me.grpboxActions.Controls.Add(Me.rbReIntake)
        Me.grpboxActions.Controls.Add(Me.rbReturnedToOwner)
        Me.grpboxActions.Controls.Add(Me.rbNote)
        Me.grpboxActions.Controls.Add(Me.rbAdoption)
        Me.grpboxActions.Controls.Add(Me.rbFosterReturn)
        Me.grpboxActions.Controls.Add(Me.rbFoster)
        Me.grpboxActions.Controls.Add(Me.rbAdoptionReturn)
        Me.grpboxActions.Controls.Add(Me.rbReleased)
        Me.grpboxActions.Controls.Add(Me.rbDeath)
        Me.grpboxActions.Controls.Add(Me.rbFound)
        Me.grpboxActions.Controls.Add(Me.rbLost)
        Me.grpboxActions.Location = New System.Drawing.Point(96, 112)
        Me.grpboxActions.Margin = New System.Windows.Forms.Padding(4)
        Me.grpboxActions.Name = "grpboxActions"
        Me.grpboxActions.Padding = New System.Windows.Forms.Padding(4)
        Me.grpboxActions.Size = New System.Drawing.Size(169, 356)
        Me.grpboxActions.TabIndex = 194
        Me.grpboxActions.TabStop = False
        Me.grpboxActions.Text = "Milestone*"
        '
        'rbTransfer
        '
        Me.rbTransfer.AutoSize = True
        Me.rbTransfer.Location = New System.Drawing.Point(14, 321)
        Me.rbTransfer.Margin = New System.Windows.Forms.Padding(4)
        Me.rbTransfer.Name = "rbTransfer"
        Me.rbTransfer.Size = New System.Drawing.Size(83, 21)
        Me.rbTransfer.TabIndex = 29
        Me.rbTransfer.Text = "Transfer"
        Me.rbTransfer.UseVisualStyleBackColor = True
        '
        'rbReIntake
        '
        Me.rbReIntake.AutoSize = True
        Me.rbReIntake.Location = New System.Drawing.Point(14, 293)
        Me.rbReIntake.Margin = New System.Windows.Forms.Padding(4)
        Me.rbReIntake.Name = "rbReIntake"
        Me.rbReIntake.Size = New System.Drawing.Size(85, 21)
        Me.rbReIntake.TabIndex = 28
        Me.rbReIntake.Text = "ReIntake"
        Me.rbReIntake.UseVisualStyleBackColor = True
        '
        'rbReturnedToOwner
        '
        Me.rbReturnedToOwner.AutoSize = True
        Me.rbReturnedToOwner.Location = New System.Drawing.Point(14, 267)
        Me.rbReturnedToOwner.Margin = New System.Windows.Forms.Padding(4)
        Me.rbReturnedToOwner.Name = "rbReturnedToOwner"
        Me.rbReturnedToOwner.Size = New System.Drawing.Size(149, 21)
        Me.rbReturnedToOwner.TabIndex = 27
        Me.rbReturnedToOwner.Text = "Returned to Owner"
        Me.rbReturnedToOwner.UseVisualStyleBackColor = True
        '
        'rbNote
        '
        Me.rbNote.AutoSize = True
        Me.rbNote.Location = New System.Drawing.Point(14, 240)
        Me.rbNote.Margin = New System.Windows.Forms.Padding(4)
        Me.rbNote.Name = "rbNote"
        Me.rbNote.Size = New System.Drawing.Size(59, 21)
        Me.rbNote.TabIndex = 26
        Me.rbNote.Text = "Note"
        Me.rbNote.UseVisualStyleBackColor = True
        '
        'rbAdoption
        '
        Me.rbAdoption.AutoSize = True
        Me.rbAdoption.Location = New System.Drawing.Point(14, 23)
        Me.rbAdoption.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAdoption.Name = "rbAdoption"
        Me.rbAdoption.Size = New System.Drawing.Size(85, 21)
        Me.rbAdoption.TabIndex = 21
        Me.rbAdoption.Text = "Adoption"
        Me.rbAdoption.UseVisualStyleBackColor = True
        '
        'rbFosterReturn
        '
        Me.rbFosterReturn.AutoSize = True
        Me.rbFosterReturn.Location = New System.Drawing.Point(14, 103)
        Me.rbFosterReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.rbFosterReturn.Name = "rbFosterReturn"
        Me.rbFosterReturn.Size = New System.Drawing.Size(116, 21)
        Me.rbFosterReturn.TabIndex = 24
        Me.rbFosterReturn.Text = "Foster Return"
        Me.rbFosterReturn.UseVisualStyleBackColor = True
        '
        'rbFoster
        '
        Me.rbFoster.AutoSize = True
        Me.rbFoster.Location = New System.Drawing.Point(14, 78)
        Me.rbFoster.Margin = New System.Windows.Forms.Padding(4)
        Me.rbFoster.Name = "rbFoster"
        Me.rbFoster.Size = New System.Drawing.Size(69, 21)
        Me.rbFoster.TabIndex = 23
        Me.rbFoster.Text = "Foster"
        Me.rbFoster.UseVisualStyleBackColor = True
        '
        'rbAdoptionReturn
        '
        Me.rbAdoptionReturn.AutoSize = True
        Me.rbAdoptionReturn.Location = New System.Drawing.Point(14, 50)
        Me.rbAdoptionReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAdoptionReturn.Name = "rbAdoptionReturn"
        Me.rbAdoptionReturn.Size = New System.Drawing.Size(132, 21)
        Me.rbAdoptionReturn.TabIndex = 22
        Me.rbAdoptionReturn.Text = "Adoption Return"
        Me.rbAdoptionReturn.UseVisualStyleBackColor = True
        '
        'rbReleased
        '
        Me.rbReleased.AutoSize = True
        Me.rbReleased.Location = New System.Drawing.Point(14, 186)
        Me.rbReleased.Margin = New System.Windows.Forms.Padding(4)
        Me.rbReleased.Name = "rbReleased"
        Me.rbReleased.Size = New System.Drawing.Size(89, 21)
        Me.rbReleased.TabIndex = 20
        Me.rbReleased.Text = "Released"
        Me.rbReleased.UseVisualStyleBackColor = True
        '
        'rbDeath
        '
        Me.rbDeath.AutoSize = True
        Me.rbDeath.Location = New System.Drawing.Point(14, 213)
        Me.rbDeath.Margin = New System.Windows.Forms.Padding(4)
        Me.rbDeath.Name = "rbDeath"
        Me.rbDeath.Size = New System.Drawing.Size(67, 21)
        Me.rbDeath.TabIndex = 18
        Me.rbDeath.Text = "Death"
        Me.rbDeath.UseVisualStyleBackColor = True
        '
        'rbFound
        '
        Me.rbFound.AutoSize = True
        Me.rbFound.Location = New System.Drawing.Point(14, 159)
        Me.rbFound.Margin = New System.Windows.Forms.Padding(4)
        Me.rbFound.Name = "rbFound"
        Me.rbFound.Size = New System.Drawing.Size(69, 21)
        Me.rbFound.TabIndex = 16
        Me.rbFound.Text = "Found"
        Me.rbFound.UseVisualStyleBackColor = True
        '
        'rbLost
        '
        Me.rbLost.AutoSize = True
        Me.rbLost.Location = New System.Drawing.Point(12, 132)
        Me.rbLost.Margin = New System.Windows.Forms.Padding(4)
        Me.rbLost.Name = "rbLost"
        Me.rbLost.Size = New System.Drawing.Size(56, 21)
        Me.rbLost.TabIndex = 14
        Me.rbLost.Text = "Lost"
        Me.rbLost.UseVisualStyleBackColor = True
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(423, 398)
        Me.dtpDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpDate.MaxDate = New Date(3000, 1, 1, 0, 0, 0, 0)
        Me.dtpDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(135, 22)
        Me.dtpDate.TabIndex = 3
        Me.dtpDate.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(423, 476)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(604, 86)
        Me.TxtboxNotes.TabIndex = 5
        '
        'TxtboxAmount
        '
        Me.TxtboxAmount.Location = New System.Drawing.Point(423, 435)
        Me.TxtboxAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAmount.Name = "TxtboxAmount"
        Me.TxtboxAmount.Size = New System.Drawing.Size(92, 22)
        Me.TxtboxAmount.TabIndex = 4
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(304, 440)
        Me.lblAmount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(104, 17)
        Me.lblAmount.TabIndex = 192
        Me.lblAmount.Text = "Amount (if any)"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDetails
        '
        Me.lblDetails.AutoSize = True
        Me.lblDetails.Location = New System.Drawing.Point(363, 483)
        Me.lblDetails.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(45, 17)
        Me.lblDetails.TabIndex = 190
        Me.lblDetails.Text = "Notes"
        Me.lblDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(370, 403)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(43, 17)
        Me.lblDate.TabIndex = 191
        Me.lblDate.Text = "Date*"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(299, 159)
        Me.lblLastName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(76, 17)
        Me.lblLastName.TabIndex = 89
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(391, 154)
        Me.TxtboxLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(113, 22)
        Me.TxtboxLastName.TabIndex = 2
        '
        'DgvPeople
        '
        Me.DgvPeople.AllowUserToAddRows = False
        Me.DgvPeople.AllowUserToDeleteRows = False
        Me.DgvPeople.AllowUserToOrderColumns = True
        Me.DgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPeople.Location = New System.Drawing.Point(287, 184)
        Me.DgvPeople.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvPeople.MultiSelect = False
        Me.DgvPeople.Name = "DgvPeople"
        Me.DgvPeople.RowHeadersWidth = 51
        Me.DgvPeople.Size = New System.Drawing.Size(821, 187)
        Me.DgvPeople.TabIndex = 87
        Me.DgvPeople.TabStop = False
        '
        'picboxPhoto
        '
        Me.picboxPhoto.ErrorImage = Nothing
        Me.picboxPhoto.InitialImage = Nothing
        Me.picboxPhoto.Location = New System.Drawing.Point(1143, 4)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(200, 160)
        Me.picboxPhoto.TabIndex = 11
        Me.picboxPhoto.TabStop = False
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1012, 591)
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
        Me.BtnSave.Location = New System.Drawing.Point(1122, 591)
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
        Me.BtnClose.Location = New System.Drawing.Point(1234, 591)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(1068, 144)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 196
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Add Multiple PCOs")
        '
        'BtnAddNew
        '
        Me.BtnAddNew.BackgroundImage = CType(resources.GetObject("BtnAddNew.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAddNew.Location = New System.Drawing.Point(1016, 144)
        Me.BtnAddNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(40, 37)
        Me.BtnAddNew.TabIndex = 147
        Me.BtnAddNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnAddNew, "Add New PCO")
        '
        'BtnHistory
        '
        Me.BtnHistory.Location = New System.Drawing.Point(1122, 190)
        Me.BtnHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Size = New System.Drawing.Size(129, 28)
        Me.BtnHistory.TabIndex = 197
        Me.BtnHistory.Text = "PCO History"
        Me.BtnHistory.UseVisualStyleBackColor = True
        '
        'Frm1NewMilestone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 635)
        Me.Controls.Add(Me.BtnHistory)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.grpboxActions)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.TxtboxAmount)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblDetails)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.DgvPeople)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1NewMilestone"
        Me.Text = "Frm1NewMilestone"
        Me.grpboxActions.ResumeLayout(False)
        Me.grpboxActions.PerformLayout()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents DgvPeople As DataGridView
    Friend WithEvents lblLastName As Label
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents dtpDate As DateTimePicker
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents TxtboxAmount As TextBox
    Friend WithEvents lblAmount As Label
    Friend WithEvents lblDetails As Label
    Friend WithEvents lblDate As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents grpboxActions As GroupBox
    Friend WithEvents rbTransfer As RadioButton
    Friend WithEvents rbReIntake As RadioButton
    Friend WithEvents rbReturnedToOwner As RadioButton
    Friend WithEvents rbNote As RadioButton
    Friend WithEvents rbAdoption As RadioButton
    Friend WithEvents rbFosterReturn As RadioButton
    Friend WithEvents rbFoster As RadioButton
    Friend WithEvents rbAdoptionReturn As RadioButton
    Friend WithEvents rbReleased As RadioButton
    Friend WithEvents rbDeath As RadioButton
    Friend WithEvents rbFound As RadioButton
    Friend WithEvents rbLost As RadioButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents BtnHistory As Button
    Friend WithEvents BtnAddNew As PictureBox
End Class
