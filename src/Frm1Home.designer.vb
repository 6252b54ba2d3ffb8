Partial Class Frm1Home
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1Home))
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnSpayNeuters = New System.Windows.Forms.Button()
        Me.BtnLatestRelease = New System.Windows.Forms.Button()
        Me.BtnAdHocs = New System.Windows.Forms.Button()
        Me.BtnUserGuide = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnBackup = New System.Windows.Forms.Button()
        Me.BtnChangePassword = New System.Windows.Forms.Button()
        Me.BtnUsers = New System.Windows.Forms.Button()
        Me.BtnPendingTYs = New System.Windows.Forms.Button()
        Me.BtnTodaysMedsReminders = New System.Windows.Forms.Button()
        Me.BtnVaccProcReminders = New System.Windows.Forms.Button()
        Me.BtnOrganizationalInfo = New System.Windows.Forms.Button()
        Me.pnMainContent = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.pnLeftDivider = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnVolunteerActivities = New System.Windows.Forms.Button()
        Me.BtnAcquisitionWays = New System.Windows.Forms.Button()
        Me.BtnPreferences = New System.Windows.Forms.Button()
        Me.BtnAutoCompletes = New System.Windows.Forms.Button()
        Me.BtnMembershipTypes = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnMedicines = New System.Windows.Forms.Button()
        Me.BtnVaccines = New System.Windows.Forms.Button()
        Me.BtnHealthProcedures = New System.Windows.Forms.Button()
        Me.BtnVets = New System.Windows.Forms.Button()
        Me.BtnVaccinationTypes = New System.Windows.Forms.Button()
        Me.BtnAnimalSpecies = New System.Windows.Forms.Button()
        Me.BtnAnimalBehaviors = New System.Windows.Forms.Button()
        Me.BtnAnimalTypes = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnSpayNeuterVouchers = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnDonations = New System.Windows.Forms.Button()
        Me.BtnEvents = New System.Windows.Forms.Button()
        Me.BtnVolunteers = New System.Windows.Forms.Button()
        Me.BtnSQRs = New System.Windows.Forms.Button()
        Me.BtnMailLists = New System.Windows.Forms.Button()
        Me.BtnGroups = New System.Windows.Forms.Button()
        Me.BtnMemberships = New System.Windows.Forms.Button()
        Me.BtnPCOs = New System.Windows.Forms.Button()
        Me.BtnAnimals = New System.Windows.Forms.Button()
        Me.picboxLogo = New System.Windows.Forms.PictureBox()
        Me.TopMenu = New System.Windows.Forms.MenuStrip()
        Me.HomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeopleCompaniesOrganizationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonationsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolunteersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MembershipsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemindersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VaccinationsAndProceduresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MedsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThankYousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpayNeutersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomizationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrganizationInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalTypesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalSpeciesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcquisitionWaysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalBehaviorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HealthProceduresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VaccinationTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VeterinariansToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VaccinesInInventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MedicinesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MembershipTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolunteerActivitiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoCompletesCitiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeYourPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForLatestReleaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalMilestonesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalHealthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PCOsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventPersonnelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MembershipsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupMembersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpayNeuterVouchersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QueriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalMilestonesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalHealthToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrentFostersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonationsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MembershipsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventPersonnelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MailListsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpayNeuterVouchersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalHealthToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MedRemindersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolunteersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PicboxZALRINIXLogo = New System.Windows.Forms.PictureBox()
        Me.Panel3.SuspendLayout()
        Me.pnMainContent.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picboxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopMenu.SuspendLayout()
        CType(Me.PicboxZALRINIXLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectIdentification.Location = New System.Drawing.Point(7, 36)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Padding = New System.Windows.Forms.Padding(5, 5, 0, 0)
        Me.lblObjectIdentification.Size = New System.Drawing.Size(201, 30)
        Me.lblObjectIdentification.TabIndex = 7
        Me.lblObjectIdentification.Text = "lblObjectIdentification" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1208, 742)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 22
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(1316, 742)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 753)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.btnSpayNeuters)
        Me.Panel3.Controls.Add(Me.BtnLatestRelease)
        Me.Panel3.Controls.Add(Me.BtnAdHocs)
        Me.Panel3.Controls.Add(Me.BtnUserGuide)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.BtnBackup)
        Me.Panel3.Controls.Add(Me.BtnChangePassword)
        Me.Panel3.Controls.Add(Me.BtnUsers)
        Me.Panel3.Controls.Add(Me.BtnPendingTYs)
        Me.Panel3.Controls.Add(Me.BtnTodaysMedsReminders)
        Me.Panel3.Controls.Add(Me.BtnVaccProcReminders)
        Me.Panel3.Location = New System.Drawing.Point(1023, 6)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(339, 553)
        Me.Panel3.TabIndex = 2
        '
        'btnSpayNeuters
        '
        Me.btnSpayNeuters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpayNeuters.Location = New System.Drawing.Point(23, 210)
        Me.btnSpayNeuters.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSpayNeuters.Name = "btnSpayNeuters"
        Me.btnSpayNeuters.Size = New System.Drawing.Size(307, 31)
        Me.btnSpayNeuters.TabIndex = 45
        Me.btnSpayNeuters.Text = "Spay/Neuter Reminders"
        Me.btnSpayNeuters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpayNeuters.UseVisualStyleBackColor = True
        '
        'BtnLatestRelease
        '
        Me.BtnLatestRelease.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLatestRelease.Location = New System.Drawing.Point(23, 420)
        Me.BtnLatestRelease.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnLatestRelease.Name = "BtnLatestRelease"
        Me.BtnLatestRelease.Size = New System.Drawing.Size(307, 31)
        Me.BtnLatestRelease.TabIndex = 44
        Me.BtnLatestRelease.Text = "Check for Latest Release"
        Me.BtnLatestRelease.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLatestRelease.UseVisualStyleBackColor = True
        '
        'BtnAdHocs
        '
        Me.BtnAdHocs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdHocs.Location = New System.Drawing.Point(23, 499)
        Me.BtnAdHocs.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAdHocs.Name = "BtnAdHocs"
        Me.BtnAdHocs.Size = New System.Drawing.Size(307, 31)
        Me.BtnAdHocs.TabIndex = 43
        Me.BtnAdHocs.Text = "Ad Hocs"
        Me.BtnAdHocs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdHocs.UseVisualStyleBackColor = True
        '
        'BtnUserGuide
        '
        Me.BtnUserGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUserGuide.Location = New System.Drawing.Point(23, 460)
        Me.BtnUserGuide.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnUserGuide.Name = "BtnUserGuide"
        Me.BtnUserGuide.Size = New System.Drawing.Size(307, 31)
        Me.BtnUserGuide.TabIndex = 42
        Me.BtnUserGuide.Text = "User Guide"
        Me.BtnUserGuide.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnUserGuide.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(69, 258)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 31)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Administration"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(88, 44)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 31)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Reminders"
        '
        'BtnBackup
        '
        Me.BtnBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBackup.Location = New System.Drawing.Point(23, 381)
        Me.BtnBackup.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnBackup.Name = "BtnBackup"
        Me.BtnBackup.Size = New System.Drawing.Size(307, 31)
        Me.BtnBackup.TabIndex = 38
        Me.BtnBackup.Text = "Backups"
        Me.BtnBackup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBackup.UseVisualStyleBackColor = True
        '
        'BtnChangePassword
        '
        Me.BtnChangePassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnChangePassword.Location = New System.Drawing.Point(23, 340)
        Me.BtnChangePassword.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnChangePassword.Name = "BtnChangePassword"
        Me.BtnChangePassword.Size = New System.Drawing.Size(307, 31)
        Me.BtnChangePassword.TabIndex = 37
        Me.BtnChangePassword.Text = "Change Your Password"
        Me.BtnChangePassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnChangePassword.UseVisualStyleBackColor = True
        '
        'BtnUsers
        '
        Me.BtnUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUsers.Location = New System.Drawing.Point(23, 300)
        Me.BtnUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnUsers.Name = "BtnUsers"
        Me.BtnUsers.Size = New System.Drawing.Size(307, 31)
        Me.BtnUsers.TabIndex = 36
        Me.BtnUsers.Text = "Users"
        Me.BtnUsers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnUsers.UseVisualStyleBackColor = True
        '
        'BtnPendingTYs
        '
        Me.BtnPendingTYs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPendingTYs.Location = New System.Drawing.Point(23, 171)
        Me.BtnPendingTYs.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPendingTYs.Name = "BtnPendingTYs"
        Me.BtnPendingTYs.Size = New System.Drawing.Size(307, 31)
        Me.BtnPendingTYs.TabIndex = 34
        Me.BtnPendingTYs.Text = "Pending Thank Yous - 0"
        Me.BtnPendingTYs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPendingTYs.UseVisualStyleBackColor = True
        '
        'BtnTodaysMedsReminders
        '
        Me.BtnTodaysMedsReminders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTodaysMedsReminders.Location = New System.Drawing.Point(23, 133)
        Me.BtnTodaysMedsReminders.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnTodaysMedsReminders.Name = "BtnTodaysMedsReminders"
        Me.BtnTodaysMedsReminders.Size = New System.Drawing.Size(307, 31)
        Me.BtnTodaysMedsReminders.TabIndex = 33
        Me.BtnTodaysMedsReminders.Text = "Today's Meds - 0"
        Me.BtnTodaysMedsReminders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTodaysMedsReminders.UseVisualStyleBackColor = True
        '
        'BtnVaccProcReminders
        '
        Me.BtnVaccProcReminders.BackColor = System.Drawing.Color.Transparent
        Me.BtnVaccProcReminders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVaccProcReminders.Location = New System.Drawing.Point(23, 95)
        Me.BtnVaccProcReminders.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnVaccProcReminders.Name = "BtnVaccProcReminders"
        Me.BtnVaccProcReminders.Size = New System.Drawing.Size(307, 31)
        Me.BtnVaccProcReminders.TabIndex = 32
        Me.BtnVaccProcReminders.Text = "Vaccinations and Procedures - 0"
        Me.BtnVaccProcReminders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVaccProcReminders.UseVisualStyleBackColor = False
        '
        'BtnOrganizationalInfo
        '
        Me.BtnOrganizationalInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOrganizationalInfo.Location = New System.Drawing.Point(20, 95)
        Me.BtnOrganizationalInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnOrganizationalInfo.Name = "BtnOrganizationalInfo"
        Me.BtnOrganizationalInfo.Size = New System.Drawing.Size(267, 31)
        Me.BtnOrganizationalInfo.TabIndex = 18
        Me.BtnOrganizationalInfo.Text = "Organization Info"
        Me.BtnOrganizationalInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOrganizationalInfo.UseVisualStyleBackColor = True
        '
        'pnMainContent
        '
        Me.pnMainContent.BackColor = System.Drawing.Color.Transparent
        Me.pnMainContent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnMainContent.Controls.Add(Me.Panel4)
        Me.pnMainContent.Controls.Add(Me.pnLeftDivider)
        Me.pnMainContent.Controls.Add(Me.Panel3)
        Me.pnMainContent.Controls.Add(Me.Panel2)
        Me.pnMainContent.Controls.Add(Me.Panel1)
        Me.pnMainContent.Location = New System.Drawing.Point(24, 167)
        Me.pnMainContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnMainContent.Name = "pnMainContent"
        Me.pnMainContent.Size = New System.Drawing.Size(1381, 563)
        Me.pnMainContent.TabIndex = 8
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel4.Location = New System.Drawing.Point(1012, 113)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(7, 375)
        Me.Panel4.TabIndex = 45
        '
        'pnLeftDivider
        '
        Me.pnLeftDivider.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnLeftDivider.BackgroundImage = CType(resources.GetObject("pnLeftDivider.BackgroundImage"), System.Drawing.Image)
        Me.pnLeftDivider.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnLeftDivider.Location = New System.Drawing.Point(400, 113)
        Me.pnLeftDivider.Margin = New System.Windows.Forms.Padding(4)
        Me.pnLeftDivider.Name = "pnLeftDivider"
        Me.pnLeftDivider.Size = New System.Drawing.Size(7, 375)
        Me.pnLeftDivider.TabIndex = 44
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.BtnVolunteerActivities)
        Me.Panel2.Controls.Add(Me.BtnAcquisitionWays)
        Me.Panel2.Controls.Add(Me.BtnOrganizationalInfo)
        Me.Panel2.Controls.Add(Me.BtnPreferences)
        Me.Panel2.Controls.Add(Me.BtnAutoCompletes)
        Me.Panel2.Controls.Add(Me.BtnMembershipTypes)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.BtnMedicines)
        Me.Panel2.Controls.Add(Me.BtnVaccines)
        Me.Panel2.Controls.Add(Me.BtnHealthProcedures)
        Me.Panel2.Controls.Add(Me.BtnVets)
        Me.Panel2.Controls.Add(Me.BtnVaccinationTypes)
        Me.Panel2.Controls.Add(Me.BtnAnimalSpecies)
        Me.Panel2.Controls.Add(Me.BtnAnimalBehaviors)
        Me.Panel2.Controls.Add(Me.BtnAnimalTypes)
        Me.Panel2.Location = New System.Drawing.Point(417, 5)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(581, 553)
        Me.Panel2.TabIndex = 1
        '
        'BtnVolunteerActivities
        '
        Me.BtnVolunteerActivities.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVolunteerActivities.Location = New System.Drawing.Point(305, 136)
        Me.BtnVolunteerActivities.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnVolunteerActivities.Name = "BtnVolunteerActivities"
        Me.BtnVolunteerActivities.Size = New System.Drawing.Size(267, 31)
        Me.BtnVolunteerActivities.TabIndex = 18
        Me.BtnVolunteerActivities.Text = "Volunteer Activities"
        Me.BtnVolunteerActivities.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVolunteerActivities.UseVisualStyleBackColor = True
        '
        'BtnAcquisitionWays
        '
        Me.BtnAcquisitionWays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAcquisitionWays.Location = New System.Drawing.Point(20, 209)
        Me.BtnAcquisitionWays.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAcquisitionWays.Name = "BtnAcquisitionWays"
        Me.BtnAcquisitionWays.Size = New System.Drawing.Size(267, 31)
        Me.BtnAcquisitionWays.TabIndex = 17
        Me.BtnAcquisitionWays.Text = "Animal Acquisition Ways"
        Me.BtnAcquisitionWays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAcquisitionWays.UseVisualStyleBackColor = True
        '
        'BtnPreferences
        '
        Me.BtnPreferences.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPreferences.Location = New System.Drawing.Point(305, 174)
        Me.BtnPreferences.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPreferences.Name = "BtnPreferences"
        Me.BtnPreferences.Size = New System.Drawing.Size(267, 31)
        Me.BtnPreferences.TabIndex = 16
        Me.BtnPreferences.Text = "Preferences"
        Me.BtnPreferences.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPreferences.UseVisualStyleBackColor = True
        '
        'BtnAutoCompletes
        '
        Me.BtnAutoCompletes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAutoCompletes.Location = New System.Drawing.Point(305, 212)
        Me.BtnAutoCompletes.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAutoCompletes.Name = "BtnAutoCompletes"
        Me.BtnAutoCompletes.Size = New System.Drawing.Size(267, 31)
        Me.BtnAutoCompletes.TabIndex = 15
        Me.BtnAutoCompletes.Text = "Auto Completes - Cities"
        Me.BtnAutoCompletes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAutoCompletes.UseVisualStyleBackColor = True
        '
        'BtnMembershipTypes
        '
        Me.BtnMembershipTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMembershipTypes.Location = New System.Drawing.Point(305, 98)
        Me.BtnMembershipTypes.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnMembershipTypes.Name = "BtnMembershipTypes"
        Me.BtnMembershipTypes.Size = New System.Drawing.Size(267, 31)
        Me.BtnMembershipTypes.TabIndex = 14
        Me.BtnMembershipTypes.Text = "Membership Types"
        Me.BtnMembershipTypes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMembershipTypes.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(183, 43)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(179, 31)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Customization"
        '
        'BtnMedicines
        '
        Me.BtnMedicines.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMedicines.Location = New System.Drawing.Point(20, 455)
        Me.BtnMedicines.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnMedicines.Name = "BtnMedicines"
        Me.BtnMedicines.Size = New System.Drawing.Size(267, 31)
        Me.BtnMedicines.TabIndex = 13
        Me.BtnMedicines.Text = "Medicines"
        Me.BtnMedicines.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMedicines.UseVisualStyleBackColor = True
        '
        'BtnVaccines
        '
        Me.BtnVaccines.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVaccines.Location = New System.Drawing.Point(20, 417)
        Me.BtnVaccines.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnVaccines.Name = "BtnVaccines"
        Me.BtnVaccines.Size = New System.Drawing.Size(267, 30)
        Me.BtnVaccines.TabIndex = 12
        Me.BtnVaccines.Text = "Vaccines in Inventory"
        Me.BtnVaccines.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVaccines.UseVisualStyleBackColor = True
        '
        'BtnHealthProcedures
        '
        Me.BtnHealthProcedures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHealthProcedures.Location = New System.Drawing.Point(20, 294)
        Me.BtnHealthProcedures.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHealthProcedures.Name = "BtnHealthProcedures"
        Me.BtnHealthProcedures.Size = New System.Drawing.Size(267, 31)
        Me.BtnHealthProcedures.TabIndex = 11
        Me.BtnHealthProcedures.Text = "Health Procedures"
        Me.BtnHealthProcedures.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHealthProcedures.UseVisualStyleBackColor = True
        '
        'BtnVets
        '
        Me.BtnVets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVets.Location = New System.Drawing.Point(20, 376)
        Me.BtnVets.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnVets.Name = "BtnVets"
        Me.BtnVets.Size = New System.Drawing.Size(267, 31)
        Me.BtnVets.TabIndex = 10
        Me.BtnVets.Text = "Veterinarians"
        Me.BtnVets.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVets.UseVisualStyleBackColor = True
        '
        'BtnVaccinationTypes
        '
        Me.BtnVaccinationTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVaccinationTypes.Location = New System.Drawing.Point(20, 335)
        Me.BtnVaccinationTypes.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnVaccinationTypes.Name = "BtnVaccinationTypes"
        Me.BtnVaccinationTypes.Size = New System.Drawing.Size(267, 31)
        Me.BtnVaccinationTypes.TabIndex = 9
        Me.BtnVaccinationTypes.Text = "Vaccination Types"
        Me.BtnVaccinationTypes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVaccinationTypes.UseVisualStyleBackColor = True
        '
        'BtnAnimalSpecies
        '
        Me.BtnAnimalSpecies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnimalSpecies.Location = New System.Drawing.Point(20, 171)
        Me.BtnAnimalSpecies.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAnimalSpecies.Name = "BtnAnimalSpecies"
        Me.BtnAnimalSpecies.Size = New System.Drawing.Size(267, 31)
        Me.BtnAnimalSpecies.TabIndex = 8
        Me.BtnAnimalSpecies.Text = "Animal Species"
        Me.BtnAnimalSpecies.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnimalSpecies.UseVisualStyleBackColor = True
        '
        'BtnAnimalBehaviors
        '
        Me.BtnAnimalBehaviors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnimalBehaviors.Location = New System.Drawing.Point(20, 251)
        Me.BtnAnimalBehaviors.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAnimalBehaviors.Name = "BtnAnimalBehaviors"
        Me.BtnAnimalBehaviors.Size = New System.Drawing.Size(267, 30)
        Me.BtnAnimalBehaviors.TabIndex = 7
        Me.BtnAnimalBehaviors.Text = "Animal Behaviors"
        Me.BtnAnimalBehaviors.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnimalBehaviors.UseVisualStyleBackColor = True
        '
        'BtnAnimalTypes
        '
        Me.BtnAnimalTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnimalTypes.Location = New System.Drawing.Point(20, 133)
        Me.BtnAnimalTypes.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAnimalTypes.Name = "BtnAnimalTypes"
        Me.BtnAnimalTypes.Size = New System.Drawing.Size(267, 31)
        Me.BtnAnimalTypes.TabIndex = 5
        Me.BtnAnimalTypes.Text = "Animal Types"
        Me.BtnAnimalTypes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnimalTypes.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.BtnSpayNeuterVouchers)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.BtnDonations)
        Me.Panel1.Controls.Add(Me.BtnEvents)
        Me.Panel1.Controls.Add(Me.BtnVolunteers)
        Me.Panel1.Controls.Add(Me.BtnSQRs)
        Me.Panel1.Controls.Add(Me.BtnMailLists)
        Me.Panel1.Controls.Add(Me.BtnGroups)
        Me.Panel1.Controls.Add(Me.BtnMemberships)
        Me.Panel1.Controls.Add(Me.BtnPCOs)
        Me.Panel1.Controls.Add(Me.BtnAnimals)
        Me.Panel1.Location = New System.Drawing.Point(17, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(376, 548)
        Me.Panel1.TabIndex = 0
        '
        'BtnSpayNeuterVouchers
        '
        Me.BtnSpayNeuterVouchers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSpayNeuterVouchers.Location = New System.Drawing.Point(4, 413)
        Me.BtnSpayNeuterVouchers.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSpayNeuterVouchers.Name = "BtnSpayNeuterVouchers"
        Me.BtnSpayNeuterVouchers.Size = New System.Drawing.Size(353, 31)
        Me.BtnSpayNeuterVouchers.TabIndex = 13
        Me.BtnSpayNeuterVouchers.Text = "Spay/Neuter Vouchers"
        Me.BtnSpayNeuterVouchers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSpayNeuterVouchers.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(100, 44)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 31)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Modules"
        '
        'BtnDonations
        '
        Me.BtnDonations.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDonations.Location = New System.Drawing.Point(4, 171)
        Me.BtnDonations.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDonations.Name = "BtnDonations"
        Me.BtnDonations.Size = New System.Drawing.Size(353, 31)
        Me.BtnDonations.TabIndex = 11
        Me.BtnDonations.Text = "Donations"
        Me.BtnDonations.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDonations.UseVisualStyleBackColor = True
        '
        'BtnEvents
        '
        Me.BtnEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEvents.Location = New System.Drawing.Point(4, 209)
        Me.BtnEvents.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEvents.Name = "BtnEvents"
        Me.BtnEvents.Size = New System.Drawing.Size(353, 31)
        Me.BtnEvents.TabIndex = 10
        Me.BtnEvents.Text = "Events"
        Me.BtnEvents.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEvents.UseVisualStyleBackColor = True
        '
        'BtnVolunteers
        '
        Me.BtnVolunteers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVolunteers.Location = New System.Drawing.Point(4, 250)
        Me.BtnVolunteers.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnVolunteers.Name = "BtnVolunteers"
        Me.BtnVolunteers.Size = New System.Drawing.Size(353, 31)
        Me.BtnVolunteers.TabIndex = 9
        Me.BtnVolunteers.Text = "Volunteers"
        Me.BtnVolunteers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVolunteers.UseVisualStyleBackColor = True
        '
        'BtnSQRs
        '
        Me.BtnSQRs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSQRs.Location = New System.Drawing.Point(4, 452)
        Me.BtnSQRs.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSQRs.Name = "BtnSQRs"
        Me.BtnSQRs.Size = New System.Drawing.Size(353, 31)
        Me.BtnSQRs.TabIndex = 8
        Me.BtnSQRs.Text = "Searches, Queries, Reports"
        Me.BtnSQRs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSQRs.UseVisualStyleBackColor = True
        '
        'BtnMailLists
        '
        Me.BtnMailLists.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMailLists.Location = New System.Drawing.Point(4, 375)
        Me.BtnMailLists.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnMailLists.Name = "BtnMailLists"
        Me.BtnMailLists.Size = New System.Drawing.Size(353, 31)
        Me.BtnMailLists.TabIndex = 7
        Me.BtnMailLists.Text = "Mail Lists"
        Me.BtnMailLists.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMailLists.UseVisualStyleBackColor = True
        '
        'BtnGroups
        '
        Me.BtnGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGroups.Location = New System.Drawing.Point(4, 331)
        Me.BtnGroups.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnGroups.Name = "BtnGroups"
        Me.BtnGroups.Size = New System.Drawing.Size(353, 31)
        Me.BtnGroups.TabIndex = 6
        Me.BtnGroups.Text = "Groups"
        Me.BtnGroups.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGroups.UseVisualStyleBackColor = True
        '
        'BtnMemberships
        '
        Me.BtnMemberships.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMemberships.Location = New System.Drawing.Point(4, 290)
        Me.BtnMemberships.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnMemberships.Name = "BtnMemberships"
        Me.BtnMemberships.Size = New System.Drawing.Size(353, 31)
        Me.BtnMemberships.TabIndex = 4
        Me.BtnMemberships.Text = "Memberships"
        Me.BtnMemberships.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMemberships.UseVisualStyleBackColor = True
        '
        'BtnPCOs
        '
        Me.BtnPCOs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPCOs.Location = New System.Drawing.Point(4, 133)
        Me.BtnPCOs.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPCOs.Name = "BtnPCOs"
        Me.BtnPCOs.Size = New System.Drawing.Size(353, 31)
        Me.BtnPCOs.TabIndex = 3
        Me.BtnPCOs.Text = "People, Companies, Organizations"
        Me.BtnPCOs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPCOs.UseVisualStyleBackColor = True
        '
        'BtnAnimals
        '
        Me.BtnAnimals.BackColor = System.Drawing.Color.Transparent
        Me.BtnAnimals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnimals.Location = New System.Drawing.Point(4, 95)
        Me.BtnAnimals.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAnimals.Name = "BtnAnimals"
        Me.BtnAnimals.Size = New System.Drawing.Size(353, 31)
        Me.BtnAnimals.TabIndex = 2
        Me.BtnAnimals.Text = "Animals"
        Me.BtnAnimals.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnimals.UseVisualStyleBackColor = False
        '
        'picboxLogo
        '
        Me.picboxLogo.ErrorImage = Nothing
        Me.picboxLogo.InitialImage = Nothing
        Me.picboxLogo.Location = New System.Drawing.Point(1178, 31)
        Me.picboxLogo.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxLogo.Name = "picboxLogo"
        Me.picboxLogo.Size = New System.Drawing.Size(0, 0)
        Me.picboxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picboxLogo.TabIndex = 149
        Me.picboxLogo.TabStop = False
        '
        'TopMenu
        '
        Me.TopMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TopMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomeToolStripMenuItem, Me.AnimalsToolStripMenuItem, Me.PeopleCompaniesOrganizationsToolStripMenuItem, Me.EventsToolStripMenuItem, Me.DonationsToolStripMenuItem2, Me.VolunteersToolStripMenuItem1, Me.MembershipsToolStripMenuItem2, Me.GroupsToolStripMenuItem, Me.RemindersToolStripMenuItem, Me.CustomizationToolStripMenuItem, Me.AdministrationToolStripMenuItem, Me.SearchesToolStripMenuItem, Me.QueriesToolStripMenuItem, Me.ReportsToolStripMenuItem})
        Me.TopMenu.Location = New System.Drawing.Point(0, 0)
        Me.TopMenu.Name = "TopMenu"
        Me.TopMenu.Size = New System.Drawing.Size(1432, 30)
        Me.TopMenu.TabIndex = 167
        Me.TopMenu.Text = "MenuStrip1"
        '
        'HomeToolStripMenuItem
        '
        Me.HomeToolStripMenuItem.Name = "HomeToolStripMenuItem"
        Me.HomeToolStripMenuItem.Size = New System.Drawing.Size(64, 24)
        Me.HomeToolStripMenuItem.Text = "Home"
        '
        'AnimalsToolStripMenuItem
        '
        Me.AnimalsToolStripMenuItem.Name = "AnimalsToolStripMenuItem"
        Me.AnimalsToolStripMenuItem.Size = New System.Drawing.Size(76, 24)
        Me.AnimalsToolStripMenuItem.Text = "Animals"
        '
        'PeopleCompaniesOrganizationsToolStripMenuItem
        '
        Me.PeopleCompaniesOrganizationsToolStripMenuItem.Name = "PeopleCompaniesOrganizationsToolStripMenuItem"
        Me.PeopleCompaniesOrganizationsToolStripMenuItem.Size = New System.Drawing.Size(57, 24)
        Me.PeopleCompaniesOrganizationsToolStripMenuItem.Text = "PCOs"
        '
        'EventsToolStripMenuItem
        '
        Me.EventsToolStripMenuItem.Name = "EventsToolStripMenuItem"
        Me.EventsToolStripMenuItem.Size = New System.Drawing.Size(65, 24)
        Me.EventsToolStripMenuItem.Text = "Events"
        '
        'DonationsToolStripMenuItem2
        '
        Me.DonationsToolStripMenuItem2.Name = "DonationsToolStripMenuItem2"
        Me.DonationsToolStripMenuItem2.Size = New System.Drawing.Size(91, 24)
        Me.DonationsToolStripMenuItem2.Text = "Donations"
        '
        'VolunteersToolStripMenuItem1
        '
        Me.VolunteersToolStripMenuItem1.Name = "VolunteersToolStripMenuItem1"
        Me.VolunteersToolStripMenuItem1.Size = New System.Drawing.Size(92, 24)
        Me.VolunteersToolStripMenuItem1.Text = "Volunteers"
        '
        'MembershipsToolStripMenuItem2
        '
        Me.MembershipsToolStripMenuItem2.Name = "MembershipsToolStripMenuItem2"
        Me.MembershipsToolStripMenuItem2.Size = New System.Drawing.Size(112, 24)
        Me.MembershipsToolStripMenuItem2.Text = "Memberships"
        '
        'GroupsToolStripMenuItem
        '
        Me.GroupsToolStripMenuItem.Name = "GroupsToolStripMenuItem"
        Me.GroupsToolStripMenuItem.Size = New System.Drawing.Size(70, 24)
        Me.GroupsToolStripMenuItem.Text = "Groups"
        '
        'RemindersToolStripMenuItem
        '
        Me.RemindersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VaccinationsAndProceduresToolStripMenuItem, Me.MedsToolStripMenuItem, Me.ThankYousToolStripMenuItem, Me.SpayNeutersToolStripMenuItem})
        Me.RemindersToolStripMenuItem.Name = "RemindersToolStripMenuItem"
        Me.RemindersToolStripMenuItem.Size = New System.Drawing.Size(93, 24)
        Me.RemindersToolStripMenuItem.Text = "Reminders"
        '
        'VaccinationsAndProceduresToolStripMenuItem
        '
        Me.VaccinationsAndProceduresToolStripMenuItem.Name = "VaccinationsAndProceduresToolStripMenuItem"
        Me.VaccinationsAndProceduresToolStripMenuItem.Size = New System.Drawing.Size(280, 26)
        Me.VaccinationsAndProceduresToolStripMenuItem.Text = "Vaccinations and Procedures"
        '
        'MedsToolStripMenuItem
        '
        Me.MedsToolStripMenuItem.Name = "MedsToolStripMenuItem"
        Me.MedsToolStripMenuItem.Size = New System.Drawing.Size(280, 26)
        Me.MedsToolStripMenuItem.Text = "Meds"
        '
        'ThankYousToolStripMenuItem
        '
        Me.ThankYousToolStripMenuItem.Name = "ThankYousToolStripMenuItem"
        Me.ThankYousToolStripMenuItem.Size = New System.Drawing.Size(280, 26)
        Me.ThankYousToolStripMenuItem.Text = "Thank Yous"
        '
        'SpayNeutersToolStripMenuItem
        '
        Me.SpayNeutersToolStripMenuItem.Name = "SpayNeutersToolStripMenuItem"
        Me.SpayNeutersToolStripMenuItem.Size = New System.Drawing.Size(280, 26)
        Me.SpayNeutersToolStripMenuItem.Text = "Spay/Neuters"
        '
        'CustomizationToolStripMenuItem
        '
        Me.CustomizationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrganizationInfoToolStripMenuItem, Me.AnimalTypesToolStripMenuItem1, Me.AnimalSpeciesToolStripMenuItem, Me.AcquisitionWaysToolStripMenuItem, Me.AnimalBehaviorsToolStripMenuItem, Me.HealthProceduresToolStripMenuItem, Me.VaccinationTypesToolStripMenuItem, Me.VeterinariansToolStripMenuItem, Me.VaccinesInInventoryToolStripMenuItem, Me.MedicinesToolStripMenuItem, Me.MembershipTypesToolStripMenuItem, Me.VolunteerActivitiesToolStripMenuItem, Me.PreferencesToolStripMenuItem, Me.AutoCompletesCitiesToolStripMenuItem})
        Me.CustomizationToolStripMenuItem.Name = "CustomizationToolStripMenuItem"
        Me.CustomizationToolStripMenuItem.Size = New System.Drawing.Size(118, 24)
        Me.CustomizationToolStripMenuItem.Text = "Customization"
        '
        'OrganizationInfoToolStripMenuItem
        '
        Me.OrganizationInfoToolStripMenuItem.Name = "OrganizationInfoToolStripMenuItem"
        Me.OrganizationInfoToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.OrganizationInfoToolStripMenuItem.Text = "Organization Info"
        '
        'AnimalTypesToolStripMenuItem1
        '
        Me.AnimalTypesToolStripMenuItem1.Name = "AnimalTypesToolStripMenuItem1"
        Me.AnimalTypesToolStripMenuItem1.Size = New System.Drawing.Size(255, 26)
        Me.AnimalTypesToolStripMenuItem1.Text = "Animal Types"
        '
        'AnimalSpeciesToolStripMenuItem
        '
        Me.AnimalSpeciesToolStripMenuItem.Name = "AnimalSpeciesToolStripMenuItem"
        Me.AnimalSpeciesToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.AnimalSpeciesToolStripMenuItem.Text = "Animal Species"
        '
        'AcquisitionWaysToolStripMenuItem
        '
        Me.AcquisitionWaysToolStripMenuItem.Name = "AcquisitionWaysToolStripMenuItem"
        Me.AcquisitionWaysToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.AcquisitionWaysToolStripMenuItem.Text = "Animal Acquisition Ways"
        '
        'AnimalBehaviorsToolStripMenuItem
        '
        Me.AnimalBehaviorsToolStripMenuItem.Name = "AnimalBehaviorsToolStripMenuItem"
        Me.AnimalBehaviorsToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.AnimalBehaviorsToolStripMenuItem.Text = "Animal Behaviors"
        '
        'HealthProceduresToolStripMenuItem
        '
        Me.HealthProceduresToolStripMenuItem.Name = "HealthProceduresToolStripMenuItem"
        Me.HealthProceduresToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.HealthProceduresToolStripMenuItem.Text = "Health Procedures"
        '
        'VaccinationTypesToolStripMenuItem
        '
        Me.VaccinationTypesToolStripMenuItem.Name = "VaccinationTypesToolStripMenuItem"
        Me.VaccinationTypesToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.VaccinationTypesToolStripMenuItem.Text = "Vaccination Types"
        '
        'VeterinariansToolStripMenuItem
        '
        Me.VeterinariansToolStripMenuItem.Name = "VeterinariansToolStripMenuItem"
        Me.VeterinariansToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.VeterinariansToolStripMenuItem.Text = "Veterinarians"
        '
        'VaccinesInInventoryToolStripMenuItem
        '
        Me.VaccinesInInventoryToolStripMenuItem.Name = "VaccinesInInventoryToolStripMenuItem"
        Me.VaccinesInInventoryToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.VaccinesInInventoryToolStripMenuItem.Text = "Vaccines In Inventory"
        '
        'MedicinesToolStripMenuItem
        '
        Me.MedicinesToolStripMenuItem.Name = "MedicinesToolStripMenuItem"
        Me.MedicinesToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.MedicinesToolStripMenuItem.Text = "Medicines"
        '
        'MembershipTypesToolStripMenuItem
        '
        Me.MembershipTypesToolStripMenuItem.Name = "MembershipTypesToolStripMenuItem"
        Me.MembershipTypesToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.MembershipTypesToolStripMenuItem.Text = "Membership Types"
        '
        'VolunteerActivitiesToolStripMenuItem
        '
        Me.VolunteerActivitiesToolStripMenuItem.Name = "VolunteerActivitiesToolStripMenuItem"
        Me.VolunteerActivitiesToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.VolunteerActivitiesToolStripMenuItem.Text = "Volunteer Activities"
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.PreferencesToolStripMenuItem.Text = "Preferences"
        '
        'AutoCompletesCitiesToolStripMenuItem
        '
        Me.AutoCompletesCitiesToolStripMenuItem.Name = "AutoCompletesCitiesToolStripMenuItem"
        Me.AutoCompletesCitiesToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.AutoCompletesCitiesToolStripMenuItem.Text = "Auto Completes - Cities"
        '
        'AdministrationToolStripMenuItem
        '
        Me.AdministrationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsersToolStripMenuItem, Me.ChangeYourPasswordToolStripMenuItem, Me.BackupsToolStripMenuItem, Me.CheckForLatestReleaseToolStripMenuItem, Me.UserGuideToolStripMenuItem})
        Me.AdministrationToolStripMenuItem.Name = "AdministrationToolStripMenuItem"
        Me.AdministrationToolStripMenuItem.Size = New System.Drawing.Size(121, 24)
        Me.AdministrationToolStripMenuItem.Text = "Administration"
        '
        'UsersToolStripMenuItem
        '
        Me.UsersToolStripMenuItem.Name = "UsersToolStripMenuItem"
        Me.UsersToolStripMenuItem.Size = New System.Drawing.Size(252, 26)
        Me.UsersToolStripMenuItem.Text = "Manage Users"
        '
        'ChangeYourPasswordToolStripMenuItem
        '
        Me.ChangeYourPasswordToolStripMenuItem.Name = "ChangeYourPasswordToolStripMenuItem"
        Me.ChangeYourPasswordToolStripMenuItem.Size = New System.Drawing.Size(252, 26)
        Me.ChangeYourPasswordToolStripMenuItem.Text = "Change Your Password"
        '
        'BackupsToolStripMenuItem
        '
        Me.BackupsToolStripMenuItem.Name = "BackupsToolStripMenuItem"
        Me.BackupsToolStripMenuItem.Size = New System.Drawing.Size(252, 26)
        Me.BackupsToolStripMenuItem.Text = "Manage Backups"
        '
        'CheckForLatestReleaseToolStripMenuItem
        '
        Me.CheckForLatestReleaseToolStripMenuItem.Name = "CheckForLatestReleaseToolStripMenuItem"
        Me.CheckForLatestReleaseToolStripMenuItem.Size = New System.Drawing.Size(252, 26)
        Me.CheckForLatestReleaseToolStripMenuItem.Text = "Check for Latest Release"
        '
        'UserGuideToolStripMenuItem
        '
        Me.UserGuideToolStripMenuItem.Name = "UserGuideToolStripMenuItem"
        Me.UserGuideToolStripMenuItem.Size = New System.Drawing.Size(252, 26)
        Me.UserGuideToolStripMenuItem.Text = "User Guide"
        '
        'SearchesToolStripMenuItem
        '
        Me.SearchesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnimalsToolStripMenuItem1, Me.AnimalMilestonesToolStripMenuItem, Me.AnimalHealthToolStripMenuItem, Me.PCOsToolStripMenuItem, Me.EventPersonnelToolStripMenuItem, Me.MembershipsToolStripMenuItem, Me.DonationsToolStripMenuItem, Me.GroupMembersToolStripMenuItem, Me.SpayNeuterVouchersToolStripMenuItem})
        Me.SearchesToolStripMenuItem.Name = "SearchesToolStripMenuItem"
        Me.SearchesToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.SearchesToolStripMenuItem.Text = "Searches"
        '
        'AnimalsToolStripMenuItem1
        '
        Me.AnimalsToolStripMenuItem1.Name = "AnimalsToolStripMenuItem1"
        Me.AnimalsToolStripMenuItem1.Size = New System.Drawing.Size(238, 26)
        Me.AnimalsToolStripMenuItem1.Text = "Animals"
        '
        'AnimalMilestonesToolStripMenuItem
        '
        Me.AnimalMilestonesToolStripMenuItem.Name = "AnimalMilestonesToolStripMenuItem"
        Me.AnimalMilestonesToolStripMenuItem.Size = New System.Drawing.Size(238, 26)
        Me.AnimalMilestonesToolStripMenuItem.Text = "Animal Milestones"
        '
        'AnimalHealthToolStripMenuItem
        '
        Me.AnimalHealthToolStripMenuItem.Name = "AnimalHealthToolStripMenuItem"
        Me.AnimalHealthToolStripMenuItem.Size = New System.Drawing.Size(238, 26)
        Me.AnimalHealthToolStripMenuItem.Text = "Animal Health"
        '
        'PCOsToolStripMenuItem
        '
        Me.PCOsToolStripMenuItem.Name = "PCOsToolStripMenuItem"
        Me.PCOsToolStripMenuItem.Size = New System.Drawing.Size(238, 26)
        Me.PCOsToolStripMenuItem.Text = "PCOs"
        '
        'EventPersonnelToolStripMenuItem
        '
        Me.EventPersonnelToolStripMenuItem.Name = "EventPersonnelToolStripMenuItem"
        Me.EventPersonnelToolStripMenuItem.Size = New System.Drawing.Size(238, 26)
        Me.EventPersonnelToolStripMenuItem.Text = "Event Personnel"
        '
        'MembershipsToolStripMenuItem
        '
        Me.MembershipsToolStripMenuItem.Name = "MembershipsToolStripMenuItem"
        Me.MembershipsToolStripMenuItem.Size = New System.Drawing.Size(238, 26)
        Me.MembershipsToolStripMenuItem.Text = "Memberships"
        '
        'DonationsToolStripMenuItem
        '
        Me.DonationsToolStripMenuItem.Name = "DonationsToolStripMenuItem"
        Me.DonationsToolStripMenuItem.Size = New System.Drawing.Size(238, 26)
        Me.DonationsToolStripMenuItem.Text = "Donations"
        '
        'GroupMembersToolStripMenuItem
        '
        Me.GroupMembersToolStripMenuItem.Name = "GroupMembersToolStripMenuItem"
        Me.GroupMembersToolStripMenuItem.Size = New System.Drawing.Size(238, 26)
        Me.GroupMembersToolStripMenuItem.Text = "Group Members"
        '
        'SpayNeuterVouchersToolStripMenuItem
        '
        Me.SpayNeuterVouchersToolStripMenuItem.Name = "SpayNeuterVouchersToolStripMenuItem"
        Me.SpayNeuterVouchersToolStripMenuItem.Size = New System.Drawing.Size(238, 26)
        Me.SpayNeuterVouchersToolStripMenuItem.Text = "Spay/Neuter Vouchers"
        '
        'QueriesToolStripMenuItem
        '
        Me.QueriesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnimalMilestonesToolStripMenuItem1, Me.AnimalHealthToolStripMenuItem2, Me.CurrentFostersToolStripMenuItem, Me.DonationsToolStripMenuItem1, Me.MembershipsToolStripMenuItem1, Me.EventPersonnelToolStripMenuItem1, Me.MailListsToolStripMenuItem, Me.SpayNeuterVouchersToolStripMenuItem1})
        Me.QueriesToolStripMenuItem.Name = "QueriesToolStripMenuItem"
        Me.QueriesToolStripMenuItem.Size = New System.Drawing.Size(73, 24)
        Me.QueriesToolStripMenuItem.Text = "Queries"
        '
        'AnimalMilestonesToolStripMenuItem1
        '
        Me.AnimalMilestonesToolStripMenuItem1.Name = "AnimalMilestonesToolStripMenuItem1"
        Me.AnimalMilestonesToolStripMenuItem1.Size = New System.Drawing.Size(238, 26)
        Me.AnimalMilestonesToolStripMenuItem1.Text = "Animal Milestones"
        '
        'AnimalHealthToolStripMenuItem2
        '
        Me.AnimalHealthToolStripMenuItem2.Name = "AnimalHealthToolStripMenuItem2"
        Me.AnimalHealthToolStripMenuItem2.Size = New System.Drawing.Size(238, 26)
        Me.AnimalHealthToolStripMenuItem2.Text = "Animal Health"
        '
        'CurrentFostersToolStripMenuItem
        '
        Me.CurrentFostersToolStripMenuItem.Name = "CurrentFostersToolStripMenuItem"
        Me.CurrentFostersToolStripMenuItem.Size = New System.Drawing.Size(238, 26)
        Me.CurrentFostersToolStripMenuItem.Text = "Current Fosters"
        '
        'DonationsToolStripMenuItem1
        '
        Me.DonationsToolStripMenuItem1.Name = "DonationsToolStripMenuItem1"
        Me.DonationsToolStripMenuItem1.Size = New System.Drawing.Size(238, 26)
        Me.DonationsToolStripMenuItem1.Text = "Donations"
        '
        'MembershipsToolStripMenuItem1
        '
        Me.MembershipsToolStripMenuItem1.Name = "MembershipsToolStripMenuItem1"
        Me.MembershipsToolStripMenuItem1.Size = New System.Drawing.Size(238, 26)
        Me.MembershipsToolStripMenuItem1.Text = "Memberships"
        '
        'EventPersonnelToolStripMenuItem1
        '
        Me.EventPersonnelToolStripMenuItem1.Name = "EventPersonnelToolStripMenuItem1"
        Me.EventPersonnelToolStripMenuItem1.Size = New System.Drawing.Size(238, 26)
        Me.EventPersonnelToolStripMenuItem1.Text = "Event Personnel"
        '
        'MailListsToolStripMenuItem
        '
        Me.MailListsToolStripMenuItem.Name = "MailListsToolStripMenuItem"
        Me.MailListsToolStripMenuItem.Size = New System.Drawing.Size(238, 26)
        Me.MailListsToolStripMenuItem.Text = "Mail Lists"
        '
        'SpayNeuterVouchersToolStripMenuItem1
        '
        Me.SpayNeuterVouchersToolStripMenuItem1.Name = "SpayNeuterVouchersToolStripMenuItem1"
        Me.SpayNeuterVouchersToolStripMenuItem1.Size = New System.Drawing.Size(238, 26)
        Me.SpayNeuterVouchersToolStripMenuItem1.Text = "Spay/Neuter Vouchers"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnimalToolStripMenuItem, Me.AnimalHealthToolStripMenuItem1, Me.MedRemindersToolStripMenuItem, Me.VolunteersToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(74, 24)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'AnimalToolStripMenuItem
        '
        Me.AnimalToolStripMenuItem.Name = "AnimalToolStripMenuItem"
        Me.AnimalToolStripMenuItem.Size = New System.Drawing.Size(187, 26)
        Me.AnimalToolStripMenuItem.Text = "Animal"
        '
        'AnimalHealthToolStripMenuItem1
        '
        Me.AnimalHealthToolStripMenuItem1.Name = "AnimalHealthToolStripMenuItem1"
        Me.AnimalHealthToolStripMenuItem1.Size = New System.Drawing.Size(187, 26)
        Me.AnimalHealthToolStripMenuItem1.Text = "Animal Health"
        '
        'MedRemindersToolStripMenuItem
        '
        Me.MedRemindersToolStripMenuItem.Name = "MedRemindersToolStripMenuItem"
        Me.MedRemindersToolStripMenuItem.Size = New System.Drawing.Size(187, 26)
        Me.MedRemindersToolStripMenuItem.Text = "Today's Meds"
        '
        'VolunteersToolStripMenuItem
        '
        Me.VolunteersToolStripMenuItem.Name = "VolunteersToolStripMenuItem"
        Me.VolunteersToolStripMenuItem.Size = New System.Drawing.Size(187, 26)
        Me.VolunteersToolStripMenuItem.Text = "Volunteers"
        '
        'PicboxZALRINIXLogo
        '
        Me.PicboxZALRINIXLogo.ErrorImage = Nothing
        Me.PicboxZALRINIXLogo.Image = CType(resources.GetObject("PicboxZALRINIXLogo.Image"), System.Drawing.Image)
        Me.PicboxZALRINIXLogo.InitialImage = Nothing
        Me.PicboxZALRINIXLogo.Location = New System.Drawing.Point(620, 91)
        Me.PicboxZALRINIXLogo.Margin = New System.Windows.Forms.Padding(4)
        Me.PicboxZALRINIXLogo.Name = "PicboxZALRINIXLogo"
        Me.PicboxZALRINIXLogo.Size = New System.Drawing.Size(150, 55)
        Me.PicboxZALRINIXLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicboxZALRINIXLogo.TabIndex = 168
        Me.PicboxZALRINIXLogo.TabStop = False
        '
        'Frm1Home
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1432, 787)
        Me.Controls.Add(Me.PicboxZALRINIXLogo)
        Me.Controls.Add(Me.TopMenu)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.picboxLogo)
        Me.Controls.Add(Me.pnMainContent)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1Home"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Frm1Home"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnMainContent.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picboxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopMenu.ResumeLayout(False)
        Me.TopMenu.PerformLayout()
        CType(Me.PicboxZALRINIXLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
