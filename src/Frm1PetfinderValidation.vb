''' <summary>
''' Sets the Petfinder fields of one animal's listing that frm1Petfinder's checks look at (breeds,
''' colours, size, age) plus coat length and description, from the Petfinder lookup tables, and
''' returns to frm1Petfinder, which checks the listings again.
''' </summary>
Public Class Frm1PetfinderValidation
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' The listing row loaded in Load. Save copies the fields it does not edit from this row, which
    ''' is why Save is disabled when the row is missing.
    ''' </summary>
    Private m_listing As DataRow = Nothing

    Private Sub Frm1PetfinderValidation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Petfinder Listing"
            SetFormCommonCode()
            ' Only the first entry of g_animalIDs is used. It becomes g_animalID for the lookups
            ' below and for BtnGetDescription.
            g_animalID = CLng(g_animalIDs(0))
            Dim ds As DataSet = petfinderDB.LookupAnimalRecord("dtPetfinderRecord", CInt(g_animalID))
            ' With no listing, the form stays open with Save disabled and the combos empty,
            ' because the rest of Load is skipped.
            If ds Is Nothing OrElse ds.Tables("dtPetfinderRecord").Rows.Count = 0 Then
                lblMessage.Text = "Petfinder record not found"
                BtnSave.Enabled = False
                Exit Sub
            End If
            m_listing = ds.Tables("dtPetfinderRecord").Rows(0)
            ' The listing's Type filters the breed, colour and coat length lists. All of them
            ' except the primary breed get a blank first entry, so they can be left unset. The
            ' primary breed list has no blank entry, so it needs a real choice.
            Dim type As String = m_listing("Type").ToString
            FillCombo(CmbboxPrimaryBreed, petfinderDB.getAnimalSpecies("dtAnimalSpecies", type), "dtAnimalSpecies", "species", False)
            FillCombo(CmbboxSecondaryBreed, petfinderDB.getAnimalSpecies("dtAnimalSpecies", type), "dtAnimalSpecies", "species", True)
            FillCombo(CmbboxPrimaryColor, petfinderDB.getAnimalColors("dtAnimalColors", type), "dtAnimalColors", "Color", True)
            FillCombo(CmbboxSecondaryColor, petfinderDB.getAnimalColors("dtAnimalColors", type), "dtAnimalColors", "Color", True)
            FillCombo(CmbboxCoatLength, petfinderDB.getAnimalCoatLengths("dtAnimalCoatLengths", type), "dtAnimalCoatLengths", "coatLength", True)
            ' Size and Age use fixed lists rather than lookup tables.
            CmbboxSize.Items.AddRange(New Object() {"S", "M", "L", "XL"})
            CmbboxAge.Items.AddRange(New Object() {"Baby", "Young", "Adult", "Senior"})

            ' A listing breed the lookup table does not know falls back to the animal's own breed.
            Dim primaryBreed As String = m_listing("PrimaryBreed").ToString
            If Not CmbboxPrimaryBreed.Items.Contains(primaryBreed) Then
                Dim dsAnimal As DataSet = petfinderDB.GetAnimalTableInfo("dtAnimalTableInfo", CInt(g_animalID))
                ' If the animal row is also missing, or its species is not in the list either,
                ' primary breed stays unselected and ValidData asks for it.
                If dsAnimal IsNot Nothing AndAlso dsAnimal.Tables("dtAnimalTableInfo").Rows.Count > 0 Then
                    primaryBreed = dsAnimal.Tables("dtAnimalTableInfo").Rows(0)("species").ToString
                End If
            End If
            ' SelectItem leaves a combo unselected when the stored value is not in its list; for
            ' size and age, ValidData then asks for a choice. An empty stored value selects the
            ' blank entry of an optional combo.
            SelectItem(CmbboxPrimaryBreed, primaryBreed)
            SelectItem(CmbboxSecondaryBreed, m_listing("SecondaryBreed").ToString)
            SelectItem(CmbboxPrimaryColor, m_listing("primaryColor").ToString)
            SelectItem(CmbboxSecondaryColor, m_listing("secondaryColor").ToString)
            SelectItem(CmbboxCoatLength, m_listing("coat_length").ToString)
            SelectItem(CmbboxSize, m_listing("Size").ToString)
            SelectItem(CmbboxAge, m_listing("Age").ToString)
            TxtboxDescription.Text = m_listing("Desc").ToString

            Dim dsPhotos As DataSet = artifactsDB.GetAnimalPhotosForPetSites("dtArtifacts", CInt(g_animalID))
            If dsPhotos IsNot Nothing Then
                ' The grid shows the animal's photo rows with the ID column hidden. ClearSelection
                ' leaves no row highlighted at first.
                DgvPhotos.DataSource = dsPhotos.Tables("dtArtifacts")
                DgvPhotos.Columns("ID").Visible = False
                ' Mono adds no column for the image bytes while the animal has no photo.
                If DgvPhotos.Columns.Contains("imageThumbnail") Then DgvPhotos.Columns("imageThumbnail").Visible = False
                DgvPhotos.ClearSelection()
            End If
            AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1PetfinderValidation.Frm1PetfinderValidation_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    ''' <summary>
    ''' The blank entry is added before the null check, so an optional combo keeps it even when the
    ''' lookup returned nothing. Each row's column value is then added as text, in table order.
    ''' </summary>
    Private Sub FillCombo(cmbbox As ComboBox, ds As DataSet, table As String, column As String, optional_ As Boolean)
        If optional_ Then cmbbox.Items.Add(String.Empty)
        If ds Is Nothing Then Exit Sub
        For Each row As DataRow In ds.Tables(table).Rows
            cmbbox.Items.Add(row(column).ToString)
        Next
    End Sub

    Private Sub SelectItem(cmbbox As ComboBox, value As String)
        If cmbbox.Items.Contains(value) Then cmbbox.SelectedItem = value
    End Sub

    ''' <summary>
    ''' No selection and the blank entry both give an empty string, so ValidData treats them alike.
    ''' </summary>
    Private Function ComboText(cmbbox As ComboBox) As String
        If cmbbox.SelectedItem Is Nothing Then Return String.Empty
        Return CStr(cmbbox.SelectedItem)
    End Function

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    ''' <summary>
    ''' Checks stop at the first missing required field, in the order primary breed, size, age.
    ''' </summary>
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
    ''' The listing's other fields are written back as stored; passFail "E" has frm1Petfinder
    ''' check the listing again.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' First copies every public String field of cPetfinder whose name matches a listing column
        ' from the stored row; NULL becomes an empty string, and fields of other types keep their
        ' defaults. passFail and the edited fields are assigned afterwards, so they override those
        ' copies.
        If Not ValidData() Then Exit Sub
        Dim pf As New cPetfinder
        For Each field In GetType(cPetfinder).GetFields()
            If field.FieldType Is GetType(String) AndAlso m_listing.Table.Columns.Contains(field.Name) Then
                field.SetValue(pf, m_listing(field.Name).ToString)
            End If
        Next
        pf.passFail = "E"
        pf.PrimaryBreed = ComboText(CmbboxPrimaryBreed)
        pf.SecondaryBreed = ComboText(CmbboxSecondaryBreed)
        pf.primaryColor = ComboText(CmbboxPrimaryColor)
        pf.secondaryColor = ComboText(CmbboxSecondaryColor)
        pf.coat_length = ComboText(CmbboxCoatLength)
        pf.Size = ComboText(CmbboxSize)
        pf.Age = ComboText(CmbboxAge)
        pf.Desc = TxtboxDescription.Text.Trim
        ' A failed update keeps the form open, so the choices are not lost.
        If Not petfinderDB.updatePetfinderRecord(pf) Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        g_message = "Petfinder Record Modified"
        ' g_requestingForm is set back to the value captured at load before backwardNav, so the
        ' return goes to the form that opened this one.
        g_requestingForm = m_requestingForm
        backwardNav()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the animal's own description into the listing.
    ''' </summary>
    Private Sub BtnGetDescription_Click(sender As Object, e As EventArgs) Handles BtnGetDescription.Click
        ' The description is stored at once, without Save. The text box changes only when that
        ' update succeeds, so it shows what is stored. Without an animal row, nothing happens.
        Dim ds As DataSet = petfinderDB.GetAnimalDescription("dtAnimal", CInt(g_animalID))
        If ds Is Nothing OrElse ds.Tables("dtAnimal").Rows.Count = 0 Then Exit Sub
        Dim pf As New cPetfinder
        pf.Desc = ds.Tables("dtAnimal").Rows(0)("description").ToString
        If petfinderDB.updateDescFromAnimalsTable(pf, CInt(g_animalID)) Then TxtboxDescription.Text = pf.Desc
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Closing discards unsaved choices without asking, and clears g_message so the previous
        ' screen shows no old message.
        g_message = String.Empty
        Me.Close()
    End Sub
End Class
