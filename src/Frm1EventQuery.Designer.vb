<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1EventQuery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1EventQuery))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnHistory = New System.Windows.Forms.Button()
        Me.lblGo = New System.Windows.Forms.Label()
        Me.BtnCopySelection = New System.Windows.Forms.Button()
        Me.lblTotals2 = New System.Windows.Forms.Label()
        Me.lblTotals1 = New System.Windows.Forms.Label()
        Me.DgvPeople = New System.Windows.Forms.DataGridView()
        Me.lstboxEvents = New System.Windows.Forms.ListBox()
        Me.grpboxRoleTypes = New System.Windows.Forms.GroupBox()
        Me.rbPrizeWinners = New System.Windows.Forms.RadioButton()
        Me.rbOther = New System.Windows.Forms.RadioButton()
        Me.rbSuppliers = New System.Windows.Forms.RadioButton()
        Me.rbAuctionWinners = New System.Windows.Forms.RadioButton()
        Me.rbVendors = New System.Windows.Forms.RadioButton()
        Me.rbDonors = New System.Windows.Forms.RadioButton()
        Me.rbAttendees = New System.Windows.Forms.RadioButton()
        Me.rbVolunteers = New System.Windows.Forms.RadioButton()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnCenterContent.SuspendLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpboxRoleTypes.SuspendLayout()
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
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
        Me.pnCenterContent.Controls.Add(Me.BtnHistory)
        Me.pnCenterContent.Controls.Add(Me.lblGo)
        Me.pnCenterContent.Controls.Add(Me.BtnCopySelection)
        Me.pnCenterContent.Controls.Add(Me.lblTotals2)
        Me.pnCenterContent.Controls.Add(Me.lblTotals1)
        Me.pnCenterContent.Controls.Add(Me.DgvPeople)
        Me.pnCenterContent.Controls.Add(Me.lstboxEvents)
        Me.pnCenterContent.Controls.Add(Me.grpboxRoleTypes)
        Me.pnCenterContent.Location = New System.Drawing.Point(44, 103)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(1267, 470)
        Me.pnCenterContent.TabIndex = 5
        '
        'BtnEdit
        '
        Me.BtnEdit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(1052, 54)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 272
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit Event Personnel Record")
        '
        'BtnHistory
        '
        Me.BtnHistory.Location = New System.Drawing.Point(1100, 115)
        Me.BtnHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Size = New System.Drawing.Size(129, 28)
        Me.BtnHistory.TabIndex = 171
        Me.BtnHistory.Text = "PCO History"
        Me.BtnHistory.UseVisualStyleBackColor = True
        '
        'lblGo
        '
        Me.lblGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGo.Image = CType(resources.GetObject("lblGo.Image"), System.Drawing.Image)
        Me.lblGo.Location = New System.Drawing.Point(987, 17)
        Me.lblGo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGo.Name = "lblGo"
        Me.lblGo.Size = New System.Drawing.Size(53, 57)
        Me.lblGo.TabIndex = 166
        Me.lblGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnCopySelection
        '
        Me.BtnCopySelection.Location = New System.Drawing.Point(1100, 151)
        Me.BtnCopySelection.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCopySelection.Name = "BtnCopySelection"
        Me.BtnCopySelection.Size = New System.Drawing.Size(128, 31)
        Me.BtnCopySelection.TabIndex = 161
        Me.BtnCopySelection.Text = "Copy Selection"
        Me.BtnCopySelection.UseVisualStyleBackColor = True
        '
        'lblTotals2
        '
        Me.lblTotals2.AutoSize = True
        Me.lblTotals2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotals2.Location = New System.Drawing.Point(581, 415)
        Me.lblTotals2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotals2.Name = "lblTotals2"
        Me.lblTotals2.Size = New System.Drawing.Size(59, 20)
        Me.lblTotals2.TabIndex = 159
        Me.lblTotals2.Text = "totals2"
        '
        'lblTotals1
        '
        Me.lblTotals1.AutoSize = True
        Me.lblTotals1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotals1.Location = New System.Drawing.Point(83, 415)
        Me.lblTotals1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotals1.Name = "lblTotals1"
        Me.lblTotals1.Size = New System.Drawing.Size(59, 20)
        Me.lblTotals1.TabIndex = 158
        Me.lblTotals1.Text = "totals1"
        '
        'DgvPeople
        '
        Me.DgvPeople.AllowUserToAddRows = False
        Me.DgvPeople.AllowUserToDeleteRows = False
        Me.DgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPeople.Location = New System.Drawing.Point(31, 95)
        Me.DgvPeople.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvPeople.Name = "DgvPeople"
        Me.DgvPeople.ReadOnly = True
        Me.DgvPeople.RowHeadersWidth = 51
        Me.DgvPeople.Size = New System.Drawing.Size(1061, 311)
        Me.DgvPeople.TabIndex = 156
        '
        'lstboxEvents
        '
        Me.lstboxEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstboxEvents.FormattingEnabled = True
        Me.lstboxEvents.ItemHeight = 20
        Me.lstboxEvents.Location = New System.Drawing.Point(51, 23)
        Me.lstboxEvents.Margin = New System.Windows.Forms.Padding(4)
        Me.lstboxEvents.Name = "lstboxEvents"
        Me.lstboxEvents.Size = New System.Drawing.Size(223, 64)
        Me.lstboxEvents.TabIndex = 155
        '
        'grpboxRoleTypes
        '
        Me.grpboxRoleTypes.Controls.Add(Me.rbPrizeWinners)
        Me.grpboxRoleTypes.Controls.Add(Me.rbOther)
        Me.grpboxRoleTypes.Controls.Add(Me.rbSuppliers)
        Me.grpboxRoleTypes.Controls.Add(Me.rbAuctionWinners)
        Me.grpboxRoleTypes.Controls.Add(Me.rbVendors)
        Me.grpboxRoleTypes.Controls.Add(Me.rbDonors)
        Me.grpboxRoleTypes.Controls.Add(Me.rbAttendees)
        Me.grpboxRoleTypes.Controls.Add(Me.rbVolunteers)
        Me.grpboxRoleTypes.Location = New System.Drawing.Point(302, 14)
        Me.grpboxRoleTypes.Margin = New System.Windows.Forms.Padding(4)
        Me.grpboxRoleTypes.Name = "grpboxRoleTypes"
        Me.grpboxRoleTypes.Padding = New System.Windows.Forms.Padding(4)
        Me.grpboxRoleTypes.Size = New System.Drawing.Size(668, 76)
        Me.grpboxRoleTypes.TabIndex = 153
        Me.grpboxRoleTypes.TabStop = False
        Me.grpboxRoleTypes.Text = "Show*"
        '
        'rbPrizeWinners
        '
        Me.rbPrizeWinners.AutoSize = True
        Me.rbPrizeWinners.Location = New System.Drawing.Point(167, 48)
        Me.rbPrizeWinners.Margin = New System.Windows.Forms.Padding(4)
        Me.rbPrizeWinners.Name = "rbPrizeWinners"
        Me.rbPrizeWinners.Size = New System.Drawing.Size(117, 21)
        Me.rbPrizeWinners.TabIndex = 11
        Me.rbPrizeWinners.TabStop = True
        Me.rbPrizeWinners.Text = "Prize Winners"
        Me.rbPrizeWinners.UseVisualStyleBackColor = True
        '
        'rbOther
        '
        Me.rbOther.AutoSize = True
        Me.rbOther.Location = New System.Drawing.Point(304, 48)
        Me.rbOther.Margin = New System.Windows.Forms.Padding(4)
        Me.rbOther.Name = "rbOther"
        Me.rbOther.Size = New System.Drawing.Size(65, 21)
        Me.rbOther.TabIndex = 10
        Me.rbOther.TabStop = True
        Me.rbOther.Text = "Other"
        Me.rbOther.UseVisualStyleBackColor = True
        '
        'rbSuppliers
        '
        Me.rbSuppliers.AutoSize = True
        Me.rbSuppliers.Location = New System.Drawing.Point(495, 21)
        Me.rbSuppliers.Margin = New System.Windows.Forms.Padding(4)
        Me.rbSuppliers.Name = "rbSuppliers"
        Me.rbSuppliers.Size = New System.Drawing.Size(88, 21)
        Me.rbSuppliers.TabIndex = 7
        Me.rbSuppliers.TabStop = True
        Me.rbSuppliers.Text = "Suppliers"
        Me.rbSuppliers.UseVisualStyleBackColor = True
        '
        'rbAuctionWinners
        '
        Me.rbAuctionWinners.AutoSize = True
        Me.rbAuctionWinners.Location = New System.Drawing.Point(17, 48)
        Me.rbAuctionWinners.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAuctionWinners.Name = "rbAuctionWinners"
        Me.rbAuctionWinners.Size = New System.Drawing.Size(132, 21)
        Me.rbAuctionWinners.TabIndex = 9
        Me.rbAuctionWinners.TabStop = True
        Me.rbAuctionWinners.Text = "Auction Winners"
        Me.rbAuctionWinners.UseVisualStyleBackColor = True
        '
        'rbVendors
        '
        Me.rbVendors.AutoSize = True
        Me.rbVendors.Location = New System.Drawing.Point(399, 21)
        Me.rbVendors.Margin = New System.Windows.Forms.Padding(4)
        Me.rbVendors.Name = "rbVendors"
        Me.rbVendors.Size = New System.Drawing.Size(82, 21)
        Me.rbVendors.TabIndex = 6
        Me.rbVendors.TabStop = True
        Me.rbVendors.Text = "Vendors"
        Me.rbVendors.UseVisualStyleBackColor = True
        '
        'rbDonors
        '
        Me.rbDonors.AutoSize = True
        Me.rbDonors.Location = New System.Drawing.Point(17, 21)
        Me.rbDonors.Margin = New System.Windows.Forms.Padding(4)
        Me.rbDonors.Name = "rbDonors"
        Me.rbDonors.Size = New System.Drawing.Size(75, 21)
        Me.rbDonors.TabIndex = 4
        Me.rbDonors.TabStop = True
        Me.rbDonors.Text = "Donors"
        Me.rbDonors.UseVisualStyleBackColor = True
        '
        'rbAttendees
        '
        Me.rbAttendees.AutoSize = True
        Me.rbAttendees.Location = New System.Drawing.Point(109, 21)
        Me.rbAttendees.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAttendees.Name = "rbAttendees"
        Me.rbAttendees.Size = New System.Drawing.Size(171, 21)
        Me.rbAttendees.TabIndex = 2
        Me.rbAttendees.TabStop = True
        Me.rbAttendees.Text = "Participants/Attendees"
        Me.rbAttendees.UseVisualStyleBackColor = True
        '
        'rbVolunteers
        '
        Me.rbVolunteers.AutoSize = True
        Me.rbVolunteers.Location = New System.Drawing.Point(291, 21)
        Me.rbVolunteers.Margin = New System.Windows.Forms.Padding(4)
        Me.rbVolunteers.Name = "rbVolunteers"
        Me.rbVolunteers.Size = New System.Drawing.Size(97, 21)
        Me.rbVolunteers.TabIndex = 1
        Me.rbVolunteers.TabStop = True
        Me.rbVolunteers.Text = "Volunteers"
        Me.rbVolunteers.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1128, 585)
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
        Me.BtnClose.Location = New System.Drawing.Point(1236, 585)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1EventQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1EventQuery"
        Me.Text = "Frm1EventQuery"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpboxRoleTypes.ResumeLayout(False)
        Me.grpboxRoleTypes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents BtnClose As Button
    Friend WithEvents lstboxEvents As ListBox
    Friend WithEvents grpboxRoleTypes As GroupBox
    Friend WithEvents rbPrizeWinners As RadioButton
    Friend WithEvents rbOther As RadioButton
    Friend WithEvents rbSuppliers As RadioButton
    Friend WithEvents rbAuctionWinners As RadioButton
    Friend WithEvents rbVendors As RadioButton
    Friend WithEvents rbDonors As RadioButton
    Friend WithEvents rbAttendees As RadioButton
    Friend WithEvents rbVolunteers As RadioButton
    Friend WithEvents DgvPeople As DataGridView
    Friend WithEvents BtnCopySelection As Button
    Friend WithEvents lblTotals2 As Label
    Friend WithEvents lblTotals1 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblGo As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnHistory As Button
    Friend WithEvents BtnEdit As PictureBox
End Class
