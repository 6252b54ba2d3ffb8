''' <summary>
''' The clinics of the rescue (clinicDB.GetClinics: people with hospital = 1) and the vets of the
''' selected one (vetDB.GetVets with g_clinicID). Add and Edit open Frm1ClinicsVet; Delete removes
''' the selected vets here. Returns come back through backNav "Frm1ClinicsVets", which reselects
''' the clinic kept in g_lastClinicSelected.
''' </summary>
Public Class Frm1ClinicsVets
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Holds the clinic table; the list box shows only its lastName column, so this form identifies
    ''' a clinic by its name text (GetClinicIDByName, g_lastClinicSelected).
    ''' </summary>
    Private dsClinics As New DataSet
    ''' <summary>
    ''' Replaced on every clinic change; BtnDelete clears it before reloading.
    ''' </summary>
    Private dsVets As New DataSet

    ''' <summary>
    ''' Each comment is about the line below it.
    ''' </summary>
    Private Sub Frm1ClinicsVets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Clinics and Veterinarians"

            SetFormCommonCode()

            ' The list must be filled before the selection below, because setting a selection
            ' raises SelectedIndexChanged, which loads the vets, so Load needs no GetVets call of
            ' its own.
            GetClinics()

            If lstboxClinics.Items.Count > 0 Then
                ' The match is on the name text last stored by the selection handler; if that
                ' clinic is no longer listed, the first clinic is chosen instead. An empty list
                ' selects nothing and leaves the vets grid unfilled.
                If lstboxClinics.Items.Contains(CStr(g_lastClinicSelected)) Then
                    lstboxClinics.SelectedItem = CStr(g_lastClinicSelected)
                Else
                    lstboxClinics.SelectedIndex = 0
                End If
            End If

            ' Shown again here because the selection handler above has just cleared lblMessage.
            lblMessage.Text = g_message

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1ClinicsVets.Frm1ClinicsVets_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        BtnClose.Select()

        Me.Icon = New Icon(myIcon)

        ' Remove(0, 4) drops the first four characters, so "Frm1ClinicsVets" becomes "ClinicsVets"
        ' in the caption.
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)
    End Sub

    Private Sub GetClinics()
        dsClinics = clinicDB.GetClinics("dtClinics")

        If Not dsClinics Is Nothing Then
            For Each row As DataRow In dsClinics.Tables("dtClinics").Rows
                lstboxClinics.Items.Add(row("lastName").ToString)
            Next
        End If
    End Sub

    Private Sub lstboxClinics_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstboxClinics.SelectedIndexChanged
        ' A cleared list or lost selection gives Nothing here, and then there is nothing to load.
        If lstboxClinics.SelectedItem Is Nothing Then Exit Sub

        lblMessage.Text = String.Empty

        ' Stored so that a return through backNav reselects this same clinic.
        g_lastClinicSelected = CStr(lstboxClinics.SelectedItem)
        ' sets g_clinicID, which GetVets reads
        clinicDB.GetClinicIDByName("dtClinic", CStr(lstboxClinics.SelectedItem))

        GetVets()
    End Sub

    Private Sub GetVets()
        ' GetVets takes no clinic argument, so it must run after GetClinicIDByName has set
        ' g_clinicID.
        dsVets = vetDB.GetVets("dtVets")

        If Not dsVets Is Nothing Then
            dgvVets.DataSource = dsVets.Tables("dtVets")

            ' The ID column stays in the table but is hidden; Edit and Delete read it from the
            ' selected rows.
            dgvVets.Columns("ID").Visible = False
            dgvVets.Columns("vetName").HeaderText = "Veterinarian"
        End If

        ' No vet starts out selected, so Edit and Delete always need a deliberate pick.
        dgvVets.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub

    ''' <summary>
    ''' Frm1ClinicsVet shows g_clinicName at load; g_clinicName also holds the logged-in user's
    ''' clinic (read by Frm1SOAP), so it is put back once the detail has opened.
    ''' </summary>
    Private Sub OpenVet()
        Dim usersClinicName As String = g_clinicName
        g_clinicName = CStr(lstboxClinics.SelectedItem)
        ' Tells Frm1ClinicsVet which form to return to.
        g_requestingForm = Me.Name
        g_navChoice = "Frm1ClinicsVet"
        navigation.forwardNav(g_navChoice)
        g_clinicName = usersClinicName
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' A new vet needs a clinic because OpenVet passes the selected clinic name through
        ' g_clinicName.
        If lstboxClinics.SelectedItem Is Nothing Then
            lblMessage.Text = "Please select a clinic"
            Exit Sub
        End If

        g_mode = "addNew"
        OpenVet()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' Edit works on exactly one row; its hidden ID goes to the detail form in g_recordID.
        If dgvVets.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a veterinarian"
            Exit Sub
        End If

        If dgvVets.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one veterinarian"
            Exit Sub
        End If

        g_recordID = CLng(dgvVets.SelectedRows(0).Cells("ID").Value)

        g_mode = "edit"
        OpenVet()
    End Sub

    Private Sub dgvVets_DoubleClick(sender As Object, e As EventArgs) Handles dgvVets.DoubleClick
        ' Double-click goes through the same one-row checks as Edit.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        If dgvVets.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a veterinarian"
            Exit Sub
        End If

        ' Taken from the first selected row before anything is deleted, so the single-vet prompt
        ' and result message can still name it.
        Dim vetName As String = dgvVets.SelectedRows(0).Cells("vetName").Value.ToString
        Dim prompt As String = "Confirm deletion of " & vetName
        If dgvVets.SelectedRows.Count > 1 Then prompt = "Confirm deletion of multiple veterinarians"

        If MessageBox.Show(prompt, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            ' DeleteVet works from g_recordID.
            For Each dgvRow As DataGridViewRow In dgvVets.SelectedRows
                ' Each pass sets g_recordID and then deletes, so after the loop g_recordID holds
                ' the last selected row's ID.
                g_recordID = CLng(dgvRow.Cells("ID").Value)
                vetDB.DeleteVet()
            Next

            ' The grid has not been reloaded yet, so the selection count still tells a single
            ' deletion from a multiple one.
            lblMessage.Text = If(dgvVets.SelectedRows.Count > 1, "Multiple veterinarians deleted", vetName & " Deleted")

            ' Emptied before GetVets binds a fresh table.
            dsVets.Clear()
            GetVets()
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            Process.Start("https://www.userguide.example/User-Guide-V2/adding_and_managing_veterinarians.htm")
        Catch ex As Exception
            ' Any failure to open the help page ends in this message.
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
