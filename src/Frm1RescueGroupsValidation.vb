''' <summary>
''' Sets the RescueGroups fields of the selected animals' listings that Frm1RescueGroups' checks
''' look at (breeds, colour, pattern, coat length, size, age) and the description, from the
''' RescueGroups lookup tables. Save steps to the next animal in g_animalIDs through
''' g_animalPointer, as setAnimalGlobals expects, and after the last one returns to
''' Frm1RescueGroups, which checks the listings again.
''' </summary>
Public Class Frm1RescueGroupsValidation
    Private m_requestingForm As String = String.Empty
    Private m_listing As DataRow = Nothing

    ''' <summary>
    ''' Runs only on load: the fixed coat length, size and age lists are added once here, while
    ''' GetInfo refills the breed, colour and pattern lists for each animal it steps to.
    ''' </summary>
    Private Sub Frm1RescueGroupsValidation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Rescue Groups Listing"
            SetFormCommonCode()
            ' A pointer past the end starts again at the first animal: with three IDs, pointer 3
            ' becomes 0, so GetInfo reads a valid index of g_animalIDs.
            If g_animalPointer >= g_animalIDs.Count Then g_animalPointer = 0
            ' Only coat length gets a blank first item, so it can stay unset; size and age have no
            ' blank, and ValidData refuses a save without them.
            CmbboxCoatLength.Items.AddRange(New Object() {String.Empty, "Short", "Medium", "Long"})
            CmbboxSize.Items.AddRange(New Object() {"Small", "Medium", "Large", "X-Large"})
            CmbboxAge.Items.AddRange(New Object() {"Baby", "Young", "Adult", "Senior"})
            ' Called after the fixed lists are filled, so that SelectItem can match the stored
            ' coat length, size and age against them.
            GetInfo()
            AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1RescueGroupsValidation.Frm1RescueGroupsValidation_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps g_requestingForm in m_requestingForm before GetInfo overwrites the global, so the
    ''' opener is still known when the last save navigates back.
    ''' </summary>
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        ' Remove(0, 4) drops the first four characters of the form name, so the caption ends in
        ' "RescueGroupsValidation".
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    ''' <summary>
    ''' Loads the listing of g_animalIDs(g_animalPointer).
    ''' </summary>
    Private Sub GetInfo()
        ' g_requestingForm holds this form's name only while setAnimalGlobals runs, then gets the
        ' opener back from m_requestingForm.
        g_requestingForm = Me.Name
        animalsDB.setAnimalGlobals()
        g_requestingForm = m_requestingForm
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        Dim ds As DataSet = rescueGroupsDB.LookupAnimalRecord("dtRescueGroupsRecord", CInt(g_animalID))
        ' With no record, Save is disabled and m_listing and the combos keep whatever they held
        ' before, so nothing can be written for this animal.
        If ds Is Nothing OrElse ds.Tables("dtRescueGroupsRecord").Rows.Count = 0 Then
            lblMessage.Text = "Rescue Groups record not found"
            BtnSave.Enabled = False
            Exit Sub
        End If
        m_listing = ds.Tables("dtRescueGroupsRecord").Rows(0)
        Dim type As String = m_listing("type").ToString
        ' The listing's type picks which breeds, colours and patterns are offered; the primary
        ' breed list has no blank item, while the other three lists get one so that they can be
        ' cleared.
        FillCombo(CmbboxPrimaryBreed, rescueGroupsDB.getAnimalSpecies("dtAnimalSpecies", type), "dtAnimalSpecies", "species", False)
        FillCombo(CmbboxSecondaryBreed, rescueGroupsDB.getAnimalSpecies("dtAnimalSpecies", type), "dtAnimalSpecies", "species", True)
        FillCombo(CmbboxPrimaryColor, rescueGroupsDB.getAnimalColors("dtAnimalColors", type), "dtAnimalColors", "color", True)
        FillCombo(CmbboxPattern, rescueGroupsDB.getAnimalPatterns("dtAnimalPatterns", type), "dtAnimalPatterns", "pattern", True)
        ' A stored value that is not in its list leaves the combo unselected; for primary breed,
        ' size and age that makes ValidData stop the save until the user picks one.
        SelectItem(CmbboxPrimaryBreed, m_listing("priBreed").ToString)
        SelectItem(CmbboxSecondaryBreed, m_listing("secBreed").ToString)
        SelectItem(CmbboxPrimaryColor, m_listing("color").ToString)
        SelectItem(CmbboxPattern, m_listing("pattern").ToString)
        SelectItem(CmbboxCoatLength, m_listing("coatLength").ToString)
        SelectItem(CmbboxSize, m_listing("size").ToString)
        SelectItem(CmbboxAge, m_listing("age").ToString)
        TxtboxDescription.Text = m_listing("dsc").ToString
        Dim dsPhotos As DataSet = artifactsDB.GetAnimalPhotosForPetSites("dtArtifacts", CInt(g_animalID))
        If dsPhotos IsNot Nothing Then
            DgvPhotos.DataSource = dsPhotos.Tables("dtArtifacts")
            DgvPhotos.Columns("ID").Visible = False
            ' Mono adds no column for the image bytes while the animal has no photo.
            If DgvPhotos.Columns.Contains("imageThumbnail") Then DgvPhotos.Columns("imageThumbnail").Visible = False
            DgvPhotos.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list on every call, so stepping to an animal of another type replaces the old
    ''' choices; with optional_ set, the blank item is added even when ds is Nothing.
    ''' </summary>
    Private Sub FillCombo(cmbbox As ComboBox, ds As DataSet, table As String, column As String, optional_ As Boolean)
        cmbbox.Items.Clear()
        If optional_ Then cmbbox.Items.Add(String.Empty)
        If ds Is Nothing Then Exit Sub
        For Each row As DataRow In ds.Tables(table).Rows
            cmbbox.Items.Add(row(column).ToString)
        Next
    End Sub

    Private Sub SelectItem(cmbbox As ComboBox, value As String)
        ' Items are strings, so only an exact, case-sensitive match selects; an empty stored value
        ' selects the blank item where one exists.
        If cmbbox.Items.Contains(value) Then cmbbox.SelectedItem = value Else cmbbox.SelectedIndex = -1
    End Sub

    Private Function ComboText(cmbbox As ComboBox) As String
        ' No selection and the blank item both come back empty, so ValidData treats them the same
        ' way.
        If cmbbox.SelectedItem Is Nothing Then Return String.Empty
        Return CStr(cmbbox.SelectedItem)
    End Function

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    Private Function ValidData() As Boolean
        lblMessage.Text = String.Empty
        If ComboText(CmbboxPrimaryBreed).Length = 0 Then
            lblMessage.Text = "Please select the primary breed"
            Return False
        End If
        If ComboText(CmbboxSize).Length = 0 Then
            lblMessage.Text = "Please select a size"
            Return False
        End If
        If ComboText(CmbboxAge).Length = 0 Then
            lblMessage.Text = "Please select an age"
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The listing's other fields are written back as stored; passFail "E" has Frm1RescueGroups
    ''' check the listing again.
    ''' </summary>
    Private Function ListingFromControls() As cRescueGroups
        Dim rg As New cRescueGroups
        ' Reflection copies every public String field of cRescueGroups that has a matching column
        ' in the listing row; a DBNull column becomes an empty string through ToString, and
        ' non-string fields keep their defaults.
        For Each field In GetType(cRescueGroups).GetFields()
            If field.FieldType Is GetType(String) AndAlso m_listing.Table.Columns.Contains(field.Name) Then
                field.SetValue(rg, m_listing(field.Name).ToString)
            End If
        Next
        ' These assignments come after the copy, so the control values and passFail replace the
        ' stored ones.
        rg.passFail = "E"
        rg.priBreed = ComboText(CmbboxPrimaryBreed)
        rg.secBreed = ComboText(CmbboxSecondaryBreed)
        rg.color = ComboText(CmbboxPrimaryColor)
        rg.pattern = ComboText(CmbboxPattern)
        rg.coatLength = ComboText(CmbboxCoatLength)
        rg.size = ComboText(CmbboxSize)
        rg.age = ComboText(CmbboxAge)
        rg.dsc = TxtboxDescription.Text.Trim
        Return rg
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If Not ValidData() Then Exit Sub
        ' On failure the form stays on the same animal and the pointer does not move, so the user
        ' can retry.
        If Not rescueGroupsDB.updateRescueGroupsRecord(ListingFromControls()) Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' With three IDs and the pointer at 1, the pointer moves to 2 and the third animal loads;
        ' at pointer 2 the code goes on to return. The message is set after GetInfo because
        ' GetInfo may write its own.
        If g_animalPointer < g_animalIDs.Count - 1 Then
            g_animalPointer += 1
            GetInfo()
            lblMessage.Text = "Rescue Groups Record Modified"
            Exit Sub
        End If
        ' Resetting the pointer lets the next pass over g_animalIDs start at the first animal.
        g_animalPointer = 0
        g_message = "Rescue Groups Record Modified"
        g_requestingForm = m_requestingForm
        backwardNav()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Takes the animal's own breed and description into the listing.
    ''' </summary>
    Private Sub BtnGetDescription_Click(sender As Object, e As EventArgs) Handles BtnGetDescription.Click
        ' A missing animal row does nothing; otherwise the listing sent carries the current
        ' control values, with breed and description taken from the animal record.
        Dim ds As DataSet = rescueGroupsDB.GetAnimalTableInfo("dtAnimalTableInfo", CInt(g_animalID))
        If ds Is Nothing OrElse ds.Tables("dtAnimalTableInfo").Rows.Count = 0 Then Exit Sub
        Dim rg As cRescueGroups = ListingFromControls()
        rg.priBreed = ds.Tables("dtAnimalTableInfo").Rows(0)("species").ToString
        rg.dsc = ds.Tables("dtAnimalTableInfo").Rows(0)("description").ToString
        If rescueGroupsDB.updateFromAnimalsTableWithBreed(rg, CInt(g_animalID)) Then
            ' The controls change only after the update succeeds; a species missing from the
            ' primary breed list leaves that combo unselected.
            SelectItem(CmbboxPrimaryBreed, rg.priBreed)
            TxtboxDescription.Text = rg.dsc
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Closing resets the pointer and the message but does not call backwardNav.
        g_animalPointer = 0
        g_message = String.Empty
        Me.Close()
    End Sub
End Class
