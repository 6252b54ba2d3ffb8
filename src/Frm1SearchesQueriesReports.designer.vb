<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1SearchesQueriesReports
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1SearchesQueriesReports))
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.BtnDonationsQuery = New System.Windows.Forms.Button()
        Me.BtnEventQuery = New System.Windows.Forms.Button()
        Me.BtnMembershipQuery = New System.Windows.Forms.Button()
        Me.BtnHealthQuery = New System.Windows.Forms.Button()
        Me.BtnAnimalMilestoneQuery = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnCurrentFosters = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Frm1SNVouchersQuery = New System.Windows.Forms.Button()
        Me.BtnVolunteerReport = New System.Windows.Forms.Button()
        Me.BtnAnimalHealthReport = New System.Windows.Forms.Button()
        Me.BtnAnimalReport = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BtnMedReminders = New System.Windows.Forms.Button()
        Me.BtnVaccProcReminders = New System.Windows.Forms.Button()
        Me.BtnEventPersonnelSearch = New System.Windows.Forms.Button()
        Me.BtnMembershipSearch = New System.Windows.Forms.Button()
        Me.BtnDonationSearch = New System.Windows.Forms.Button()
        Me.BtnAnimalMilestoneSearch = New System.Windows.Forms.Button()
        Me.BtnPeopleSearch = New System.Windows.Forms.Button()
        Me.BtnAnimalSearch = New System.Windows.Forms.Button()
        Me.BtnGroupMembersSearch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnAnimalHealthSearch = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnSNVouchersSearch = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 590)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1090, 573)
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
        Me.BtnClose.Location = New System.Drawing.Point(1203, 573)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 4
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(491, 19)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "lblTitle"
        '
        'BtnDonationsQuery
        '
        Me.BtnDonationsQuery.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDonationsQuery.Location = New System.Drawing.Point(20, 173)
        Me.BtnDonationsQuery.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDonationsQuery.Name = "BtnDonationsQuery"
        Me.BtnDonationsQuery.Size = New System.Drawing.Size(220, 31)
        Me.BtnDonationsQuery.TabIndex = 2
        Me.BtnDonationsQuery.Text = "Donations"
        Me.BtnDonationsQuery.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDonationsQuery.UseVisualStyleBackColor = True
        '
        'BtnEventQuery
        '
        Me.BtnEventQuery.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEventQuery.Location = New System.Drawing.Point(20, 249)
        Me.BtnEventQuery.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEventQuery.Name = "BtnEventQuery"
        Me.BtnEventQuery.Size = New System.Drawing.Size(220, 31)
        Me.BtnEventQuery.TabIndex = 5
        Me.BtnEventQuery.Text = "Event Personnel"
        Me.BtnEventQuery.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEventQuery.UseVisualStyleBackColor = True
        '
        'BtnMembershipQuery
        '
        Me.BtnMembershipQuery.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMembershipQuery.Location = New System.Drawing.Point(20, 212)
        Me.BtnMembershipQuery.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnMembershipQuery.Name = "BtnMembershipQuery"
        Me.BtnMembershipQuery.Size = New System.Drawing.Size(220, 31)
        Me.BtnMembershipQuery.TabIndex = 4
        Me.BtnMembershipQuery.Text = "Memberships"
        Me.BtnMembershipQuery.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMembershipQuery.UseVisualStyleBackColor = True
        '
        'BtnHealthQuery
        '
        Me.BtnHealthQuery.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHealthQuery.Location = New System.Drawing.Point(20, 98)
        Me.BtnHealthQuery.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHealthQuery.Name = "BtnHealthQuery"
        Me.BtnHealthQuery.Size = New System.Drawing.Size(220, 31)
        Me.BtnHealthQuery.TabIndex = 3
        Me.BtnHealthQuery.Text = "Animal Health"
        Me.BtnHealthQuery.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHealthQuery.UseVisualStyleBackColor = True
        '
        'BtnAnimalMilestoneQuery
        '
        Me.BtnAnimalMilestoneQuery.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnimalMilestoneQuery.Location = New System.Drawing.Point(20, 60)
        Me.BtnAnimalMilestoneQuery.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAnimalMilestoneQuery.Name = "BtnAnimalMilestoneQuery"
        Me.BtnAnimalMilestoneQuery.Size = New System.Drawing.Size(220, 31)
        Me.BtnAnimalMilestoneQuery.TabIndex = 0
        Me.BtnAnimalMilestoneQuery.Text = "Animal Milestones"
        Me.BtnAnimalMilestoneQuery.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnimalMilestoneQuery.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(57, 17)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 27)
        Me.Label4.TabIndex = 91
        Me.Label4.Text = "Queries"
        '
        'BtnCurrentFosters
        '
        Me.BtnCurrentFosters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCurrentFosters.Location = New System.Drawing.Point(20, 134)
        Me.BtnCurrentFosters.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCurrentFosters.Name = "BtnCurrentFosters"
        Me.BtnCurrentFosters.Size = New System.Drawing.Size(220, 31)
        Me.BtnCurrentFosters.TabIndex = 1
        Me.BtnCurrentFosters.Text = "Current Fosters"
        Me.BtnCurrentFosters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCurrentFosters.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Frm1SNVouchersQuery)
        Me.Panel2.Controls.Add(Me.BtnCurrentFosters)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.BtnAnimalMilestoneQuery)
        Me.Panel2.Controls.Add(Me.BtnHealthQuery)
        Me.Panel2.Controls.Add(Me.BtnMembershipQuery)
        Me.Panel2.Controls.Add(Me.BtnEventQuery)
        Me.Panel2.Controls.Add(Me.BtnDonationsQuery)
        Me.Panel2.Location = New System.Drawing.Point(522, 68)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(299, 473)
        Me.Panel2.TabIndex = 1
        '
        'Frm1SNVouchersQuery
        '
        Me.Frm1SNVouchersQuery.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frm1SNVouchersQuery.Location = New System.Drawing.Point(20, 288)
        Me.Frm1SNVouchersQuery.Margin = New System.Windows.Forms.Padding(4)
        Me.Frm1SNVouchersQuery.Name = "Frm1SNVouchersQuery"
        Me.Frm1SNVouchersQuery.Size = New System.Drawing.Size(220, 31)
        Me.Frm1SNVouchersQuery.TabIndex = 94
        Me.Frm1SNVouchersQuery.Text = "Spay/Neuter Vouchers"
        Me.Frm1SNVouchersQuery.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Frm1SNVouchersQuery.UseVisualStyleBackColor = True
        '
        'BtnVolunteerReport
        '
        Me.BtnVolunteerReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVolunteerReport.Location = New System.Drawing.Point(21, 135)
        Me.BtnVolunteerReport.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnVolunteerReport.Name = "BtnVolunteerReport"
        Me.BtnVolunteerReport.Size = New System.Drawing.Size(220, 31)
        Me.BtnVolunteerReport.TabIndex = 2
        Me.BtnVolunteerReport.Text = "Volunteer Report"
        Me.BtnVolunteerReport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVolunteerReport.UseVisualStyleBackColor = True
        '
        'BtnAnimalHealthReport
        '
        Me.BtnAnimalHealthReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnimalHealthReport.Location = New System.Drawing.Point(21, 100)
        Me.BtnAnimalHealthReport.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAnimalHealthReport.Name = "BtnAnimalHealthReport"
        Me.BtnAnimalHealthReport.Size = New System.Drawing.Size(220, 31)
        Me.BtnAnimalHealthReport.TabIndex = 1
        Me.BtnAnimalHealthReport.Text = "Animal Health Report"
        Me.BtnAnimalHealthReport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnimalHealthReport.UseVisualStyleBackColor = True
        '
        'BtnAnimalReport
        '
        Me.BtnAnimalReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnimalReport.Location = New System.Drawing.Point(21, 60)
        Me.BtnAnimalReport.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAnimalReport.Name = "BtnAnimalReport"
        Me.BtnAnimalReport.Size = New System.Drawing.Size(220, 31)
        Me.BtnAnimalReport.TabIndex = 0
        Me.BtnAnimalReport.Text = "Animal Report"
        Me.BtnAnimalReport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnimalReport.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(72, 17)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 27)
        Me.Label3.TabIndex = 91
        Me.Label3.Text = "Reports"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.BtnMedReminders)
        Me.Panel3.Controls.Add(Me.BtnVaccProcReminders)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.BtnAnimalReport)
        Me.Panel3.Controls.Add(Me.BtnAnimalHealthReport)
        Me.Panel3.Controls.Add(Me.BtnVolunteerReport)
        Me.Panel3.Location = New System.Drawing.Point(857, 68)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(299, 473)
        Me.Panel3.TabIndex = 2
        '
        'BtnMedReminders
        '
        Me.BtnMedReminders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMedReminders.Location = New System.Drawing.Point(21, 213)
        Me.BtnMedReminders.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnMedReminders.Name = "BtnMedReminders"
        Me.BtnMedReminders.Size = New System.Drawing.Size(220, 31)
        Me.BtnMedReminders.TabIndex = 93
        Me.BtnMedReminders.Text = "Medicine Reminders"
        Me.BtnMedReminders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMedReminders.UseVisualStyleBackColor = True
        '
        'BtnVaccProcReminders
        '
        Me.BtnVaccProcReminders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVaccProcReminders.Location = New System.Drawing.Point(21, 174)
        Me.BtnVaccProcReminders.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnVaccProcReminders.Name = "BtnVaccProcReminders"
        Me.BtnVaccProcReminders.Size = New System.Drawing.Size(220, 31)
        Me.BtnVaccProcReminders.TabIndex = 92
        Me.BtnVaccProcReminders.Text = "Vacc &&  Proc Reminders"
        Me.BtnVaccProcReminders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVaccProcReminders.UseVisualStyleBackColor = True
        '
        'BtnEventPersonnelSearch
        '
        Me.BtnEventPersonnelSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEventPersonnelSearch.Location = New System.Drawing.Point(20, 207)
        Me.BtnEventPersonnelSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEventPersonnelSearch.Name = "BtnEventPersonnelSearch"
        Me.BtnEventPersonnelSearch.Size = New System.Drawing.Size(220, 31)
        Me.BtnEventPersonnelSearch.TabIndex = 6
        Me.BtnEventPersonnelSearch.Text = "Event Personnel"
        Me.BtnEventPersonnelSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEventPersonnelSearch.UseVisualStyleBackColor = True
        '
        'BtnMembershipSearch
        '
        Me.BtnMembershipSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMembershipSearch.Location = New System.Drawing.Point(20, 245)
        Me.BtnMembershipSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnMembershipSearch.Name = "BtnMembershipSearch"
        Me.BtnMembershipSearch.Size = New System.Drawing.Size(220, 31)
        Me.BtnMembershipSearch.TabIndex = 8
        Me.BtnMembershipSearch.Text = "Memberships"
        Me.BtnMembershipSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMembershipSearch.UseVisualStyleBackColor = True
        '
        'BtnDonationSearch
        '
        Me.BtnDonationSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDonationSearch.Location = New System.Drawing.Point(20, 283)
        Me.BtnDonationSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDonationSearch.Name = "BtnDonationSearch"
        Me.BtnDonationSearch.Size = New System.Drawing.Size(220, 31)
        Me.BtnDonationSearch.TabIndex = 9
        Me.BtnDonationSearch.Text = "Donations"
        Me.BtnDonationSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDonationSearch.UseVisualStyleBackColor = True
        '
        'BtnAnimalMilestoneSearch
        '
        Me.BtnAnimalMilestoneSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnimalMilestoneSearch.Location = New System.Drawing.Point(20, 98)
        Me.BtnAnimalMilestoneSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAnimalMilestoneSearch.Name = "BtnAnimalMilestoneSearch"
        Me.BtnAnimalMilestoneSearch.Size = New System.Drawing.Size(220, 31)
        Me.BtnAnimalMilestoneSearch.TabIndex = 4
        Me.BtnAnimalMilestoneSearch.Text = "Animal Milestones"
        Me.BtnAnimalMilestoneSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnimalMilestoneSearch.UseVisualStyleBackColor = True
        '
        'BtnPeopleSearch
        '
        Me.BtnPeopleSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPeopleSearch.Location = New System.Drawing.Point(20, 171)
        Me.BtnPeopleSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPeopleSearch.Name = "BtnPeopleSearch"
        Me.BtnPeopleSearch.Size = New System.Drawing.Size(220, 31)
        Me.BtnPeopleSearch.TabIndex = 5
        Me.BtnPeopleSearch.Text = "PCOs"
        Me.BtnPeopleSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPeopleSearch.UseVisualStyleBackColor = True
        '
        'BtnAnimalSearch
        '
        Me.BtnAnimalSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnimalSearch.Location = New System.Drawing.Point(20, 60)
        Me.BtnAnimalSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAnimalSearch.Name = "BtnAnimalSearch"
        Me.BtnAnimalSearch.Size = New System.Drawing.Size(220, 31)
        Me.BtnAnimalSearch.TabIndex = 3
        Me.BtnAnimalSearch.Text = "Animals"
        Me.BtnAnimalSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnimalSearch.UseVisualStyleBackColor = True
        '
        'BtnGroupMembersSearch
        '
        Me.BtnGroupMembersSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGroupMembersSearch.Location = New System.Drawing.Point(20, 321)
        Me.BtnGroupMembersSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnGroupMembersSearch.Name = "BtnGroupMembersSearch"
        Me.BtnGroupMembersSearch.Size = New System.Drawing.Size(220, 31)
        Me.BtnGroupMembersSearch.TabIndex = 0
        Me.BtnGroupMembersSearch.Text = "Group Members"
        Me.BtnGroupMembersSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGroupMembersSearch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(68, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 27)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Searches"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(416, 12)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 31)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "Queries"
        '
        'BtnAnimalHealthSearch
        '
        Me.BtnAnimalHealthSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnimalHealthSearch.Location = New System.Drawing.Point(20, 134)
        Me.BtnAnimalHealthSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAnimalHealthSearch.Name = "BtnAnimalHealthSearch"
        Me.BtnAnimalHealthSearch.Size = New System.Drawing.Size(220, 31)
        Me.BtnAnimalHealthSearch.TabIndex = 92
        Me.BtnAnimalHealthSearch.Text = "Animal Health"
        Me.BtnAnimalHealthSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnimalHealthSearch.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.BtnSNVouchersSearch)
        Me.Panel1.Controls.Add(Me.BtnAnimalHealthSearch)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.BtnGroupMembersSearch)
        Me.Panel1.Controls.Add(Me.BtnAnimalSearch)
        Me.Panel1.Controls.Add(Me.BtnPeopleSearch)
        Me.Panel1.Controls.Add(Me.BtnAnimalMilestoneSearch)
        Me.Panel1.Controls.Add(Me.BtnDonationSearch)
        Me.Panel1.Controls.Add(Me.BtnMembershipSearch)
        Me.Panel1.Controls.Add(Me.BtnEventPersonnelSearch)
        Me.Panel1.Location = New System.Drawing.Point(189, 68)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(299, 473)
        Me.Panel1.TabIndex = 0
        '
        'BtnSNVouchersSearch
        '
        Me.BtnSNVouchersSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSNVouchersSearch.Location = New System.Drawing.Point(20, 360)
        Me.BtnSNVouchersSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSNVouchersSearch.Name = "BtnSNVouchersSearch"
        Me.BtnSNVouchersSearch.Size = New System.Drawing.Size(220, 31)
        Me.BtnSNVouchersSearch.TabIndex = 93
        Me.BtnSNVouchersSearch.Text = "Spay/Neuter Vouchers"
        Me.BtnSNVouchersSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSNVouchersSearch.UseVisualStyleBackColor = True
        '
        'Frm1SearchesQueriesReports
        '
        Me.AcceptButton = Me.BtnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(1316, 624)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitle)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1SearchesQueriesReports"
        Me.Text = "Frm1SearchesQueriesReports"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents BtnDonationsQuery As System.Windows.Forms.Button
    Friend WithEvents BtnEventQuery As System.Windows.Forms.Button
    Friend WithEvents BtnMembershipQuery As System.Windows.Forms.Button
    Friend WithEvents BtnHealthQuery As System.Windows.Forms.Button
    Friend WithEvents BtnAnimalMilestoneQuery As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnCurrentFosters As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnVolunteerReport As System.Windows.Forms.Button
    Friend WithEvents BtnAnimalHealthReport As System.Windows.Forms.Button
    Friend WithEvents BtnAnimalReport As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents BtnEventPersonnelSearch As System.Windows.Forms.Button
    Friend WithEvents BtnMembershipSearch As System.Windows.Forms.Button
    Friend WithEvents BtnDonationSearch As System.Windows.Forms.Button
    Friend WithEvents BtnAnimalMilestoneSearch As System.Windows.Forms.Button
    Friend WithEvents BtnPeopleSearch As System.Windows.Forms.Button
    Friend WithEvents BtnAnimalSearch As System.Windows.Forms.Button
    Friend WithEvents BtnGroupMembersSearch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnAnimalHealthSearch As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnSNVouchersSearch As System.Windows.Forms.Button
    Friend WithEvents Frm1SNVouchersQuery As System.Windows.Forms.Button
    Friend WithEvents BtnMedReminders As Button
    Friend WithEvents BtnVaccProcReminders As Button
End Class
