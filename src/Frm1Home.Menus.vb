' Click handlers for the home form's menus and buttons, each of which opens another screen. Nearly
' every handler calls PreNav first, then writes a target form name into the shared g_navChoice and
' passes that same value to forwardNav. Some handlers set further shared values before navigating,
' such as g_animalReport, g_dateForTodaysMeds or g_radioButtonSelected, so those are already in
' place when forwardNav runs. The two voucher menu items query voucherDB first and show
' Frm1VoucherExplainer instead of navigating when no voucher DataSet comes back.
Partial Public Class Frm1Home
    Inherits Form

#Region "Customization and Administration Menus"
    ''' <summary>
    ''' PreNav runs before g_navChoice is overwritten, so it still sees the previous choice. The
    ''' string is a form name, and forwardNav receives exactly the value now held in g_navChoice.
    ''' Most handlers below follow this same three-step pattern.
    ''' </summary>
    Private Sub VaccinationTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VaccinationTypesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1VaccinationTypes"
        forwardNav(g_navChoice)
    End Sub
    Private Sub VeterinariansToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VeterinariansToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1ClinicsVets"
        forwardNav(g_navChoice)
    End Sub
    Private Sub VaccinesInInventoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VaccinesInInventoryToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1Vaccines"
        forwardNav(g_navChoice)
    End Sub
    Private Sub MedicinesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MedicinesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1Medicines"
        forwardNav(g_navChoice)
    End Sub
    Private Sub MembershipTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MembershipTypesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1MembershipTypes"
        forwardNav(g_navChoice)
    End Sub
    Private Sub VolunteerActivitiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VolunteerActivitiesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1VolunteerActivities"
        forwardNav(g_navChoice)
    End Sub
    Private Sub PreferencesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreferencesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1Preferences"
        forwardNav(g_navChoice)
    End Sub
    ''' <summary>
    ''' The menu is labelled for cities, but the handler navigates to the general auto-complete
    ''' form.
    ''' </summary>
    Private Sub AutoCompletesCitiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoCompletesCitiesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1AutoCompletes"
        forwardNav(g_navChoice)
    End Sub
    Private Sub UsersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsersToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1Users"
        forwardNav(g_navChoice)
    End Sub
    Private Sub ChangeYourPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeYourPasswordToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1PasswordChange"
        forwardNav(g_navChoice)
    End Sub
    Private Sub BackupsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackupsToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1Backups"
        forwardNav(g_navChoice)
    End Sub
    Private Sub CheckForLatestReleaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForLatestReleaseToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1LatestRelease"
        forwardNav(g_navChoice)
    End Sub
    ''' <summary>
    ''' This is the only handler in the administration group that does not touch g_navChoice or call
    ''' forwardNav; it asks the operating system to open the online user guide.
    ''' </summary>
    Private Sub UserGuideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserGuideToolStripMenuItem.Click
        PreNav()
        Try
            System.Diagnostics.Process.Start("https://www.shelter-guide.example/User-Guide-V2/index.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub
#End Region
#Region "Searches Menu"
    ''' <summary>
    ''' The search handlers mirror the query handlers further down; for example, Memberships goes to
    ''' Frm1MembershipSearch here and to Frm1MembershipQuery in the Query menu.
    ''' </summary>
    Private Sub AnimalsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnimalsToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1AnimalSearch"
        forwardNav(g_navChoice)
    End Sub
    Private Sub AnimalMilestonesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnimalMilestonesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1MilestoneSearch"
        forwardNav(g_navChoice)
    End Sub
    Private Sub AnimalHealthToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnimalHealthToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1HealthSearch"
        forwardNav(g_navChoice)
    End Sub
    ''' <summary>
    ''' The menu item is labelled PCOs, but its target is the general people search form.
    ''' </summary>
    Private Sub PCOsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PCOsToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1PeopleSearch"
        forwardNav(g_navChoice)
    End Sub
    Private Sub EventPersonnelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EventPersonnelToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1EventPersonnelSearch"
        forwardNav(g_navChoice)
    End Sub
    Private Sub MembershipsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MembershipsToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1MembershipSearch"
        forwardNav(g_navChoice)
    End Sub
    Private Sub DonationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DonationsToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1DonationSearch"
        forwardNav(g_navChoice)
    End Sub
    Private Sub GroupMembersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GroupMembersToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1GroupMembersSearch"
        forwardNav(g_navChoice)
    End Sub
