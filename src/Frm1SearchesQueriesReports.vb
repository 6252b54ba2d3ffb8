''' <summary>
''' Hub screen whose buttons open the search, query and report screens. Each button handler hands
''' over its state through globals and then calls forwardNav with the target form's name.
''' </summary>
Public Class Frm1SearchesQueriesReports

    ''' <summary>
    ''' Holds the value of g_requestingForm captured at load.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty

    ''' <summary>
    ''' The order is the title, then the shared setup, then this form's own values, then the window
    ''' state and focus.
    ''' </summary>
    Private Sub Frm1SearchesQueriesReports_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            lblTitle.Text = "Searches, Queries, and Reports"

            ' Common code for all forms
            SetFormCommonCode()   ' Do for all screens, each load

            ' Specific to this form
            SetInitialValues()

            ' Only the SOAR rescue gets a maximised window. Every other rescue keeps the designer
            ' size of 1316 x 624.
            If g_rescueAcronym = "SOAR" Then
                Me.WindowState = FormWindowState.Maximized
            End If

            ' Enter triggers Close, and Close has the initial focus.
            Me.AcceptButton = BtnClose
            BtnClose.Focus()


        Catch ex As Exception
            ' The log entry names the form and method so it can be traced. The user only sees a
            ' generic message.
            CommonHelper.WriteErrorLog("Error occurred:  Frm1SearchesQueriesReports.Frm1SearchesQueriesReports_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub


    Private Sub SetFormCommonCode()

        ' Recorded on every load, so returning to this screen updates it again.
        g_formWidth = Me.Width  'Set this so don't repeat spacing changes when move back and forth between screens
        ' Copied at load because every button below overwrites g_requestingForm with this form's
        ' name.
        m_requestingForm = g_requestingForm
        ' Shows any message left by the previous screen. Each button clears g_message before
        ' leaving, so the next screen does not inherit it.
        lblMessage.Text = g_message


        Dim iconHolder As New Icon(myIcon)  'Set icon
        Me.Icon = iconHolder

        ' Drops the first four characters of the form name. For example,
        ' "Frm1SearchesQueriesReports" becomes "SearchesQueriesReports". A form name shorter than
        ' four characters would throw here.
        Dim screenName As String = Me.Name.Remove(0, 4)  'First 4 characters which are screen number
        Me.Text = myAppName & " - " & myAppVersion & " - " & screenName

        Dim aForm As Object = Me
        setControlsOne(aForm)

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub SetInitialValues()

    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The message is cleared first, so it is already gone even if opening the guide fails.
    ''' </summary>
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' On .NET Framework, Process.Start with a URL opens it in the default browser. Any
            ' failure is reported as an incomplete document.
            Process.Start("https://www.shelterdocs.example/User-Guide-V2/searches,_queries,_and_reports.htm")
        Catch
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    ''' <summary>
    ''' Every navigation handler follows the same pattern. It clears the shared identification,
    ''' photo and message, records this form as the one to return to, then sets g_navChoice and
    ''' calls forwardNav last.
    ''' </summary>
    Private Sub BtnDonationSearch_Click(sender As Object, e As EventArgs) Handles BtnDonationSearch.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1DonationSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnAnimalMilestoneQuery_Click(sender As Object, e As EventArgs) Handles BtnAnimalMilestoneQuery.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        ' Reset before opening so the milestone query is not flagged active from an earlier visit.
        cMilestoneScreenVariables.active = False

        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1MilestoneQuery"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnDonationsQuery_Click(sender As Object, e As EventArgs) Handles BtnDonationsQuery.Click
        ' Reset before opening so the donation query is not flagged active from an earlier visit.
        cDonationQueryScreenVariables.active = False

        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1DonationQuery"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnAnimalSearch_Click(sender As Object, e As EventArgs) Handles BtnAnimalSearch.Click

        g_animalIDs.Clear() 'May have gone down another search path. Setting to Nothing can cause object ref error. Clearing instead

        'Clear initial values, if any, that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1AnimalSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnAnimalMilestoneSearch_Click(sender As Object, e As EventArgs) Handles BtnAnimalMilestoneSearch.Click
        'Clear initial values, if any, that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1MilestoneSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnPeopleSearch_Click(sender As Object, e As EventArgs) Handles BtnPeopleSearch.Click
        g_peopleIDs.Clear() 'May have gone down another search path. Setting to Nothing can cause object ref error. Clearing instead

        'Clear initial values, if any, that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1PeopleSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnEventPersonnelSearch_Click(sender As Object, e As EventArgs) Handles BtnEventPersonnelSearch.Click
        'Clear initial values, if any, that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1EventPersonnelSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnMembershipSearch_Click(sender As Object, e As EventArgs) Handles BtnMembershipSearch.Click
        'Clear initial values, if any, that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1MembershipSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnGroupMembersSearch_Click(sender As Object, e As EventArgs) Handles BtnGroupMembersSearch.Click
        'Clear initial values, if any, that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1GroupMembersSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnMembershipQuery_Click(sender As Object, e As EventArgs) Handles BtnMembershipQuery.Click

        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1MembershipQuery"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnEventQuery_Click(sender As Object, e As EventArgs) Handles BtnEventQuery.Click
        'Clear initial values that are set for future use
        cEventQueryScreenVariables.active = False
        g_eventID = 0 'reset so don't start with an event

        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1EventQuery"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' The Animal Report and Animal Health Report buttons both open Frm1AnimalSelection. Only
    ''' g_animalReport tells that screen which report to produce.
    ''' </summary>
    Private Sub BtnAnimalReport_Click(sender As Object, e As EventArgs) Handles BtnAnimalReport.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_animalIdentification = String.Empty
        g_photo = Nothing
        ' Must be "Animal" here and "Health" in the health report handler.
        g_animalReport = "Animal"
        ' Starts the selection with no animals carried over from another path.
        g_animalIDs.Clear()
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1AnimalSelection"
        forwardNav(g_navChoice)

    End Sub

    Private Sub BtnAnimalHealthReport_Click(sender As Object, e As EventArgs) Handles BtnAnimalHealthReport.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_animalIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        ' Must be "Health" here and "Animal" in the animal report handler.
        g_animalReport = "Health"
        g_animalIDs.Clear()
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1AnimalSelection"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnVolunteerReport_Click(sender As Object, e As EventArgs) Handles BtnVolunteerReport.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1VolunteerReport"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnVolunteers_Click(sender As Object, e As EventArgs)
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1Volunteers"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnCurrentFosters_Click(sender As Object, e As EventArgs) Handles BtnCurrentFosters.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1CurrentFostersQuery"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnAnimalHealthSearch_Click(sender As Object, e As EventArgs) Handles BtnAnimalHealthSearch.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1HealthSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnHealthQuery_Click(sender As Object, e As EventArgs) Handles BtnHealthQuery.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1HealthQuery"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnSNVouchersSearch_Click(sender As Object, e As EventArgs) Handles BtnSNVouchersSearch.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        ' Vouchers are loaded first only to decide where to go. If GetAllVouchers returns Nothing,
        ' the explainer opens non-modally and this screen stays open. A DataSet that is not
        ' Nothing, even an empty one, still navigates.
        Dim DS As DataSet
        DS = GetAllVouchers("dtVouchers")
        If DS Is Nothing Then
            Dim frm1 As New Frm1VoucherExplainer
            frm1.Show()
        Else
            g_navChoice = "Frm1VoucherSearch"
            forwardNav(g_navChoice)
        End If

    End Sub

    ''' <summary>
    ''' Same voucher check as the search button, but it leads to the query screen.
    ''' </summary>
    Private Sub Frm1SNVouchersQuery_Click(sender As Object, e As EventArgs) Handles Frm1SNVouchersQuery.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name

        Dim DS As DataSet
        DS = GetAllVouchers("dtVouchers")
        If DS Is Nothing Then
            Dim frm1 As New Frm1VoucherExplainer
            frm1.Show()
        Else
            g_navChoice = "Frm1VoucherQuery"
            forwardNav(g_navChoice)
        End If
    End Sub

    Private Sub BtnVaccProcReminders_Click(sender As Object, e As EventArgs) Handles BtnVaccProcReminders.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1ReminderReport"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnMedReminders_Click(sender As Object, e As EventArgs) Handles BtnMedReminders.Click
        'Clear initial values that are set for future use
        g_objectIdentification = String.Empty
        g_photo = Nothing
        g_message = String.Empty
        'Return to this screen
        g_requestingForm = Me.Name
        g_navChoice = "Frm1MedReminders"
        forwardNav(g_navChoice)
    End Sub
End Class
