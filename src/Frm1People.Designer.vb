<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1People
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1People))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.CmbboxShowEntityType = New System.Windows.Forms.ComboBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.CmbboxNav = New System.Windows.Forms.ComboBox()
        Me.DgvPeople = New System.Windows.Forms.DataGridView()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnAddNew = New System.Windows.Forms.PictureBox()
        Me.BtnDelete = New System.Windows.Forms.PictureBox()
        Me.PicboxAttachments = New System.Windows.Forms.PictureBox()
        Me.TopMenu = New System.Windows.Forms.MenuStrip()
        Me.HomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeopleCompaniesOrganizationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonationsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.CurrentFostersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonationsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MembershipsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventPersonnelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MailListsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpayNeuterVouchersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimalHealthToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TodaysMedsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolunteersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicboxAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopMenu.SuspendLayout()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(461, 56)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(95, 29)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "lblTitle"
        '
        'CmbboxShowEntityType
        '
        Me.CmbboxShowEntityType.FormattingEnabled = True
        Me.CmbboxShowEntityType.Items.AddRange(New Object() {"All", "People", "Companies and Organizations"})
        Me.CmbboxShowEntityType.Location = New System.Drawing.Point(388, 130)
        Me.CmbboxShowEntityType.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbboxShowEntityType.Name = "CmbboxShowEntityType"
        Me.CmbboxShowEntityType.Size = New System.Drawing.Size(242, 24)
        Me.CmbboxShowEntityType.TabIndex = 126
        Me.CmbboxShowEntityType.Text = "All"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(20, 763)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'CmbboxNav
        '
        Me.CmbboxNav.FormattingEnabled = True
        Me.CmbboxNav.Items.AddRange(New Object() {"History*", "Donate*", "Volunteer*", "Connect to Event*", "Membership*", "", "Adopt an Animal*", "Surrender an Animal*", "Foster an Animal*", "Adoption Return*", "Foster Return*", "Spay/Neuter Voucher*", "", "Add to Mail List**", "Remove from Mail List**", "Copy Selection**"})
        Me.CmbboxNav.Location = New System.Drawing.Point(1249, 238)
        Me.CmbboxNav.Name = "CmbboxNav"
        Me.CmbboxNav.Size = New System.Drawing.Size(175, 24)
        Me.CmbboxNav.TabIndex = 149
        '
        'DgvPeople
        '
        Me.DgvPeople.AllowUserToAddRows = False
        Me.DgvPeople.AllowUserToDeleteRows = False
        Me.DgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPeople.Location = New System.Drawing.Point(68, 160)
        Me.DgvPeople.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvPeople.Name = "DgvPeople"
        Me.DgvPeople.ReadOnly = True
        Me.DgvPeople.RowHeadersWidth = 51
        Me.DgvPeople.Size = New System.Drawing.Size(1162, 572)
        Me.DgvPeople.TabIndex = 134
        Me.DgvPeople.TabStop = False
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.Location = New System.Drawing.Point(75, 736)
        Me.lblCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(50, 20)
        Me.lblCount.TabIndex = 137
        Me.lblCount.Text = "count"
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(170, 130)
        Me.TxtboxLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxLastName.TabIndex = 135
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(76, 133)
        Me.lblAnimalName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Size = New System.Drawing.Size(76, 17)
        Me.lblAnimalName.TabIndex = 136
        Me.lblAnimalName.Text = "Last Name"
        Me.lblAnimalName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Location = New System.Drawing.Point(1661, 106)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(13, 661)
        Me.Panel1.TabIndex = 147
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(1094, 117)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 140
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit")
        '
        'BtnAddNew
        '
        Me.BtnAddNew.BackgroundImage = CType(resources.GetObject("BtnAddNew.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAddNew.Location = New System.Drawing.Point(1046, 117)
        Me.BtnAddNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(40, 37)
        Me.BtnAddNew.TabIndex = 139
        Me.BtnAddNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnAddNew, "Add New PCO")
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(1142, 117)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(40, 37)
        Me.BtnDelete.TabIndex = 138
        Me.BtnDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnDelete, "Delete")
        '
        'PicboxAttachments
        '
        Me.PicboxAttachments.BackgroundImage = CType(resources.GetObject("PicboxAttachments.BackgroundImage"), System.Drawing.Image)
        Me.PicboxAttachments.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicboxAttachments.Location = New System.Drawing.Point(1190, 117)
        Me.PicboxAttachments.Margin = New System.Windows.Forms.Padding(4)
        Me.PicboxAttachments.Name = "PicboxAttachments"
        Me.PicboxAttachments.Size = New System.Drawing.Size(40, 37)
        Me.PicboxAttachments.TabIndex = 307
        Me.PicboxAttachments.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicboxAttachments, "Photos, Documents, etc.")
        '
        'TopMenu
        '
        Me.TopMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TopMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomeToolStripMenuItem, Me.AnimalsToolStripMenuItem, Me.PeopleCompaniesOrganizationsToolStripMenuItem, Me.DonationsToolStripMenuItem2, Me.EventsToolStripMenuItem, Me.VolunteersToolStripMenuItem1, Me.MembershipsToolStripMenuItem2, Me.GroupsToolStripMenuItem, Me.RemindersToolStripMenuItem, Me.CustomizationToolStripMenuItem, Me.AdministrationToolStripMenuItem, Me.SearchesToolStripMenuItem, Me.QueriesToolStripMenuItem, Me.ReportsToolStripMenuItem})
        Me.TopMenu.Location = New System.Drawing.Point(0, 0)
        Me.TopMenu.Name = "TopMenu"
        Me.TopMenu.Size = New System.Drawing.Size(1469, 28)
        Me.TopMenu.TabIndex = 151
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
        'DonationsToolStripMenuItem2
        '
        Me.DonationsToolStripMenuItem2.Name = "DonationsToolStripMenuItem2"
        Me.DonationsToolStripMenuItem2.Size = New System.Drawing.Size(91, 24)
        Me.DonationsToolStripMenuItem2.Text = "Donations"
        '
        'EventsToolStripMenuItem
        '
        Me.EventsToolStripMenuItem.Name = "EventsToolStripMenuItem"
        Me.EventsToolStripMenuItem.Size = New System.Drawing.Size(65, 24)
        Me.EventsToolStripMenuItem.Text = "Events"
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
        Me.QueriesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnimalMilestonesToolStripMenuItem1, Me.CurrentFostersToolStripMenuItem, Me.DonationsToolStripMenuItem1, Me.MembershipsToolStripMenuItem1, Me.EventPersonnelToolStripMenuItem1, Me.MailListsToolStripMenuItem, Me.SpayNeuterVouchersToolStripMenuItem1})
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
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnimalToolStripMenuItem, Me.AnimalHealthToolStripMenuItem1, Me.TodaysMedsToolStripMenuItem, Me.VolunteersToolStripMenuItem})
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
        'TodaysMedsToolStripMenuItem
        '
        Me.TodaysMedsToolStripMenuItem.Name = "TodaysMedsToolStripMenuItem"
        Me.TodaysMedsToolStripMenuItem.Size = New System.Drawing.Size(187, 26)
        Me.TodaysMedsToolStripMenuItem.Text = "Today's Meds"
        '
        'VolunteersToolStripMenuItem
        '
        Me.VolunteersToolStripMenuItem.Name = "VolunteersToolStripMenuItem"
        Me.VolunteersToolStripMenuItem.Size = New System.Drawing.Size(187, 26)
        Me.VolunteersToolStripMenuItem.Text = "Volunteers"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1247, 214)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 17)
        Me.Label1.TabIndex = 168
        Me.Label1.Text = "Choose an Action"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnClose.Location = New System.Drawing.Point(1352, 747)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 155
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1244, 746)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 154
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'picboxPhoto
        '
        Me.picboxPhoto.ErrorImage = Nothing
        Me.picboxPhoto.InitialImage = Nothing
        Me.picboxPhoto.Location = New System.Drawing.Point(1244, 32)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(207, 164)
        Me.picboxPhoto.TabIndex = 194
        Me.picboxPhoto.TabStop = False
        '
        'Frm1People
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1469, 793)
        Me.Controls.Add(Me.PicboxAttachments)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DgvPeople)
        Me.Controls.Add(Me.CmbboxShowEntityType)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.lblAnimalName)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.CmbboxNav)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.TopMenu)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitle)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1People"
        Me.Text = "Frm1People"
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicboxAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopMenu.ResumeLayout(False)
        Me.TopMenu.PerformLayout()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents CmbboxShowEntityType As ComboBox
    Friend WithEvents BtnAddNew As PictureBox
    Friend WithEvents BtnDelete As PictureBox
    Friend WithEvents DgvPeople As DataGridView
    Friend WithEvents lblCount As Label
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents CmbboxNav As ComboBox
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents TopMenu As MenuStrip
    Friend WithEvents HomeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PeopleCompaniesOrganizationsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EventsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemindersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CustomizationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OrganizationInfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalTypesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnimalSpeciesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AcquisitionWaysToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalBehaviorsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HealthProceduresToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VaccinationTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VeterinariansToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VaccinesInInventoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MedicinesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MembershipTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VolunteerActivitiesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PreferencesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AutoCompletesCitiesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdministrationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QueriesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VaccinationsAndProceduresToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MedsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ThankYousToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UsersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChangeYourPasswordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckForLatestReleaseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UserGuideToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnimalMilestonesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalHealthToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PCOsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EventPersonnelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MembershipsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DonationsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupMembersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalMilestonesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents CurrentFostersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DonationsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MembershipsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents EventPersonnelToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalHealthToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents VolunteersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MembershipsToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents VolunteersToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents DonationsToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents MailListsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TodaysMedsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents PicboxAttachments As PictureBox
    Friend WithEvents SpayNeuterVouchersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpayNeuterVouchersToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SpayNeutersToolStripMenuItem As ToolStripMenuItem
End Class
