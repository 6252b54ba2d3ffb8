' Builds a pass/fail list of animals for Rescue Groups and exports the selected passing ones to a
' CSV file with their photos. On load, each animal row is upserted into the Rescue Groups record
' table. Each record is then checked against the allowed type, species, color, pattern and coat
' length lists, and a P or F flag is stored for it. The radio buttons reload the grid with either
' flag. The submit button rebuilds C:\imports, writes a CSV row and up to four photo files for
' each selected pass record, then navigates back. State travels through globals such as
' g_recordID, g_animalID and g_message, shared with other forms and the database helpers.
Imports System.IO
Imports System.Text

Public Class Frm1RescueGroups
    ''' <summary>
    ''' Reused by the export loop to hold the photo rows fetched for the animal currently being
    ''' written.
    ''' </summary>
    Private dsArtifacts As New DataSet
    Private dsPassFails As New DataSet
    Private dtPassFails As New DataTable
    Private dsrescueGroupsAnimalRecord As New DataSet
    Private dsrescueGroupsRecordForSubmission As New DataSet

    Private RowIndex As Integer = 0
    Private m_passRowIndex As Integer = 0
    Private m_failRowIndex As Integer = 0
    Private m_sequenceNo As Integer = 0
    Private m_strFileName As String = String.Empty
    Private m_newFileName As String = String.Empty
    Private m_fileExtension As String = String.Empty

    Private m_originalBlobURL As String = String.Empty

    Private m_requestingForm As String = String.Empty
    Private m_fromGridRefresh As Boolean = False
    ''' <summary>
    ''' Export gate: submitting is refused while this is False.
    ''' </summary>
    Private m_gridsRefreshed As Boolean = True
    ''' <summary>
    ''' Current flag, "P" or "F". It is set per record by editAnimals and by the radio button
    ''' handlers.
    ''' </summary>
    Private s_passFail As String = String.Empty

    Private Sub Frm1RescueGroups_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Wide Exposure - Rescue Groups"
            ' Runs first, because it copies globals such as g_requestingForm and g_message into
            ' the form before any data work starts.
            Call SetFormCommonCode()
            ' If this changes the check state, rbPasses_CheckedChanged fills the grid here, before
            ' the table is refreshed. The explicit getPassesFail call below then shows the
            ' up-to-date pass list.
            rbPasses.Checked = True
            ' Order matters: flags are cleared, the record table is upserted from the animals,
            ' every record is re-validated, and only then is the pass list shown.
            rescueGroupsDB.clearPassFailField()
            Call fillRescueGroupsTable()
            Call editAnimals()
            Call getPassesFail("P")
            BtnClose.Select()
            BtnClose.Focus()
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            Call CommonHelper.WriteErrorLog("Error occurred:  Frm1RescueGroups.Frm1RescueGroups_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_objectIdentification
        picboxPhoto.Image = g_photo
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Dim ico As New System.Drawing.Icon(My.Resources.myIcon)
        Me.Icon = ico
        ' Drops the first four characters of the form name for the caption, so "Frm1RescueGroups"
        ' becomes "RescueGroups".
        Dim s_pname As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & s_pname
        Call CommonHelper.CommonControlLocationOne(Me.lblTitle, Me.lblMessage, Me)
        Call CommonHelper.setControlsOne(Me)
    End Sub

    ''' <summary>
    ''' Validates every Rescue Groups record in turn and writes its P or F flag. The checks stop at
    ''' the first failure, in this order: type, primary species, secondary species, identical
    ''' species, color, pattern, coat length, size, age. A pass is written only after all of them
    ''' succeed.
    ''' </summary>
    Private Sub editAnimals()
        Dim b_animalTypeOKFlag As Boolean = True
        Dim s_type As String = String.Empty
        Dim s_primarySpecies As String = String.Empty
        Dim s_secondarySpecies As String = String.Empty
        Dim s_color As String = String.Empty
        Dim s_pattern As String = String.Empty
        Dim s_coatLength As String = String.Empty

        Dim ds_rescueGroupsRecord As DataSet = rescueGroupsDB.GetRescueGroupsRecords("dtRescueGroupsRecords")   'get all the animals in the dt.

        ' g_recordID is set to the row's ID before any UpdatePassFail call, and that call receives
        ' only the flag.
        For i As Integer = 0 To ds_rescueGroupsRecord.Tables("dtRescueGroupsRecords").Rows.Count - 1 'loop thru the dt for animal rows.
            s_passFail = "P"
            g_recordID = ds_rescueGroupsRecord.Tables("dtRescueGroupsRecords").Rows(i).Item("ID")
            s_type = ds_rescueGroupsRecord.Tables("dtRescueGroupsRecords").Rows(i).Item("type")
            Dim b_exists As Boolean = rescueGroupsDB.checkAnimalType(s_type)    'check to see if the animalType is valid for rescue groups
            ' An unknown type writes no flag for the row. It only sets b_animalTypeOKFlag so that
            ' one summary message is shown after the loop.
            If b_exists = False Then
                b_animalTypeOKFlag = False
            Else
                s_primarySpecies = ds_rescueGroupsRecord.Tables("dtRescueGroupsRecords").Rows(i).Item("priBreed")   'get species record

                Dim b_speciesExists As Boolean = rescueGroupsDB.checkSpecies(s_type, s_primarySpecies)  'check to see if the species is valid for rescue groups
                If b_speciesExists = False Then
                    s_passFail = "F"
                    rescueGroupsDB.UpdatePassFail(s_passFail)
                Else
                    s_secondarySpecies = ds_rescueGroupsRecord.Tables("dtRescueGroupsRecords").Rows(i).Item("secBreed")
                    ' A blank secondary species is allowed and skips its lookup.
                    If s_secondarySpecies.Trim.Length > 0 Then
                        Dim b_secondaryExists As Boolean = rescueGroupsDB.checkSpecies(s_type, s_secondarySpecies)
                        If b_secondaryExists = False Then
                            s_passFail = "F"
                            rescueGroupsDB.UpdatePassFail(s_passFail)
                            Continue For
                        End If
                    End If

                    ' A mixed breed must name two different species. With a blank secondary and a
                    ' validated primary the values differ, so the row continues.
                    If s_secondarySpecies = s_primarySpecies Then
                        s_passFail = "F"
                        rescueGroupsDB.UpdatePassFail(s_passFail)
                    Else

                        s_color = ds_rescueGroupsRecord.Tables("dtRescueGroupsRecords").Rows(i).Item("color")
                        If s_color.Trim.Length > 0 Then
                            Dim b_colorExists As Boolean = rescueGroupsDB.checkColor(s_type, s_color)
                            If b_colorExists = False Then
                                s_passFail = "F"
                                rescueGroupsDB.UpdatePassFail(s_passFail)
                                Continue For
                            End If
                        End If

                        s_pattern = ds_rescueGroupsRecord.Tables("dtRescueGroupsRecords").Rows(i).Item("pattern")
                        If s_pattern.Trim.Length > 0 Then
                            Dim b_patternExists As Boolean = rescueGroupsDB.checkPattern(s_type, s_pattern)
                            If b_patternExists = False Then
                                s_passFail = "F"
                                rescueGroupsDB.UpdatePassFail(s_passFail)
                                Continue For
                            End If
                        End If

                        s_coatLength = ds_rescueGroupsRecord.Tables("dtRescueGroupsRecords").Rows(i).Item("coatLength")
                        If s_coatLength.Trim.Length > 0 Then
                            ' The comparison is exact and case-sensitive, so "short" or "Short "
                            ' fails.
                            If s_coatLength <> "Short" AndAlso s_coatLength <> "Medium" AndAlso s_coatLength <> "Long" Then
                                s_passFail = "F"
                                rescueGroupsDB.UpdatePassFail(s_passFail)
                                Continue For
                            End If
                        End If

                        'check Size field.  Redundant in that a size is required in the dts.
                        'it should never be blank.
                        If ds_rescueGroupsRecord.Tables("dtRescueGroupsRecords").Rows(i).Item("size") = String.Empty Then
                            s_passFail = "F"
                            rescueGroupsDB.UpdatePassFail(s_passFail)
                        Else
                            'check Age field.  Redundant in that an age is required in the dts.
                            'it should never be blank.
                            If ds_rescueGroupsRecord.Tables("dtRescueGroupsRecords").Rows(i).Item("age") = String.Empty Then
                                s_passFail = "F"
                                rescueGroupsDB.UpdatePassFail(s_passFail)
                            Else
                                rescueGroupsDB.UpdatePassFail(s_passFail)
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' The unsupported-type message is suppressed when m_fromGridRefresh is True and shown at
        ' most once per run otherwise.
        If m_fromGridRefresh = True Then
        Else
            If b_animalTypeOKFlag = False Then
                MessageBox.Show("At least 1 animal type is not " & vbCrLf & "supported by Rescue Groups")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps each animal row onto a cRescueGroups object and upserts it by externalID, which is the
    ''' animal's ID. No rows means an insert, exactly one means an update, and more than one leaves
    ''' the table unchanged.
    ''' </summary>
    Private Sub fillRescueGroupsTable()
        Dim ds_animals As DataSet = rescueGroupsDB.GetAnimals("dtAnimals")
        If ds_animals.Tables("dtAnimals").Rows.Count > 0 Then
            For i As Integer = 0 To ds_animals.Tables("dtAnimals").Rows.Count - 1
                Dim r_rescueGroups As New cRescueGroups
                r_rescueGroups.externalID = ds_animals.Tables("dtAnimals").Rows(i).Item("ID")
                r_rescueGroups.name = ds_animals.Tables("dtAnimals").Rows(i).Item("animalName")
                r_rescueGroups.priBreed = ds_animals.Tables("dtAnimals").Rows(i).Item("species")
                r_rescueGroups.color = ds_animals.Tables("dtAnimals").Rows(i).Item("color")
                r_rescueGroups.type = ds_animals.Tables("dtAnimals").Rows(i).Item("animal")
                r_rescueGroups.dsc = ds_animals.Tables("dtAnimals").Rows(i).Item("description")
                ' altered is set only for a True flag. Otherwise it keeps whatever cRescueGroups
                ' starts with.
                If ds_animals.Tables("dtAnimals").Rows(i).Item("spayedOrNeutered") = True Then
                    r_rescueGroups.altered = "Yes"
                End If
                ' Any gender other than "Male" or "Female" leaves sex at its default.
                Select Case ds_animals.Tables("dtAnimals").Rows(i).Item("gender")
                    Case "Male"
                        r_rescueGroups.sex = "Male"
                    Case "Female"
                        r_rescueGroups.sex = "Female"
                End Select
                ' Only cats and dogs get an age stage. Other types keep the default age, which
                ' editAnimals later rejects if it equals String.Empty.
                Select Case r_rescueGroups.type
                    Case "Cat", "Dog"
                        r_rescueGroups.age = computeRescueGroupsAge(r_rescueGroups)
                    Case Else
                        'just a place holder.
                End Select
                'do an upsert
                Dim ds_rescueGroupsRecord As DataSet = rescueGroupsDB.LookupAnimalRecord("dtRescueGroupsRecord", r_rescueGroups.externalID)
                If ds_rescueGroupsRecord.Tables("dtRescueGroupsRecord").Rows.Count = 0 Then
                    'insert a new record into the RescueGroupsRecords table
                    rescueGroupsDB.InsertRescueGroupsRecord(r_rescueGroups)
                Else
                    If ds_rescueGroupsRecord.Tables("dtRescueGroupsRecord").Rows.Count = 1 Then
                        'update the record 
                        rescueGroupsDB.updateFromAnimalsTable(r_rescueGroups, r_rescueGroups.externalID)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The parameter is untyped, so .type is resolved by late binding. The result is a life stage
    ''' derived from days since birth, and it is an empty string for any type other than "Dog" or
    ''' "Cat".
    ''' </summary>
    Private Function computeRescueGroupsAge(rescueGroupsAnimal)
        Dim s_stage As String = String.Empty

        Dim dt_birthDate As Date
        Dim l_days As Long = 0

        dt_birthDate = animalMilestoneDB.GetBirthDateOfASingleAnimal(rescueGroupsAnimal)

        ' DateDiff counts calendar-day boundaries, so a birth date in the future gives a negative
        ' count, which falls into "Baby".
        l_days = DateDiff(DateInterval.Day, dt_birthDate, Date.Now)

        Select Case rescueGroupsAnimal.type
            Case "Dog"
                ' Dog bands: 0–180 days Baby, 181–730 Young, 731–2920 Adult, 2921 and up Senior.
                ' For example, 1000 days gives Adult.
                Select Case True
                    Case l_days < 181
                        s_stage = "Baby"
                    Case l_days > 180 And l_days < 731
                        s_stage = "Young"
                    Case l_days > 730 And l_days < 2921
                        s_stage = "Adult"
                    Case l_days > 2920
                        s_stage = "Senior"
                End Select
            Case "Cat"
                ' Cats use the same first two bands but stay Adult up to 3650 days. At 3000 days a
                ' dog is "Senior" while a cat is still "Adult".
                Select Case True
                    Case l_days < 181
                        s_stage = "Baby"
                    Case l_days > 180 And l_days < 731
                        s_stage = "Young"
                    Case l_days > 730 And l_days < 3651
                        s_stage = "Adult"
                    Case l_days > 3650
                        s_stage = "Senior"
                End Select
        End Select
        Return s_stage
    End Function

    Private Sub Me_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call CommonHelper.frmKeyDown(e, Me, Me.BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The parameter hides the form field of the same name, so this method never changes the field.
    ''' </summary>
    Private Sub getPassesFail(ByVal s_passFail As String)
        Dim ds_passFails As DataSet = rescueGroupsDB.GetThePassFails(s_passFail, "dtPassFails")
        ' With zero rows the grid is cleared so it does not keep the earlier list.
        If ds_passFails.Tables("dtPassFails").Rows.Count > 0 Then
            If s_passFail = "P" Then
                Call FillgridPasses(ds_passFails)
            Else
                Call FillgridFails(ds_passFails)
            End If
            ' Clearing the selection keeps the export and edit actions from acting on the row that
            ' the grid selects by default.
            dgvRescueGroups.ClearSelection()
        Else
            dgvRescueGroups.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The parameter is untyped, so .Tables is resolved at run time. Column lookups by name throw
    ''' if the table returned by GetThePassFails lacks any of these columns.
    ''' </summary>
    Private Sub FillgridPasses(ByVal dsPassFails)
        dgvRescueGroups.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        With dgvRescueGroups
            .DataSource = dsPassFails.Tables("dtPassFails")
        End With

        With dgvRescueGroups.Columns("ID")
            .Visible = False
        End With
        With dgvRescueGroups.Columns("externalID")
            .Visible = False
        End With
        With dgvRescueGroups.Columns("status")
            .Visible = False
        End With
        With dgvRescueGroups.Columns("animalName")
            .Width = 75
            .HeaderText = "Name"
        End With

        With dgvRescueGroups.Columns("animal")
            .Width = 45
            .HeaderText = "Animal"
        End With

        With dgvRescueGroups.Columns("priBreed")
            .Width = 80
            .HeaderText = "Primary Species"
        End With

        With dgvRescueGroups.Columns("secBreed")
            .Width = 90
            .HeaderText = "Secondary Species"
        End With

        With dgvRescueGroups.Columns("status")
            .Visible = False
        End With

        With dgvRescueGroups.Columns("gender")
            .Width = 35
            .HeaderText = "Gender"
        End With

        With dgvRescueGroups.Columns("dsc")
            .Width = 200
            .HeaderText = "Description"
        End With

    End Sub

    ''' <summary>
    ''' Applies the same column layout as FillgridPasses, so both lists look identical apart from
    ''' their rows.
    ''' </summary>
    Private Sub FillgridFails(ByVal dsPassFails)
        dgvRescueGroups.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        With dgvRescueGroups
            .DataSource = dsPassFails.Tables("dtPassFails")
        End With

        With dgvRescueGroups.Columns("ID")
            .Visible = False
        End With
        With dgvRescueGroups.Columns("externalID")
            .Visible = False
        End With
        With dgvRescueGroups.Columns("status")
            .Visible = False
        End With
        With dgvRescueGroups.Columns("animalName")
            .Width = 75
            .HeaderText = "Name"
        End With

        With dgvRescueGroups.Columns("animal")
            .Width = 45
            .HeaderText = "Animal"
        End With

        With dgvRescueGroups.Columns("priBreed")
            .Width = 80
            .HeaderText = "Primary Species"
        End With

        With dgvRescueGroups.Columns("secBreed")
            .Width = 90
            .HeaderText = "Secondary Species"
        End With

        With dgvRescueGroups.Columns("gender")
            .Width = 35
            .HeaderText = "Gender"
        End With

        With dgvRescueGroups.Columns("dsc")
            .Width = 200
            .HeaderText = "Description"
        End With

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            lblMessage.Text = String.Empty
            g_message = String.Empty
            ' Clears the status message, then opens the online user guide page with the system's
            ' default handler. Any exception from the launch ends in the message box.
            Process.Start("https://www.help.example/User-Guide-V2/rescue_groups")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    ''' <summary>
    ''' Resets navigation globals before leaving for another form. With exactly one collected ID it
    ''' loads that animal's globals. Otherwise it marks the selection as multiple.
    ''' </summary>
    Private Sub DoPreNav()
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Call PopulateAnimalIds()

        If g_animalIDs.Count = 1 Then
            Call animalsDB.setAnimalGlobals()
        Else
            g_animalName = String.Empty
            g_animalIdentification = "Multiple Animals Selected"
        End If
        ' Person selections and the reminder flag are cleared so the next form does not inherit
        ' them.
        g_recordID = 0
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_fromReminder = False
    End Sub

    Private Sub PopulateAnimalIds()
        g_animalIDs.Clear()
        g_animalNames.Clear()
        g_rowNumbers.Clear()
        ' IDs are collected only when exactly one row is selected. In every other case the list
        ' stays empty and the user is prompted.
        If dgvRescueGroups.RowCount > 0 AndAlso dgvRescueGroups.SelectedRows.Count = 1 Then
            For r As Integer = 0 To dgvRescueGroups.RowCount - 1
                If dgvRescueGroups.Rows(r).Selected = True Then
                    ' Reads cell 1, the same cell the export uses as g_animalID.
                    g_animalIDs.Add(CStr(dgvRescueGroups.Rows(r).Cells(1).Value))
                End If
            Next
        Else
            lblMessage.Text = "Please select a row"
        End If
    End Sub

    Private Sub rbPasses_CheckedChanged(sender As Object, e As EventArgs) Handles rbPasses.CheckedChanged
        If rbPasses.Checked = True Then
            s_passFail = "P"
            Call getPassesFail(s_passFail)
        End If
    End Sub

    Private Sub rbFails_CheckedChanged(sender As Object, e As EventArgs) Handles rbFails.CheckedChanged
        If rbFails.Checked = True Then
            s_passFail = "F"
            Call getPassesFail(s_passFail)
        End If
    End Sub

    ''' <summary>
    ''' Only the pass list can be exported. Choosing it from the fail list switches the radio
    ''' button, which reloads the pass grid, and asks the user to try again.
    ''' </summary>
    Private Sub BtnSubmitToRescueGroups_Click(sender As Object, e As EventArgs) Handles BtnSubmitToRescueGroups.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            If rbPasses.Checked = True Then
                If m_gridsRefreshed = False Then
                    lblMessage.Text = "You must first refresh the grids"
                    Exit Sub
                End If
                'first delete any existing files.

                If dgvRescueGroups.SelectedRows.Count = 0 Then
                    lblMessage.Text = "You must select at least one animal"
                    Exit Sub
                End If

                'Next get the animalID . We need to get the organizationID from the defaultsTable
                g_rescueGroupsID = g_rescueAcronym

                Dim animalCount As Integer = 0
                Dim imagesTransferred As Boolean = False

                ' The whole C:\imports tree is deleted and rebuilt on every export, so files from
                ' an earlier run, pictures included, are always removed.
                Dim dirPath As String = "C:\imports\"
                Dim imageDirPath As String = "C:\imports\pictures\"

                ' The CSV is named after the acronym copied into g_rescueGroupsID, for example
                ' "ABC" gives C:\imports\ABC.csv.
                Dim fileName As String = g_rescueGroupsID & ".csv"
                Dim filePath As String = System.IO.Path.Combine(dirPath, fileName)


                If System.IO.Directory.Exists(dirPath) Then
                    System.IO.Directory.Delete(dirPath, True)
                End If

                'create a directory to house the csv file
                System.IO.Directory.CreateDirectory(dirPath)

                'create a directory to house the pictures
                System.IO.Directory.CreateDirectory(imageDirPath)

                'handle no photos

                Dim imageName As String = String.Empty
                Dim imageNameBase As String = String.Empty
                Dim image500 As Byte() = {}

                Dim headerBytes As Byte()

                ' One builder collects the header and every data row. It is written to disk only
                ' once, after the loop.
                Dim sb As New StringBuilder


                For i As Integer = 0 To dgvRescueGroups.Rows.Count - 1

                    If dgvRescueGroups.Rows(i).Selected = True Then
                        ' just for the HOT button
                        If dgvRescueGroups(2, i).Value = "H" Then
                            Continue For
                        End If
                        animalCount = animalCount + 1
                        ' Cell 0 is the record ID used for database reads. Cell 1 is the animal ID
                        ' used in photo file names.
                        g_recordID = dgvRescueGroups(0, i).Value
                        g_animalID = dgvRescueGroups(1, i).Value

                        Dim rescueGroupHeaderList As New List(Of RescueGroupImport)

                        Dim ds_rescueGroupsRecordInfo As DataSet =
                            rescueGroupsDB.GetRescueGroupsInfo("dtRescueGroupsRecord", g_recordID)

                        Dim totalColumnCount As Integer = ds_rescueGroupsRecordInfo.Tables("dtRescueGroupsRecord").Columns.Count

                        'need to handle the case of header already exists.
                        'Check to see if the file exists.  If it does not, then a file need to be created.
                        'Then also need to write the header data, but make sure not to create a new file
                        'next time.
                        If imagesTransferred = False Then
                            If Not System.IO.File.Exists(filePath) Then
                                ' Write the headers
                                For w As Integer = 0 To totalColumnCount - 1
                                    ' Column names are quoted and comma separated, and the last
                                    ' one is followed by a space. Columns A and B produce "A","B"
                                    ' followed by a space and a newline.
                                    sb.Append("""" & ds_rescueGroupsRecordInfo.Tables("dtRescueGroupsRecord").Columns(w).ColumnName.ToString & """")
                                    If w = totalColumnCount - 1 Then
                                        sb.Append(" ")
                                    Else
                                        sb.Append(",")
                                    End If
                                Next
                                sb.Append(Environment.NewLine)
                            End If
                            headerBytes = Encoding.UTF8.GetBytes(sb.ToString)
                            imagesTransferred = True
                        End If

                        dsArtifacts = artifactsDB.GetImage500PhotosForRescueGroups("dtArtifacts")
                        'get the photo(s) and download file to temp dir

                        For x As Integer = 0 To dsArtifacts.Tables("dtArtifacts").Rows.Count - 1
                            ' At most four photos are used, indices 0 to 3, each mapped to one of
                            ' the four photo name columns.
                            If x < 4 Then   'only use the first four
                                ' A row with an empty file name is skipped but keeps its index. If
                                ' row 0 is blank, row 1 is still stored as photo 2 with suffix
                                ' "_1".
                                If Not String.IsNullOrEmpty(CStr(dsArtifacts.Tables("dtArtifacts").Rows(x).Item("fileName"))) Then
                                    imageName = dsArtifacts.Tables("dtArtifacts").Rows(x).Item("fileName")
                                    image500 = dsArtifacts.Tables("dtArtifacts").Rows(x).Item("image500")

                                    ' The file is renamed to animalID_index plus the original
                                    ' extension. Animal 57 with "dog.jpg" at index 1 becomes
                                    ' "57_1.jpg", and "57_1" is stored on the record.
                                    imageNameBase = g_animalID & "_" & x
                                    Dim al_fileParts As String() = imageName.Split("."c)
                                    Dim imagePart As String = al_fileParts(0)
                                    ' GetExtension includes the dot and returns empty when the
                                    ' name has none, so such a photo is saved without an
                                    ' extension.
                                    Dim imageExtension As String = Path.GetExtension(imageName)
                                    imageName = imageNameBase & imageExtension
                                    Call downloadArtifact(imageName, image500, imageDirPath)
                                    Select Case x
                                        Case 0
                                            rescueGroupsDB.updateRescueGroupsPhoto1Name(imageNameBase)
                                        Case 1
                                            rescueGroupsDB.updateRescueGroupsPhoto2Name(imageNameBase)
                                        Case 2
                                            rescueGroupsDB.updateRescueGroupsPhoto3Name(imageNameBase)
                                        Case 3
                                            rescueGroupsDB.UpdateRescueGroupsPhoto4Name(imageNameBase)
                                    End Select
                                End If
                            Else
                                Exit For
                            End If
                        Next

                        ' Read again so the row carries the photo names just written.
                        ds_rescueGroupsRecordInfo = rescueGroupsDB.GetRescueGroupsInfo("dtRescueGroupsRecord", g_recordID)
                        For Each dr_row As DataRow In ds_rescueGroupsRecordInfo.Tables("dtRescueGroupsRecord").Rows
                            For w As Integer = 0 To totalColumnCount - 1
                                ' Each value is quoted, with embedded quotes doubled per CSV
                                ' convention: He said "hi" becomes "He said ""hi""". As in the
                                ' header, the last field is followed by a space.
                                sb.Append("""" & dr_row(w).ToString.Replace("""", """""") & """")
                                If w = totalColumnCount - 1 Then
                                    sb.Append(" ")
                                Else
                                    sb.Append(",")
                                End If
                            Next
                            sb.Append(Environment.NewLine)
                        Next
                        Dim dataBytes As Byte() = Encoding.UTF8.GetBytes(sb.ToString)

                    End If
                Next
                ' With the directory freshly recreated the file is absent, so the first branch
                ' writes the whole builder in one call. The append branch only runs if the file
                ' already exists.
                If System.IO.File.Exists(filePath) = False Then
                    My.Computer.FileSystem.WriteAllText(filePath, sb.ToString(), False)
                Else
                    My.Computer.FileSystem.WriteAllText(filePath, sb.ToString(), True)
                End If
                ' Navigation back happens only when at least one animal was written. g_message
                ' carries the count to the previous form.
                If animalCount > 0 Then
                    g_message = animalCount & " Animals in 'C:\imports' ready for upload to Rescue Groups"
                    Call navigation.backwardNav()
                    Me.Close()
                Else
                    MessageBox.Show("Rescue Groups file is empty")
                End If
            Else
                rbPasses.Checked = True
                lblMessage.Text = "You must select Pass animals"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub downloadArtifact(ByVal imageName As String, ByVal image500 As Byte(), ByVal directoryPath As String)
        ' Write errors are swallowed, so a failed photo does not stop the export, and the photo
        ' name is still stored on the record. directoryPath must end with a path separator because it is
        ' joined by plain concatenation.
        Try
            ' FileMode.Create replaces any existing file of the same name rather than failing.
            Using fs As New FileStream(directoryPath & imageName, FileMode.Create)
                fs.Write(image500, 0, image500.Length)
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgvRescueGroups_DoubleClick(sender As Object, e As EventArgs) Handles dgvRescueGroups.DoubleClick
        ' A double-click follows the same path as the Edit button, including its single-selection
        ' checks.
        Call BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        ' With more than one row selected, DoPreNav is not reached, so the globals keep their
        ' earlier values.
        If dgvRescueGroups.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one row"
        Else
            DoPreNav()
            Dim i_count As Integer = g_animalIDs.Count
            ' PopulateAnimalIds adds an ID only when exactly one row is selected, so the count
            ' here is 0 or 1.
            Select Case i_count
                Case 0
                    lblMessage.Text = "Please select an animal"
                Case 1
                    g_mode = "edit"
                    ' Records this form as the requester so that the validation form can return
                    ' here.
                    g_requestingForm = Me.Name
                    g_navChoice = "Frm1RescueGroupsValidation"
                    Call navigation.forwardNav(g_navChoice)
                Case Is > 1
                    lblMessage.Text = "Please select only one animal"
                Case Else

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Shows the clicked record's thumbnail. Records whose cell 4 reads "Web" get no photo lookup
    ''' and leave the picture box empty.
    ''' </summary>
    Private Sub dgvRescueGroups_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvRescueGroups.MouseClick
        If dgvRescueGroups.SelectedRows.Count > 0 Then
            ' Uses the current row rather than the selected rows, so it follows the clicked row.
            Dim i As Integer = dgvRescueGroups.CurrentRow.Index
            Dim createdFrom As String = String.Empty
            picboxPhoto.Image = Nothing
            g_recordID = dgvRescueGroups.Item(0, i).Value
            createdFrom = dgvRescueGroups.Item(4, i).Value
            If createdFrom = "Web" Then

            Else
                Dim ds_artifacts As DataSet = artifactsDB.GetPhotoForAnimalsScreen("dtArtifact", g_recordID)

                If ds_artifacts IsNot Nothing Then
                    If ds_artifacts.Tables("dtArtifact").Rows.Count > 0 Then
                        ' A DBNull type becomes an empty string, which fails the "Photo" test
                        ' below and clears the picture.
                        Dim a_type As String = IIf(IsDBNull(ds_artifacts.Tables("dtArtifact").Rows(0).Item("artifactType")) = False, ds_artifacts.Tables("dtArtifact").Rows(0).Item("artifactType"), String.Empty)

                        If Not String.IsNullOrEmpty(a_type) AndAlso a_type.Equals("Photo") Then
                            Dim thumbnail As Byte() = IIf(IsDBNull(ds_artifacts.Tables("dtArtifact").Rows(0).Item("imageThumbnail")) = False, ds_artifacts.Tables("dtArtifact").Rows(0).Item("imageThumbnail"), Nothing)
                            If Not thumbnail Is Nothing Then
                                ' The stream is left open because an image created with
                                ' Image.FromStream needs its stream for as long as the image is
                                ' used.
                                Dim thumbnailStream As New MemoryStream(thumbnail)
                                picboxPhoto.Image = Image.FromStream(thumbnailStream)
                            End If
                        Else
                            picboxPhoto.Image = Nothing

                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Class
