''' <summary>
''' Adds (g_mode "addNew") or edits (g_mode "edit", donation g_recordID) one regular donation of the
''' PCO in g_peopleIDs(0). Opened from Home's Donations with no PCO chosen, it lets the user pick the
''' donor. A save returns to g_requestingForm through g_message and backwardNav.
''' </summary>
Public Class Frm1Donation
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' These snapshot fields are filled by SetInitialValues and compared by CheckForFormChanges.
    ''' </summary>
    Private m_initialDonationDate As Date = Today.Date
    Private m_initialAmount As String = String.Empty
    Private m_initialElectronic As Boolean = False
    Private m_initialInKind As Boolean = False
    Private m_initialNotes As String = String.Empty

    Private Sub Frm1Donation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Donation"
            SetFormCommonCode()

            ' The donor list is needed only when no PCO was chosen before opening.
            If g_mode = "addNew" AndAlso g_peopleIDs.Count = 0 Then
                ' Only this case shows the donor picker; ValidData and BtnSave_Click decide from
                ' its visibility whether a donor must be chosen.
                FillDonors()
            Else
                ' Hidden because g_peopleIDs(0) already names the donor.
                lblDonor.Visible = False
                CmbboxDonor.Visible = False
            End If

            ' Only an edit loads a stored record; a new donation keeps today's date and empty
            ' fields.
            If g_mode = "edit" Then
                GetInfo()
            End If

            ' Taken after loading, so loaded values are not counted as changes.
            SetInitialValues()
            dtpDonationDate.Select()
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Donation.Frm1Donation_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        g_inputForms.Add(Me.Name)
        Dim formIcon As New Icon(myIcon)
        Me.Icon = formIcon
        ' "Frm1Donation" becomes "Donation" in the caption.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub FillDonors()
        ' A two-column table is built so the combo can show a name and return the person ID.
        Dim dsPeople As DataSet = peopleDB.GetPeople("dtPeople")
        Dim donors As New DataTable
        donors.Columns.Add("ID", GetType(String))
        donors.Columns.Add("name", GetType(String))
        If dsPeople IsNot Nothing Then
            For Each row As DataRow In dsPeople.Tables("dtPeople").Rows
                Dim name As String = row("lastName").ToString
                If row("firstName").ToString <> String.Empty Then
                    ' A person with a first name shows as "Last, First"; one without shows just
                    ' the last name.
                    name = name & ", " & row("firstName").ToString
                End If
                donors.Rows.Add(row("ID").ToString, name)
            Next
        End If
        ' Display and value members are set before binding, so the combo uses them from the start.
        CmbboxDonor.DisplayMember = "name"
        CmbboxDonor.ValueMember = "ID"
        CmbboxDonor.DataSource = donors
        ' No donor starts out selected, so ValidData requires the user to pick one.
        CmbboxDonor.SelectedIndex = -1
    End Sub

    Private Sub GetInfo()
        ' The donation is looked up by g_recordID, set by the opening form.
        Dim ds As DataSet = donationsDB.GetDonationRecordById("dtDonation", CInt(g_recordID))
        ' A missing record leaves the form's default values in place.
        If ds Is Nothing OrElse ds.Tables("dtDonation").Rows.Count = 0 Then
            Exit Sub
        End If
        Dim row As DataRow = ds.Tables("dtDonation").Rows(0)
        If Not IsDBNull(row("donationDate")) Then
            dtpDonationDate.Value = CDate(row("donationDate"))
        End If
        If Not IsDBNull(row("amount")) Then
            ' "0.##" keeps at most two decimals and drops trailing zeros: 25.50 shows as "25.5"
            ' and 100.00 as "100".
            TxtboxAmount.Text = CDec(row("amount")).ToString("0.##")
        End If
        ' A null flag counts as False, so the box is unchecked.
        chkboxElectronic.Checked = Not IsDBNull(row("electronic")) AndAlso CBool(row("electronic"))
        chkboxInKind.Checked = Not IsDBNull(row("inKind")) AndAlso CBool(row("inKind"))
        If Not IsDBNull(row("notes")) Then
            TxtboxNotes.Text = CStr(row("notes"))
        End If
    End Sub

    Private Function ValidData() As Boolean
        ' The donor check applies only when the picker is shown.
        If CmbboxDonor.Visible AndAlso CmbboxDonor.SelectedIndex < 0 Then
            lblMessage.Text = "You must select a donor"
            CmbboxDonor.Focus()
            Return False
        End If
        If TxtboxAmount.Text.Trim = String.Empty Then
            lblMessage.Text = "You must enter an amount"
            TxtboxAmount.Focus()
            Return False
        End If
        ' Checked here so the CDec conversion in BtnSave_Click receives numeric text.
        If Not IsNumeric(TxtboxAmount.Text) Then
            lblMessage.Text = "Amount is not numeric"
            TxtboxAmount.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub SetInitialValues()
        ' Only the date part is stored, matching the comparison in CheckForFormChanges.
        m_initialDonationDate = dtpDonationDate.Value.Date
        m_initialAmount = TxtboxAmount.Text.Trim
        m_initialElectronic = chkboxElectronic.Checked
        m_initialInKind = chkboxInKind.Checked
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub

    Private Function CheckForFormChanges() As Boolean
        ' True as soon as any one field differs from its snapshot.
        Return dtpDonationDate.Value.Date <> m_initialDonationDate OrElse
            TxtboxAmount.Text.Trim <> m_initialAmount OrElse
            chkboxElectronic.Checked <> m_initialElectronic OrElse
            chkboxInKind.Checked <> m_initialInKind OrElse
            TxtboxNotes.Text.Trim <> m_initialNotes
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    ' If the save fails validation or the database step, the form stays open with
                    ' its message.
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                ' Cancel does nothing and leaves the form open.
                Case DialogResult.Cancel
            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then Exit Sub

        Dim donation As New cDonations
        If CmbboxDonor.Visible Then
            ' The chosen donor replaces g_peopleIDs, so the requesting form also gets the donor
            ' when it comes back.
            g_peopleIDs.Clear()
            g_peopleIDs.Add(CStr(CmbboxDonor.SelectedValue))
        End If
        ' With the picker hidden, the donor is the PCO that the opening form put in
        ' g_peopleIDs(0).
        donation.personID = CLng(g_peopleIDs(0))
        donation.donationDate = dtpDonationDate.Value.Date
        donation.amount = CDec(TxtboxAmount.Text)
        donation.electronic = chkboxElectronic.Checked
        donation.inKind = chkboxInKind.Checked
        donation.notes = TxtboxNotes.Text.Trim

        ' Only "edit" updates a record; any other mode inserts a new donation.
        If g_mode = "edit" Then
            If Not donationsDB.UpdateDonation(donation, CInt(g_recordID)) Then
                MessageBox.Show("Error occurred during updating of donation", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            g_message = "Donation modified"
        Else
            If Not donationsDB.AddNewDonation(donation) Then
                MessageBox.Show("Error occurred during inserting donation", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            g_message = "Donation saved"
        End If

        ' The requester is entered through backwardNav before this form closes, and shows
        ' g_message.
        backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            Process.Start("https://www.docs.example/User-Guide-V2/adding_and_managing_donations.htm")
        Catch ex As Exception
            ' Any failure to open the help page ends in this message.
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

End Class
