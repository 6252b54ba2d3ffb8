<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1MilestoneQuery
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1MilestoneQuery))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.lblGo = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbboxAnimalTypes = New System.Windows.Forms.ComboBox()
        Me.BtnCopySelection = New System.Windows.Forms.Button()
        Me.lblTotalDollars = New System.Windows.Forms.Label()
        Me.dtpBeginDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.grpboxActions = New System.Windows.Forms.GroupBox()
        Me.rbFosterReturns = New System.Windows.Forms.RadioButton()
        Me.rbReIntakes = New System.Windows.Forms.RadioButton()
        Me.rbFosters = New System.Windows.Forms.RadioButton()
        Me.rbReturnsToOwner = New System.Windows.Forms.RadioButton()
        Me.rbTransfers = New System.Windows.Forms.RadioButton()
        Me.rbIntakes = New System.Windows.Forms.RadioButton()
        Me.rbAdoption = New System.Windows.Forms.RadioButton()
        Me.rbAdoptionReturn = New System.Windows.Forms.RadioButton()
        Me.rbReleased = New System.Windows.Forms.RadioButton()
        Me.rbDeath = New System.Windows.Forms.RadioButton()
        Me.rbFound = New System.Windows.Forms.RadioButton()
        Me.rbLost = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtboxAnimalName = New System.Windows.Forms.TextBox()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.dgvMilestones = New System.Windows.Forms.DataGridView()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnCenterContent.SuspendLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpboxActions.SuspendLayout()
        CType(Me.dgvMilestones, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(11, 583)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.Color.Transparent
        Me.pnCenterContent.Controls.Add(Me.BtnEdit)
        Me.pnCenterContent.Controls.Add(Me.lblGo)
        Me.pnCenterContent.Controls.Add(Me.Label4)
        Me.pnCenterContent.Controls.Add(Me.CmbboxAnimalTypes)
        Me.pnCenterContent.Controls.Add(Me.BtnCopySelection)
        Me.pnCenterContent.Controls.Add(Me.lblTotalDollars)
        Me.pnCenterContent.Controls.Add(Me.dtpBeginDate)
        Me.pnCenterContent.Controls.Add(Me.Label1)
        Me.pnCenterContent.Controls.Add(Me.lblResults)
        Me.pnCenterContent.Controls.Add(Me.dtpEndDate)
        Me.pnCenterContent.Controls.Add(Me.grpboxActions)
        Me.pnCenterContent.Controls.Add(Me.Label2)
        Me.pnCenterContent.Controls.Add(Me.TxtboxAnimalName)
        Me.pnCenterContent.Controls.Add(Me.lblAnimalName)
        Me.pnCenterContent.Controls.Add(Me.dgvMilestones)
        Me.pnCenterContent.Location = New System.Drawing.Point(57, 98)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(1259, 466)
        Me.pnCenterContent.TabIndex = 5
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(1056, 101)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 146
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit Milestone")
        '
        'lblGo
        '
        Me.lblGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGo.Image = CType(resources.GetObject("lblGo.Image"), System.Drawing.Image)
        Me.lblGo.Location = New System.Drawing.Point(1124, 25)
        Me.lblGo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGo.Name = "lblGo"
        Me.lblGo.Size = New System.Drawing.Size(53, 57)
        Me.lblGo.TabIndex = 167
        Me.lblGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 132)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 17)
        Me.Label4.TabIndex = 135
        Me.Label4.Text = "Animal Type"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbboxAnimalTypes
        '
        Me.CmbboxAnimalTypes.FormattingEnabled = True
        Me.CmbboxAnimalTypes.Items.AddRange(New Object() {"All"})
        Me.CmbboxAnimalTypes.Location = New System.Drawing.Point(20, 154)
        Me.CmbboxAnimalTypes.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbboxAnimalTypes.Name = "CmbboxAnimalTypes"
        Me.CmbboxAnimalTypes.Size = New System.Drawing.Size(131, 24)
        Me.CmbboxAnimalTypes.TabIndex = 134
        Me.CmbboxAnimalTypes.Text = "All"
        '
        'BtnCopySelection
        '
        Me.BtnCopySelection.Location = New System.Drawing.Point(1107, 160)
        Me.BtnCopySelection.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCopySelection.Name = "BtnCopySelection"
        Me.BtnCopySelection.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnCopySelection.Size = New System.Drawing.Size(131, 31)
        Me.BtnCopySelection.TabIndex = 133
        Me.BtnCopySelection.Text = "Copy Selection"
        Me.BtnCopySelection.UseVisualStyleBackColor = True
        '
        'lblTotalDollars
        '
        Me.lblTotalDollars.AutoSize = True
        Me.lblTotalDollars.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDollars.Location = New System.Drawing.Point(195, 428)
        Me.lblTotalDollars.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotalDollars.Name = "lblTotalDollars"
        Me.lblTotalDollars.Size = New System.Drawing.Size(117, 20)
        Me.lblTotalDollars.TabIndex = 131
        Me.lblTotalDollars.Text = "lblTotalDollars"
        '
        'dtpBeginDate
        '
        Me.dtpBeginDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpBeginDate.Location = New System.Drawing.Point(945, 25)
        Me.dtpBeginDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpBeginDate.MaxDate = New Date(3000, 1, 1, 0, 0, 0, 0)
        Me.dtpBeginDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpBeginDate.Name = "dtpBeginDate"
        Me.dtpBeginDate.Size = New System.Drawing.Size(136, 22)
        Me.dtpBeginDate.TabIndex = 126
        Me.dtpBeginDate.Value = New Date(2018, 8, 9, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(856, 32)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 17)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = "Begin Date"
        '
        'lblResults
        '
        Me.lblResults.AutoSize = True
        Me.lblResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults.Location = New System.Drawing.Point(195, 407)
        Me.lblResults.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(83, 20)
        Me.lblResults.TabIndex = 130
        Me.lblResults.Text = "lblResults"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.Location = New System.Drawing.Point(943, 63)
        Me.dtpEndDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpEndDate.MaxDate = New Date(3000, 1, 1, 0, 0, 0, 0)
        Me.dtpEndDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(139, 22)
        Me.dtpEndDate.TabIndex = 127
        Me.dtpEndDate.Value = New Date(2018, 8, 9, 0, 0, 0, 0)
        '
        'grpboxActions
        '
        Me.grpboxActions.Controls.Add(Me.rbFosterReturns)
        Me.grpboxActions.Controls.Add(Me.rbReIntakes)
        Me.grpboxActions.Controls.Add(Me.rbFosters)
        Me.grpboxActions.Controls.Add(Me.rbReturnsToOwner)
        Me.grpboxActions.Controls.Add(Me.rbTransfers)
        Me.grpboxActions.Controls.Add(Me.rbIntakes)
        Me.grpboxActions.Controls.Add(Me.rbAdoption)
        Me.grpboxActions.Controls.Add(Me.rbAdoptionReturn)
        Me.grpboxActions.Controls.Add(Me.rbReleased)
        Me.grpboxActions.Controls.Add(Me.rbDeath)
        Me.grpboxActions.Controls.Add(Me.rbFound)
        Me.grpboxActions.Controls.Add(Me.rbLost)
        Me.grpboxActions.Location = New System.Drawing.Point(61, 11)
        Me.grpboxActions.Margin = New System.Windows.Forms.Padding(4)
        Me.grpboxActions.Name = "grpboxActions"
        Me.grpboxActions.Padding = New System.Windows.Forms.Padding(4)
        Me.grpboxActions.Size = New System.Drawing.Size(768, 85)
        Me.grpboxActions.TabIndex = 59
        Me.grpboxActions.TabStop = False
        Me.grpboxActions.Text = "Milestones"
        '
        'rbFosterReturns
        '
        Me.rbFosterReturns.AutoSize = True
        Me.rbFosterReturns.Location = New System.Drawing.Point(463, 23)
        Me.rbFosterReturns.Margin = New System.Windows.Forms.Padding(4)
        Me.rbFosterReturns.Name = "rbFosterReturns"
        Me.rbFosterReturns.Size = New System.Drawing.Size(123, 21)
        Me.rbFosterReturns.TabIndex = 28
        Me.rbFosterReturns.Text = "Foster Returns"
        Me.rbFosterReturns.UseVisualStyleBackColor = True
        '
        'rbReIntakes
        '
        Me.rbReIntakes.AutoSize = True
        Me.rbReIntakes.Location = New System.Drawing.Point(393, 57)
        Me.rbReIntakes.Margin = New System.Windows.Forms.Padding(4)
        Me.rbReIntakes.Name = "rbReIntakes"
        Me.rbReIntakes.Size = New System.Drawing.Size(92, 21)
        Me.rbReIntakes.TabIndex = 25
        Me.rbReIntakes.Text = "ReIntakes"
        Me.rbReIntakes.UseVisualStyleBackColor = True
        '
        'rbFosters
        '
        Me.rbFosters.AutoSize = True
        Me.rbFosters.Location = New System.Drawing.Point(360, 23)
        Me.rbFosters.Margin = New System.Windows.Forms.Padding(4)
        Me.rbFosters.Name = "rbFosters"
        Me.rbFosters.Size = New System.Drawing.Size(76, 21)
        Me.rbFosters.TabIndex = 27
        Me.rbFosters.Text = "Fosters"
        Me.rbFosters.UseVisualStyleBackColor = True
        '
        'rbReturnsToOwner
        '
        Me.rbReturnsToOwner.AutoSize = True
        Me.rbReturnsToOwner.Location = New System.Drawing.Point(228, 57)
        Me.rbReturnsToOwner.Margin = New System.Windows.Forms.Padding(4)
        Me.rbReturnsToOwner.Name = "rbReturnsToOwner"
        Me.rbReturnsToOwner.Size = New System.Drawing.Size(140, 21)
        Me.rbReturnsToOwner.TabIndex = 24
        Me.rbReturnsToOwner.Text = "Returns to Owner"
        Me.rbReturnsToOwner.UseVisualStyleBackColor = True
        '
        'rbTransfers
        '
        Me.rbTransfers.AutoSize = True
        Me.rbTransfers.Location = New System.Drawing.Point(128, 57)
        Me.rbTransfers.Margin = New System.Windows.Forms.Padding(4)
        Me.rbTransfers.Name = "rbTransfers"
        Me.rbTransfers.Size = New System.Drawing.Size(90, 21)
        Me.rbTransfers.TabIndex = 26
        Me.rbTransfers.Text = "Transfers"
        Me.rbTransfers.UseVisualStyleBackColor = True
        '
        'rbIntakes
        '
        Me.rbIntakes.AutoSize = True
        Me.rbIntakes.Location = New System.Drawing.Point(23, 23)
        Me.rbIntakes.Margin = New System.Windows.Forms.Padding(4)
        Me.rbIntakes.Name = "rbIntakes"
        Me.rbIntakes.Size = New System.Drawing.Size(74, 21)
        Me.rbIntakes.TabIndex = 23
        Me.rbIntakes.Text = "Intakes"
        Me.rbIntakes.UseVisualStyleBackColor = True
        '
        'rbAdoption
        '
        Me.rbAdoption.AutoSize = True
        Me.rbAdoption.Location = New System.Drawing.Point(109, 23)
        Me.rbAdoption.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAdoption.Name = "rbAdoption"
        Me.rbAdoption.Size = New System.Drawing.Size(92, 21)
        Me.rbAdoption.TabIndex = 21
        Me.rbAdoption.Text = "Adoptions"
        Me.rbAdoption.UseVisualStyleBackColor = True
        '
        'rbAdoptionReturn
        '
        Me.rbAdoptionReturn.AutoSize = True
        Me.rbAdoptionReturn.Location = New System.Drawing.Point(209, 23)
        Me.rbAdoptionReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAdoptionReturn.Name = "rbAdoptionReturn"
        Me.rbAdoptionReturn.Size = New System.Drawing.Size(139, 21)
        Me.rbAdoptionReturn.TabIndex = 22
        Me.rbAdoptionReturn.Text = "Adoption Returns"
        Me.rbAdoptionReturn.UseVisualStyleBackColor = True
        '
        'rbReleased
        '
        Me.rbReleased.AutoSize = True
        Me.rbReleased.Location = New System.Drawing.Point(27, 57)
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
        Me.rbDeath.Location = New System.Drawing.Point(516, 57)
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
        Me.rbFound.Location = New System.Drawing.Point(683, 23)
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
        Me.rbLost.Location = New System.Drawing.Point(615, 23)
        Me.rbLost.Margin = New System.Windows.Forms.Padding(4)
        Me.rbLost.Name = "rbLost"
        Me.rbLost.Size = New System.Drawing.Size(56, 21)
        Me.rbLost.TabIndex = 14
        Me.rbLost.Text = "Lost"
        Me.rbLost.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(864, 65)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 17)
        Me.Label2.TabIndex = 125
        Me.Label2.Text = "End Date"
        '
        'TxtboxAnimalName
        '
        Me.TxtboxAnimalName.Location = New System.Drawing.Point(273, 112)
        Me.TxtboxAnimalName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAnimalName.Name = "TxtboxAnimalName"
        Me.TxtboxAnimalName.Size = New System.Drawing.Size(145, 22)
        Me.TxtboxAnimalName.TabIndex = 121
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(175, 116)
        Me.lblAnimalName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Size = New System.Drawing.Size(91, 17)
        Me.lblAnimalName.TabIndex = 122
        Me.lblAnimalName.Text = "Animal Name"
        Me.lblAnimalName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvMilestones
        '
        Me.dgvMilestones.AllowUserToAddRows = False
        Me.dgvMilestones.AllowUserToDeleteRows = False
        Me.dgvMilestones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMilestones.Location = New System.Drawing.Point(177, 142)
        Me.dgvMilestones.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvMilestones.Name = "dgvMilestones"
        Me.dgvMilestones.ReadOnly = True
        Me.dgvMilestones.RowHeadersWidth = 51
        Me.dgvMilestones.Size = New System.Drawing.Size(921, 258)
        Me.dgvMilestones.TabIndex = 120
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1135, 572)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 23
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(1243, 572)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1MilestoneQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1347, 613)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1MilestoneQuery"
        Me.Text = "Frm1MilestoneQuery"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpboxActions.ResumeLayout(False)
        Me.grpboxActions.PerformLayout()
        CType(Me.dgvMilestones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents grpboxActions As GroupBox
    Friend WithEvents rbReIntakes As RadioButton
    Friend WithEvents rbReturnsToOwner As RadioButton
    Friend WithEvents rbIntakes As RadioButton
    Friend WithEvents rbAdoption As RadioButton
    Friend WithEvents rbAdoptionReturn As RadioButton
    Friend WithEvents rbReleased As RadioButton
    Friend WithEvents rbDeath As RadioButton
    Friend WithEvents rbFound As RadioButton
    Friend WithEvents rbLost As RadioButton
    Friend WithEvents TxtboxAnimalName As TextBox
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents dgvMilestones As DataGridView
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents dtpBeginDate As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblTotalDollars As Label
    Friend WithEvents lblResults As Label
    Friend WithEvents BtnCopySelection As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents CmbboxAnimalTypes As ComboBox
    Friend WithEvents rbFosterReturns As RadioButton
    Friend WithEvents rbFosters As RadioButton
    Friend WithEvents rbTransfers As RadioButton
    Friend WithEvents BtnClose As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblGo As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
End Class