#End Region
#Region "Query Menu"
    ''' <summary>
    ''' These handlers are named with a trailing 1 or 2 because their captions repeat items in the
    ''' Searches and Reports menus.
    ''' </summary>
    Private Sub AnimalMilestonesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnimalMilestonesToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1MilestoneQuery"
        forwardNav(g_navChoice)
    End Sub
    Private Sub AnimalHealthToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles AnimalHealthToolStripMenuItem2.Click
        PreNav()
        g_navChoice = "Frm1HealthQuery"
        forwardNav(g_navChoice)
    End Sub
    Private Sub CurrentFostersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CurrentFostersToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1CurrentFostersQuery"
        forwardNav(g_navChoice)
    End Sub
    Private Sub DonationsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DonationsToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1DonationQuery"
        forwardNav(g_navChoice)
    End Sub
    Private Sub MembershipsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MembershipsToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1MembershipQuery"
        forwardNav(g_navChoice)
    End Sub
    ''' <summary>
    ''' The Event Personnel query opens Frm1EventQuery, not a personnel-specific form.
    ''' </summary>
    Private Sub EventPersonnelToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EventPersonnelToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1EventQuery"
        forwardNav(g_navChoice)
    End Sub
    Private Sub MailListsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MailListsToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1MailListQuery"
        forwardNav(g_navChoice)
    End Sub
#End Region
#Region "Reports Menu"
    ''' <summary>
    ''' The Animal and Animal Health reports share Frm1AnimalSelection and differ only in
    ''' g_animalReport, which is set before navigating.
    ''' </summary>
    Private Sub AnimalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnimalToolStripMenuItem.Click
        PreNav()
        g_animalReport = "Animal"
        g_navChoice = "Frm1AnimalSelection"
        forwardNav(g_navChoice)
    End Sub
    ''' <summary>
    ''' The report kind "Health" goes into g_animalReport, and the same selection form is opened as
    ''' for the Animal report.
    ''' </summary>
    Private Sub AnimalHealthToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnimalHealthToolStripMenuItem1.Click
        PreNav()
        g_animalReport = "Health"
        g_navChoice = "Frm1AnimalSelection"
        forwardNav(g_navChoice)
    End Sub
    ''' <summary>
    ''' This handler sets g_animalReport to "Health" and also stores the report date before opening
    ''' the reminders report.
    ''' </summary>
    Private Sub MedRemindersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MedRemindersToolStripMenuItem.Click
        PreNav()
        g_animalReport = "Health"
        ' Today.Date has a midnight time part and is fixed at the moment of the click. For
        ' example, clicking at 3 PM still stores that day at 00:00.
        g_dateForTodaysMeds = Today.Date
        g_navChoice = "Frm1MedRemindersReport"
        forwardNav(g_navChoice)
    End Sub
    Private Sub VolunteersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VolunteersToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1VolunteerReport"
        forwardNav(g_navChoice)
    End Sub
#End Region
#Region "Spay/Neuter Vouchers"
    ''' <summary>
    ''' This button opens the voucher entry form directly, with no check for existing vouchers.
    ''' </summary>
    Private Sub BtnSpayNeuterVouchers_Click(sender As Object, e As EventArgs) Handles BtnSpayNeuterVouchers.Click
        PreNav()
        g_radioButtonSelected = String.Empty 'Needed for GetRadiButtonChecked to work
        g_navChoice = "Frm1SpayNeuterVoucher"
        forwardNav(g_navChoice)
    End Sub
    ''' <summary>
    ''' The menu runs voucherDB.GetAllVouchers into a "dtVouchers" table only to test whether a
    ''' DataSet comes back.
    ''' </summary>
    Private Sub SpayNeuterVouchersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpayNeuterVouchersToolStripMenuItem.Click
        ' The explainer opens only when GetAllVouchers returns Nothing.
        PreNav()
        Dim dsVouchers As DataSet
        dsVouchers = voucherDB.GetAllVouchers("dtVouchers")
        If dsVouchers Is Nothing Then
            Dim fVoucherExplainer = New Frm1VoucherExplainer
            ' The explainer is shown modelessly. In this branch g_navChoice is left unchanged and
            ' forwardNav is not called, so the home form stays current.
            fVoucherExplainer.Show()
        Else
            g_navChoice = "Frm1VoucherSearch"
            forwardNav(g_navChoice)
        End If
    End Sub

    ''' <summary>
    ''' This handler makes the same voucher check as the Searches menu item, but its non-empty
    ''' branch opens the voucher query form instead.
    ''' </summary>
    Private Sub SpayNeuterVouchersToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles SpayNeuterVouchersToolStripMenuItem1.Click
        PreNav()
        Dim dsVouchers As DataSet
        dsVouchers = voucherDB.GetAllVouchers("dtVouchers")
        If dsVouchers Is Nothing Then
            Dim fVoucherExplainer = New Frm1VoucherExplainer
            fVoucherExplainer.Show()
        Else
            ' PreNav runs a second time here, after the voucher lookup and before navigation.
            PreNav()
            g_navChoice = "Frm1VoucherQuery"
            forwardNav(g_navChoice)
        End If
    End Sub
#End Region
    ''' <summary>
    ''' The menu item and btnSpayNeuters below lead to the same reminders form by identical steps.
    ''' </summary>
    Private Sub SpayNeutersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpayNeutersToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1SpayNeuterReminders"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' This button does the same as the Spay/Neuters menu item: it calls PreNav, sets g_navChoice
    ''' and navigates.
    ''' </summary>
    Private Sub btnSpayNeuters_Click(sender As Object, e As EventArgs) Handles btnSpayNeuters.Click
        PreNav()
        g_navChoice = "Frm1SpayNeuterReminders"
        forwardNav(g_navChoice)
    End Sub
End Class
