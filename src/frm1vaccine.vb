''' <summary>
''' Edits one shelter vaccine entry: its kind, its animal types, its manufacturer, its serial number
''' and its expiry date. Load fills the animal list and, in "edit" mode, fills the controls from the
''' stored record. It then snapshots the control values so that later edits can be detected.
''' CheckForFormChanges compares the controls against that snapshot; the change handler and the
''' close button both rely on it. Save writes one record for each selected animal, sets g_message
''' and navigates back, while delete removes the record after confirmation. State passes in and out
''' through globals such as g_mode, g_recordID, g_message and g_requestingForm.
''' </summary>
Public Class Frm1Vaccine
    ''' <summary>
    ''' Copy of g_requestingForm taken when the form loads.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty
    Dim initialKind As String = String.Empty
    ''' <summary>
    ''' Snapshot of the list's selections as "True"/"False" strings, one for each list index from 0
    ''' to 20.
    ''' </summary>
    Dim initialAnimalArray(20) As String
    Dim initialManufacturer As String = String.Empty
    Dim initialSerialNumber As String = String.Empty
    Dim initialExpirationDate As Date = Today.Date

    Private Sub Frm1Vaccine_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Shelter Vaccine"
            SetFormCommonCode()
            Dim dsAnimalTypes As DataSet = New DataSet
            dsAnimalTypes = animalsDB.GetAnimalTypes("dtAnimalTypes", g_rescueID)
            ' The list must be filled before GetInfo runs, because GetInfo selects an item by
            ' matching its text.
            For i As Integer = 0 To dsAnimalTypes.Tables("dtAnimalTypes").Rows.Count - 1
                lstboxAnimals.Items.Add(dsAnimalTypes.Tables("dtAnimalTypes").Rows(i)("animalType"))
            Next
            ' When only one animal type exists, it is preselected so the user need not pick it.
            If g_noOfAnimalTypes = 1 Then
                lstboxAnimals.SelectedIndex = 0
            End If
            Select Case g_mode

                ' A new record has nothing to delete yet, so Delete is disabled.
                Case "addNew"
                    BtnDelete.Enabled = False
                    Me.AcceptButton = BtnSave
                    BtnSave.Focus()
                    TxtboxKind.Select()
                Case "edit"
                    BtnSave.Enabled = True
                    enableControls()
                    GetInfo()
                    Me.AcceptButton = BtnSave
                    BtnSave.Focus()
                    TxtboxKind.Select()
            End Select
            ' This is set after GetInfo; a stored expiry date in the past becomes the minimum, so
            ' it is kept as it is rather than raised to today.
            dtpExpirationDate.MinDate = If(dtpExpirationDate.Value.Date < Today(), dtpExpirationDate.Value.Date, Today())

            ' This snapshot must come after GetInfo and the MinDate adjustment, so the baseline
            ' matches what the user first sees and a close without edits reports no changes.
            SetInitialValues()

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Vaccine.Frm1Vaccine_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub

    Private Sub SetFormCommonCode()
        ' Records the width and takes over the incoming g_requestingForm and g_message, then
        ' registers the form in g_inputForms.
        g_formWidth = Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)
        Dim ico As Icon = New Icon(myIcon)
        Me.Icon = ico
        ' Drops the first four characters, so a form named "Frm1Vaccine" gets the title suffix
        ' "Vaccine".
        Dim formName As String = Me.Name.Remove(0, 4)  '  remove the frm# from form name
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub
    Private Sub GetInfo()
        ' Reads only row 0 of the fetched table. Each column is copied into its control only when
        ' it is not DBNull, so null columns keep the control's default.
        Dim dsVaccine As DataSet = vaccinesDB.GetVaccineRecord("dtVaccine", g_recordID)
        If Not IsDBNull(dsVaccine.Tables("dtVaccine").Rows(0)("animal")) Then
            For i As Integer = 0 To lstboxAnimals.Items.Count - 1
                ' Compares the stored animal text against each list item and selects the first
                ' match; if nothing matches, no item is selected.
                If lstboxAnimals.Items(i) = dsVaccine.Tables("dtVaccine").Rows(0)("animal") Then
                    lstboxAnimals.SetSelected(i, True)
                    Exit For
                End If
            Next
        End If

        If Not IsDBNull(dsVaccine.Tables("dtVaccine").Rows(0)("kind")) Then TxtboxKind.Text = dsVaccine.Tables("dtVaccine").Rows(0)("kind")
        If Not IsDBNull(dsVaccine.Tables("dtVaccine").Rows(0)("vaccineManufacturer")) Then TxtboxManufacturer.Text = dsVaccine.Tables("dtVaccine").Rows(0)("vaccineManufacturer")
        If Not IsDBNull(dsVaccine.Tables("dtVaccine").Rows(0)("vaccineSerialNumber")) Then TxtboxSerialNumber.Text = dsVaccine.Tables("dtVaccine").Rows(0)("vaccineSerialNumber")
        If Not IsDBNull(dsVaccine.Tables("dtVaccine").Rows(0)("expirationDate")) Then dtpExpirationDate.Value = dsVaccine.Tables("dtVaccine").Rows(0)("expirationDate")


    End Sub
    Private Sub enableControls()
        TxtboxKind.Enabled = True
        lstboxAnimals.Enabled = True
        TxtboxManufacturer.Enabled = True
        TxtboxSerialNumber.Enabled = True
        dtpExpirationDate.Enabled = True


    End Sub
    Private Sub disableControls()
        TxtboxKind.Enabled = False
        lstboxAnimals.Enabled = False
        TxtboxManufacturer.Enabled = False
        TxtboxSerialNumber.Enabled = False
        dtpExpirationDate.Enabled = False

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    Private Function ValidData() As Boolean
        ' The loop runs twice. Pass 0 only turns every failing label red, and pass 1 returns on
        ' the first failure. Example: with an empty kind and no animal, both labels turn red and
        ' the message reads "You must enter a vaccine".
        For i As Integer = 0 To 1
            If TxtboxKind.Text.Trim.Length = 0 Then
                lblVaccineExplanation.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "You must enter a vaccine"
                    TxtboxKind.Focus()
                    Return False
                End If
            Else
                lblVaccineExplanation.ForeColor = SystemColors.ControlText
            End If
            ' The animal check does not move focus, unlike the kind check.
            If lstboxAnimals.SelectedItems.Count = 0 Then
                lblAnimal.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "You must select an animal"
                    Return False
                End If
            Else
                lblAnimal.ForeColor = SystemColors.ControlText
            End If


        Next

        Return True
    End Function

    Private Sub SetInitialValues()
        Dim i As Integer = 0
        initialKind = TxtboxKind.Text.Trim
        For i = 0 To lstboxAnimals.Items.Count - 1
            If lstboxAnimals.GetSelected(i) Then
                initialAnimalArray(i) = "True"
            Else
                initialAnimalArray(i) = "False"
            End If
        Next
        initialManufacturer = TxtboxManufacturer.Text.Trim
        initialSerialNumber = TxtboxSerialNumber.Text.Trim
        initialExpirationDate = dtpExpirationDate.Value.Date
    End Sub

    ''' <summary>
    ''' Returns True at the first field that differs from the SetInitialValues snapshot. Text fields
    ''' are compared trimmed, and the date is compared by day only.
    ''' </summary>
    Private Function CheckForFormChanges()
        Dim i As Integer = 0
        If TxtboxKind.Text.Trim <> initialKind Then
            Return True
        End If
        ' The current selections are built in the same "True"/"False" form as the snapshot, so the
        ' two can be compared index by index.
        Dim animalArray(20) As String
        For i = 0 To lstboxAnimals.Items.Count - 1
            If lstboxAnimals.GetSelected(i) Then
                animalArray(i) = "True"
            Else
                animalArray(i) = "False"
            End If
        Next
        For i = 0 To lstboxAnimals.Items.Count - 1
            If initialAnimalArray(i) <> animalArray(i) Then
                Return True
            End If
        Next
        If TxtboxManufacturer.Text.Trim <> initialManufacturer Then
            Return True
        End If
        If TxtboxSerialNumber.Text.Trim <> initialSerialNumber Then
            Return True
        End If
        If dtpExpirationDate.Value.Date <> initialExpirationDate Then
            Return True
        End If

        Return False
    End Function


    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            ' Yes runs the normal save, which validates first. If validation fails, the form stays
            ' open with the error shown.
            Dim result As DialogResult = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Yes Then
                Call BtnSave_Click(sender, e)
            ElseIf result = Windows.Forms.DialogResult.No Then
                g_message = String.Empty
                Me.Close()
            ElseIf result = Windows.Forms.DialogResult.Cancel Then
                ' wants to stay on this screen
            End If
        Else
            ' With no changes, the form closes, the open form whose name equals g_requestingForm
            ' is closed too, and backNav is called for it.
            Me.Close()
            ' Have to get the form and close it
            For Each frm As Object In My.Application.OpenForms
                If frm.Name = g_requestingForm Then
                    frm.Close()
                    backNav(g_requestingForm)
                    Exit Sub
                End If
            Next frm
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        ' Validation guarantees that at least one animal is selected, so the loop below writes at
        ' least one record.
        If ValidData() = False Then
            Exit Sub
        End If
        ' One cVaccines object is built for each selected animal; they all share the same kind,
        ' manufacturer, serial number and date.
        For i As Integer = 0 To lstboxAnimals.Items.Count - 1
            If lstboxAnimals.GetSelected(i) Then
                Dim vaccine As New cVaccines
                With vaccine
                    .kind = TxtboxKind.Text.Trim
                    .animal = lstboxAnimals.Items(i)
                    .vaccineManufacturer = TxtboxManufacturer.Text.Trim
                    .vaccineSerialNumber = TxtboxSerialNumber.Text.Trim
                    .expirationDate = dtpExpirationDate.Value.Date

                End With
                ' In edit mode, every selected animal's update targets the single g_recordID.
                ' Otherwise each selected animal gets its own inserted record.
                If g_mode = "edit" Then
                    vaccinesDB.UpdateVaccine(vaccine, g_recordID)
                    g_message = "Vaccine Modified"
                Else
                    vaccinesDB.InsertVaccine(vaccine)
                    g_message = "Vaccine Saved"
                End If
            End If
        Next
        backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' If the help page cannot be opened, the exception is caught and the user sees a
            ' message instead.
            Process.Start("https://www.userguide.example/User-Guide-V2/creating_and_managing_vaccines_in_inventory.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    ''' <summary>
    ''' The date picker is watched through CloseUp, so this handler runs when the drop-down closes.
    ''' A date typed in without the drop-down is still caught by CheckForFormChanges when the form
    ''' is closed.
    ''' </summary>
    Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxKind.TextChanged, TxtboxManufacturer.TextChanged, TxtboxSerialNumber.TextChanged, dtpExpirationDate.CloseUp, lstboxAnimals.SelectedIndexChanged
        ' This only ever sets g_formChanged to True; reverting an edit does not clear it here.
        If CheckForFormChanges() Then
            g_formChanged = True
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        Dim result As DialogResult = MessageBox.Show("Confirm Deletion of " & TxtboxKind.Text, "Are you sure?", MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.OK Then
            ' DeleteVaccine takes no arguments here. The confirmation prompt and the resulting
            ' g_message both use the current kind text.
            vaccinesDB.DeleteVaccine()
            g_message = TxtboxKind.Text & " Deleted"
            backwardNav()
            Me.Close()
        ElseIf result = Windows.Forms.DialogResult.Cancel Then
            ' just return to the screen
        End If
    End Sub

End Class
