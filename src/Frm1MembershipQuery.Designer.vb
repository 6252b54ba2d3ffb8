<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1MembershipQuery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1MembershipQuery))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnHistory = New System.Windows.Forms.Button()
        Me.lblGo = New System.Windows.Forms.Label()
        Me.BtnCopySelected = New System.Windows.Forms.Button()
        Me.BtnCompSelected = New System.Windows.Forms.Button()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.DgvPeople = New System.Windows.Forms.DataGridView()
        Me.chkboxOther = New System.Windows.Forms.CheckBox()
        Me.pnTypes = New System.Windows.Forms.Panel()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.grpboxTimes = New System.Windows.Forms.GroupBox()
        Me.rbBoth = New System.Windows.Forms.RadioButton()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpBeginDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbRenewals = New System.Windows.Forms.RadioButton()
        Me.rbNewMembers = New System.Windows.Forms.RadioButton()
        Me.grpboxMembershipTimes = New System.Windows.Forms.GroupBox()
        Me.rbNeverAMember = New System.Windows.Forms.RadioButton()
        Me.rbExpiringMembers = New System.Windows.Forms.RadioButton()
        Me.rbFormerMembers = New System.Windows.Forms.RadioButton()
        Me.rbCurrentMembers = New System.Windows.Forms.RadioButton()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnTypes.SuspendLayout()
        Me.grpboxTimes.SuspendLayout()
        Me.grpboxMembershipTimes.SuspendLayout()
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 657)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(1082, 253)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 271
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit PCO")
        '
        'BtnHistory
        '
        Me.BtnHistory.Location = New System.Drawing.Point(1131, 301)
        Me.BtnHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Size = New System.Drawing.Size(129, 28)
        Me.BtnHistory.TabIndex = 170
        Me.BtnHistory.Text = "PCO History"
        Me.BtnHistory.UseVisualStyleBackColor = True
        '
        'lblGo
        '
        Me.lblGo.Image = CType(resources.GetObject("lblGo.Image"), System.Drawing.Image)
        Me.lblGo.Location = New System.Drawing.Point(1032, 140)
        Me.lblGo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGo.Name = "lblGo"
        Me.lblGo.Size = New System.Drawing.Size(53, 57)
        Me.lblGo.TabIndex = 168
        Me.lblGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnCopySelected
        '
        Me.BtnCopySelected.Location = New System.Drawing.Point(1131, 340)
        Me.BtnCopySelected.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCopySelected.Name = "BtnCopySelected"
        Me.BtnCopySelected.Size = New System.Drawing.Size(129, 28)
        Me.BtnCopySelected.TabIndex = 159
        Me.BtnCopySelected.Text = "Copy Selected"
        Me.BtnCopySelected.UseVisualStyleBackColor = True
        '
        'BtnCompSelected
        '
        Me.BtnCompSelected.Location = New System.Drawing.Point(1131, 379)
        Me.BtnCompSelected.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCompSelected.Name = "BtnCompSelected"
        Me.BtnCompSelected.Size = New System.Drawing.Size(129, 28)
        Me.BtnCompSelected.TabIndex = 155
        Me.BtnCompSelected.Text = "Comp Selected"
        Me.BtnCompSelected.UseVisualStyleBackColor = True
        '
        'lblResults
        '
        Me.lblResults.AutoSize = True
        Me.lblResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults.Location = New System.Drawing.Point(96, 590)
        Me.lblResults.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(83, 20)
        Me.lblResults.TabIndex = 153
        Me.lblResults.Text = "lblResults"
        '
        'DgvPeople
        '
        Me.DgvPeople.AllowUserToAddRows = False
        Me.DgvPeople.AllowUserToDeleteRows = False
        Me.DgvPeople.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPeople.Location = New System.Drawing.Point(96, 294)
        Me.DgvPeople.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvPeople.Name = "DgvPeople"
        Me.DgvPeople.ReadOnly = True
        Me.DgvPeople.RowHeadersWidth = 51
        Me.DgvPeople.Size = New System.Drawing.Size(1027, 282)
        Me.DgvPeople.TabIndex = 152
        '
        'chkboxOther
        '
        Me.chkboxOther.AutoSize = True
        Me.chkboxOther.Location = New System.Drawing.Point(655, 134)
        Me.chkboxOther.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxOther.Name = "chkboxOther"
        Me.chkboxOther.Size = New System.Drawing.Size(18, 17)
        Me.chkboxOther.TabIndex = 151
        Me.chkboxOther.UseVisualStyleBackColor = True
        '
        'pnTypes
        '
        Me.pnTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnTypes.Controls.Add(Me.rbAll)
        Me.pnTypes.Controls.Add(Me.rb5)
        Me.pnTypes.Controls.Add(Me.rb4)
        Me.pnTypes.Controls.Add(Me.rb3)
        Me.pnTypes.Controls.Add(Me.rb2)
        Me.pnTypes.Controls.Add(Me.rb1)
        Me.pnTypes.Location = New System.Drawing.Point(100, 199)
        Me.pnTypes.Margin = New System.Windows.Forms.Padding(4)
        Me.pnTypes.Name = "pnTypes"
        Me.pnTypes.Size = New System.Drawing.Size(557, 55)
        Me.pnTypes.TabIndex = 150
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Location = New System.Drawing.Point(479, 17)
        Me.rbAll.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(44, 21)
        Me.rbAll.TabIndex = 141
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "All"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'rb5
        '
        Me.rb5.AutoSize = True
        Me.rb5.Location = New System.Drawing.Point(373, 17)
        Me.rb5.Margin = New System.Windows.Forms.Padding(4)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(50, 21)
        Me.rb5.TabIndex = 140
        Me.rb5.TabStop = True
        Me.rb5.Text = "rb5"
        Me.rb5.UseVisualStyleBackColor = True
        Me.rb5.Visible = False
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(279, 17)
        Me.rb4.Margin = New System.Windows.Forms.Padding(4)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(50, 21)
        Me.rb4.TabIndex = 139
        Me.rb4.TabStop = True
        Me.rb4.Text = "rb4"
        Me.rb4.UseVisualStyleBackColor = True
        Me.rb4.Visible = False
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rb3.Location = New System.Drawing.Point(181, 17)
        Me.rb3.Margin = New System.Windows.Forms.Padding(4)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(50, 21)
        Me.rb3.TabIndex = 138
        Me.rb3.TabStop = True
        Me.rb3.Text = "rb3"
        Me.rb3.UseVisualStyleBackColor = True
        Me.rb3.Visible = False
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(99, 17)
        Me.rb2.Margin = New System.Windows.Forms.Padding(4)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(50, 21)
        Me.rb2.TabIndex = 137
        Me.rb2.TabStop = True
        Me.rb2.Text = "rb2"
        Me.rb2.UseVisualStyleBackColor = True
        Me.rb2.Visible = False
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rb1.Location = New System.Drawing.Point(7, 17)
        Me.rb1.Margin = New System.Windows.Forms.Padding(4)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(50, 21)
        Me.rb1.TabIndex = 136
        Me.rb1.TabStop = True
        Me.rb1.Text = "rb1"
        Me.rb1.UseVisualStyleBackColor = True
        Me.rb1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(111, 265)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 17)
        Me.Label2.TabIndex = 148
        Me.Label2.Text = "Last Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(199, 262)
        Me.TxtboxLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxLastName.TabIndex = 149
        '
        'grpboxTimes
        '
        Me.grpboxTimes.Controls.Add(Me.rbBoth)
        Me.grpboxTimes.Controls.Add(Me.dtpEndDate)
        Me.grpboxTimes.Controls.Add(Me.dtpBeginDate)
        Me.grpboxTimes.Controls.Add(Me.Label1)
        Me.grpboxTimes.Controls.Add(Me.rbRenewals)
        Me.grpboxTimes.Controls.Add(Me.rbNewMembers)
        Me.grpboxTimes.Location = New System.Drawing.Point(683, 134)
        Me.grpboxTimes.Margin = New System.Windows.Forms.Padding(4)
        Me.grpboxTimes.Name = "grpboxTimes"
        Me.grpboxTimes.Padding = New System.Windows.Forms.Padding(4)
        Me.grpboxTimes.Size = New System.Drawing.Size(316, 112)
        Me.grpboxTimes.TabIndex = 147
        Me.grpboxTimes.TabStop = False
        Me.grpboxTimes.Text = "Show"
        '
        'rbBoth
        '
        Me.rbBoth.AutoSize = True
        Me.rbBoth.Location = New System.Drawing.Point(15, 85)
        Me.rbBoth.Margin = New System.Windows.Forms.Padding(4)
        Me.rbBoth.Name = "rbBoth"
        Me.rbBoth.Size = New System.Drawing.Size(58, 21)
        Me.rbBoth.TabIndex = 5
        Me.rbBoth.TabStop = True
        Me.rbBoth.Text = "Both"
        Me.rbBoth.UseVisualStyleBackColor = True
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.Location = New System.Drawing.Point(156, 70)
        Me.dtpEndDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(129, 22)
        Me.dtpEndDate.TabIndex = 4
        '
        'dtpBeginDate
        '
        Me.dtpBeginDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpBeginDate.Location = New System.Drawing.Point(156, 21)
        Me.dtpBeginDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpBeginDate.Name = "dtpBeginDate"
        Me.dtpBeginDate.Size = New System.Drawing.Size(129, 22)
        Me.dtpBeginDate.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(196, 50)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "and"
        '
        'rbRenewals
        '
        Me.rbRenewals.AutoSize = True
        Me.rbRenewals.Location = New System.Drawing.Point(15, 54)
        Me.rbRenewals.Margin = New System.Windows.Forms.Padding(4)
        Me.rbRenewals.Name = "rbRenewals"
        Me.rbRenewals.Size = New System.Drawing.Size(90, 21)
        Me.rbRenewals.TabIndex = 1
        Me.rbRenewals.TabStop = True
        Me.rbRenewals.Text = "Renewals"
        Me.rbRenewals.UseVisualStyleBackColor = True
        '
        'rbNewMembers
        '
        Me.rbNewMembers.AutoSize = True
        Me.rbNewMembers.Location = New System.Drawing.Point(15, 26)
        Me.rbNewMembers.Margin = New System.Windows.Forms.Padding(4)
        Me.rbNewMembers.Name = "rbNewMembers"
        Me.rbNewMembers.Size = New System.Drawing.Size(118, 21)
        Me.rbNewMembers.TabIndex = 0
        Me.rbNewMembers.TabStop = True
        Me.rbNewMembers.Text = "New Members"
        Me.rbNewMembers.UseVisualStyleBackColor = True
        '
        'grpboxMembershipTimes
        '
        Me.grpboxMembershipTimes.Controls.Add(Me.rbNeverAMember)
        Me.grpboxMembershipTimes.Controls.Add(Me.rbExpiringMembers)
        Me.grpboxMembershipTimes.Controls.Add(Me.rbFormerMembers)
        Me.grpboxMembershipTimes.Controls.Add(Me.rbCurrentMembers)
        Me.grpboxMembershipTimes.Location = New System.Drawing.Point(100, 109)
        Me.grpboxMembershipTimes.Margin = New System.Windows.Forms.Padding(4)
        Me.grpboxMembershipTimes.Name = "grpboxMembershipTimes"
        Me.grpboxMembershipTimes.Padding = New System.Windows.Forms.Padding(4)
        Me.grpboxMembershipTimes.Size = New System.Drawing.Size(476, 84)
        Me.grpboxMembershipTimes.TabIndex = 146
        Me.grpboxMembershipTimes.TabStop = False
        Me.grpboxMembershipTimes.Text = "Show"
        '
        'rbNeverAMember
        '
        Me.rbNeverAMember.AutoSize = True
        Me.rbNeverAMember.Location = New System.Drawing.Point(15, 54)
        Me.rbNeverAMember.Margin = New System.Windows.Forms.Padding(4)
        Me.rbNeverAMember.Name = "rbNeverAMember"
        Me.rbNeverAMember.Size = New System.Drawing.Size(134, 21)
        Me.rbNeverAMember.TabIndex = 3
        Me.rbNeverAMember.TabStop = True
        Me.rbNeverAMember.Text = "Never a Member"
        Me.rbNeverAMember.UseVisualStyleBackColor = True
        '
        'rbExpiringMembers
        '
        Me.rbExpiringMembers.AutoSize = True
        Me.rbExpiringMembers.Location = New System.Drawing.Point(308, 25)
        Me.rbExpiringMembers.Margin = New System.Windows.Forms.Padding(4)
        Me.rbExpiringMembers.Name = "rbExpiringMembers"
        Me.rbExpiringMembers.Size = New System.Drawing.Size(141, 21)
        Me.rbExpiringMembers.TabIndex = 2
        Me.rbExpiringMembers.TabStop = True
        Me.rbExpiringMembers.Text = "Expiring Members"
        Me.rbExpiringMembers.UseVisualStyleBackColor = True
        '
        'rbFormerMembers
        '
        Me.rbFormerMembers.AutoSize = True
        Me.rbFormerMembers.Location = New System.Drawing.Point(164, 26)
        Me.rbFormerMembers.Margin = New System.Windows.Forms.Padding(4)
        Me.rbFormerMembers.Name = "rbFormerMembers"
        Me.rbFormerMembers.Size = New System.Drawing.Size(136, 21)
        Me.rbFormerMembers.TabIndex = 1
        Me.rbFormerMembers.TabStop = True
        Me.rbFormerMembers.Text = "Former Members"
        Me.rbFormerMembers.UseVisualStyleBackColor = True
        '
        'rbCurrentMembers
        '
        Me.rbCurrentMembers.AutoSize = True
        Me.rbCurrentMembers.Location = New System.Drawing.Point(15, 27)
        Me.rbCurrentMembers.Margin = New System.Windows.Forms.Padding(4)
        Me.rbCurrentMembers.Name = "rbCurrentMembers"
        Me.rbCurrentMembers.Size = New System.Drawing.Size(138, 21)
        Me.rbCurrentMembers.TabIndex = 0
        Me.rbCurrentMembers.TabStop = True
        Me.rbCurrentMembers.Text = "Current Members"
        Me.rbCurrentMembers.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1118, 640)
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
        Me.BtnClose.Location = New System.Drawing.Point(1226, 640)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1MembershipQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1339, 687)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnHistory)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblGo)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnCopySelected)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnCompSelected)
        Me.Controls.Add(Me.lblResults)
        Me.Controls.Add(Me.DgvPeople)
        Me.Controls.Add(Me.grpboxMembershipTimes)
        Me.Controls.Add(Me.chkboxOther)
        Me.Controls.Add(Me.grpboxTimes)
        Me.Controls.Add(Me.pnTypes)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.Label2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1MembershipQuery"
        Me.Text = "Frm1MembershipQuery"
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnTypes.ResumeLayout(False)
        Me.pnTypes.PerformLayout()
        Me.grpboxTimes.ResumeLayout(False)
        Me.grpboxTimes.PerformLayout()
        Me.grpboxMembershipTimes.ResumeLayout(False)
        Me.grpboxMembershipTimes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents chkboxOther As CheckBox
    Friend WithEvents pnTypes As Panel
    Friend WithEvents rbAll As RadioButton
    Friend WithEvents rb5 As RadioButton
    Friend WithEvents rb4 As RadioButton
    Friend WithEvents rb3 As RadioButton
    Friend WithEvents rb2 As RadioButton
    Friend WithEvents rb1 As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents grpboxTimes As GroupBox
    Friend WithEvents rbBoth As RadioButton
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents dtpBeginDate As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents rbRenewals As RadioButton
    Friend WithEvents rbNewMembers As RadioButton
    Friend WithEvents grpboxMembershipTimes As GroupBox
    Friend WithEvents rbNeverAMember As RadioButton
    Friend WithEvents rbExpiringMembers As RadioButton
    Friend WithEvents rbFormerMembers As RadioButton
    Friend WithEvents rbCurrentMembers As RadioButton
    Friend WithEvents DgvPeople As DataGridView
    Friend WithEvents lblResults As Label
    Friend WithEvents BtnCompSelected As Button
    Friend WithEvents BtnCopySelected As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblGo As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnHistory As Button
    Friend WithEvents BtnEdit As PictureBox
End Class
