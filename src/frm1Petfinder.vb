' Builds a validated list of animals for export and writes the chosen ones as a CSV file with
' numbered photo files. On load the form clears the stored pass/fail marks, copies each animal
' returned by petfinderDB.GetAnimals into a listing record (insert or update), then runs
' editAnimals, which gives each listing record one "P" or "F" mark. The two radio buttons reload
' the grid with the rows of the chosen mark through getPassesFail. The submit button turns
' selected passing rows into quoted CSV lines plus photo files. Edit and double-click hand one
' selected animal to a validation form through globals and forwardNav.
Imports System.IO

Public Class frm1Petfinder
    ''' <summary>
    ''' Holds the image rows of the animal being exported; refilled for each selected row in
    ''' BtnSubmitToPetfinder_Click. MouseClick declares a local of the same name that shadows it.
    ''' </summary>
    Dim dsArtifacts As New DataSet
    Private dsPassFails As New DataSet
    ''' <summary>
    ''' Bound to the grid as an empty table before each reload, so the grid shows nothing when a
    ''' query returns no rows.
    ''' </summary>
    Private dtPassFails As New DataTable
    ''' <summary>
    ''' Filled by the submit loop with the record read after the photo names are stored;
    ''' fillPetfinderTable uses a local of the same name instead.
    ''' </summary>
    Private dspetfinderAnimalRecord As New DataSet
    Private dspetfinderRecordForSubmission As New DataSet
    Dim RowIndex As Integer = 0
    Dim m_passRowIndex As Integer = 0
    Dim m_failRowIndex As Integer = 0
    Dim m_sequenceNo As Integer = 0
    Dim m_strFileName As String = String.Empty
    Dim m_newFileName As String = String.Empty
    Dim m_fileExtension As String = String.Empty
    Dim m_requestingForm As String = String.Empty
    Dim m_fromGridRefresh As Boolean = False
    ''' <summary>
    ''' Starts True and is checked by the submit button before any export.
    ''' </summary>
    Dim m_gridsRefreshed As Boolean = True
    ''' <summary>
    ''' Current mark letter, "P" or "F". editAnimals resets it to "P" for each record, and the radio
    ''' handlers set it before reloading the grid.
    ''' </summary>
    Dim s_passFail As String = String.Empty
    Private Sub Frm1Petfinder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The order matters: marks are cleared, records are synced from the animals table, then
        ' validated, and only then does the grid load. Any exception is only logged, so a failure
        ' leaves the form open with whatever steps completed.
        Try

            lblTitle.Text = "Wide Exposure - Petfinder"
            SetFormCommonCode()
            petfinderDB.clearPassFailField()
            fillPetfinderTable()
            editAnimals()
            picboxPhoto.Image = Nothing
            ' When this changes the radio state, it raises rbPasses_CheckedChanged, which fills
            ' the grid with the passing rows.
            rbPasses.Checked = True

            btnClose.Select()
            btnClose.Focus()
            AcceptButton = btnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Petfinder.Frm1Petfinder_Load: " + ex.Message + " : " + ex.StackTrace)
        End Try
    End Sub
    Private Sub SetFormCommonCode()
        ' Copies shared globals set by the calling form into this form's labels and photo box.
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_objectIdentification
        picboxPhoto.Image = g_photo
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim iconExtract = New Icon(myIcon)
        Me.Icon = iconExtract
        ' Drops the first four characters of the form's name for the caption, so a name such as
        ' frm1Petfinder shows as Petfinder.
        Dim frmName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & frmName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)

    End Sub
    ''' <summary>
    ''' Syncs listing records from the animals table. Each animal is keyed by its ID, which is
    ''' stored in both ID and internal. Note the column mapping: species goes to PrimaryBreed, color
    ''' to primaryColor and animal to Type. A DBNull in any CStr column throws, ends the loop and
    ''' reaches the catch in Load.
    ''' </summary>
    Private Sub fillPetfinderTable()
        Dim ds As DataSet = petfinderDB.GetAnimals("dtAnimals")
        If ds.Tables("dtAnimals").Rows.Count > 0 Then
            For i = 0 To ds.Tables("dtAnimals").Rows.Count - 1
                Dim pf As New cPetfinder

                pf.ID = CInt(ds.Tables("dtAnimals").Rows(i)("ID"))
                pf.internal = CInt(ds.Tables("dtAnimals").Rows(i)("ID"))
                pf.AnimalName = CStr(ds.Tables("dtAnimals").Rows(i)("animalName"))
                pf.PrimaryBreed = CStr(ds.Tables("dtAnimals").Rows(i)("species"))
                pf.primaryColor = CStr(ds.Tables("dtAnimals").Rows(i)("color"))
                pf.Type = CStr(ds.Tables("dtAnimals").Rows(i)("animal"))
                pf.Desc = CStr(ds.Tables("dtAnimals").Rows(i)("description"))
                ' Only True sets Altered to "1"; any other value leaves it at the class default.
                If ds.Tables("dtAnimals").Rows(i)("spayedOrNeutered") = True Then
                    pf.Altered = "1"
                End If
                ' Genders other than "Male" or "Female" leave Sex unset, which editAnimals does
                ' not check.
                Select Case ds.Tables("dtAnimals").Rows(i)("gender")
                    Case "Male"
                        pf.Sex = "M"
                    Case "Female"
                        pf.Sex = "F"
                End Select
                ' Only cats and dogs get an age category; other types keep the default Age.
                Select Case pf.Type
                    Case "Cat", "Dog"
                        pf.Age = CStr(computePetfinderAge(pf))
                End Select

                ' Lookup by internal ID: no record means insert, exactly one means update. With
                ' two or more matches, nothing is written.
                Dim dspetfinderAnimalRecord As DataSet = petfinderDB.LookupAnimalRecord("dtPetfinderRecord", pf.internal)
                If dspetfinderAnimalRecord.Tables("dtPetfinderRecord").Rows.Count = 0 Then
                    InsertPetfinderRecord(pf)
                ElseIf dspetfinderAnimalRecord.Tables("dtPetfinderRecord").Rows.Count = 1 Then
                    petfinderDB.updateFromAnimalsTable(pf, pf.internal)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Validates every listing record in a fixed order: type, primary breed, secondary breed (only
    ''' if not blank), primary and secondary breed differ, color (only if not blank), size not
    ''' empty, age not empty. The first failing check writes "F" and ends the checks for that
    ''' record. Passing all of them writes "P", so each record gets exactly one UpdatePassFail call.
    ''' </summary>
    Private Sub editAnimals()
        Dim passFailStatus As Boolean = True
        Dim animalType As String = String.Empty
        Dim primaryBreed As String = String.Empty
        Dim secondaryBreed As String = String.Empty
        Dim primaryColor As String = String.Empty

        Dim dsPetfinderRecords As DataSet = GetPetfinderRecords("dtPetfinderRecords")
        For i = 0 To dsPetfinderRecords.Tables("dtPetfinderRecords").Rows.Count - 1
            s_passFail = "P"
            ' Set before any UpdatePassFail call for this record, since that call receives only
            ' the mark letter.
            g_recordID = CLng(dsPetfinderRecords.Tables("dtPetfinderRecords").Rows(i)("ID"))
            animalType = CStr(dsPetfinderRecords.Tables("dtPetfinderRecords").Rows(i)("Type"))
            Dim bType As Boolean = petfinderDB.checkAnimalType(animalType)
            ' A failed type check writes "F" for that row.
            If bType = False Then
                passFailStatus = False
                s_passFail = "F"
                petfinderDB.UpdatePassFail(s_passFail)
            Else
                primaryBreed = CStr(dsPetfinderRecords.Tables("dtPetfinderRecords").Rows(i)("PrimaryBreed"))
                Dim bsp As Boolean = petfinderDB.checkSpecies(animalType, primaryBreed)
                If bsp = False Then
                    s_passFail = "F"
                    petfinderDB.UpdatePassFail(s_passFail)
                Else
                    secondaryBreed = CStr(dsPetfinderRecords.Tables("dtPetfinderRecords").Rows(i)("SecondaryBreed"))

                    If secondaryBreed.Trim.Length > 0 Then
                        Dim bss As Boolean = petfinderDB.checkSpecies(animalType, secondaryBreed)
                        If bss = False Then
                            s_passFail = "F"
                            petfinderDB.UpdatePassFail(s_passFail)
                            Continue For
                        End If
                    End If
                    ' A blank secondary breed differs from a non-blank primary, so it passes here.
                    ' The same breed given twice fails.
                    If secondaryBreed = primaryBreed Then '2023-09-01
                        s_passFail = "F"
                        petfinderDB.UpdatePassFail(s_passFail)
                    Else
                        primaryColor = CStr(dsPetfinderRecords.Tables("dtPetfinderRecords").Rows(i)("primaryColor"))
                        If primaryColor.Trim.Length > 0 Then
                            Dim bC As Boolean = petfinderDB.checkColor(animalType, primaryColor)
                            If bC = False Then
                                s_passFail = "F"
                                petfinderDB.UpdatePassFail(s_passFail)
                                Continue For
                            End If
                        End If
                        ' These Size and Age comparisons are late-bound Object comparisons against
                        ' the column values.
                        If dsPetfinderRecords.Tables("dtPetfinderRecords").Rows(i)("Size") = String.Empty Then
                            s_passFail = "F"
                            petfinderDB.UpdatePassFail(s_passFail)
                        Else
                            If dsPetfinderRecords.Tables("dtPetfinderRecords").Rows(i)("Age") = String.Empty Then
                                s_passFail = "F"
                                petfinderDB.UpdatePassFail(s_passFail)
                            Else
                                petfinderDB.UpdatePassFail(s_passFail)
                            End If
                        End If
                    End If

                End If

            End If

        Next

    End Sub
    ''' <summary>
    ''' Picks an age category from the number of whole days between the birth date and now. Dogs:
    ''' under 181 days "Baby", 181 to 730 "Young", 731 to 2920 "Adult", above 2920 "Senior". Cats
    ''' use the same bands except that "Adult" runs to 3650. For example, 3000 days gives "Senior"
    ''' for a dog but "Adult" for a cat. Other types return an empty string. A future birth date
    ''' gives negative days and so "Baby". The parameter is untyped, so .type is resolved
    ''' late-bound.
    ''' </summary>
    Private Function computePetfinderAge(petfinderAnimal) As Object
        Dim age As String = String.Empty
        Dim days As Long = 0
        Dim d As Date = GetBirthDateOfASingleAnimalForPetfinder(petfinderAnimal)
        days = DateDiff(DateInterval.Day, d, Date.Now)
        Select Case petfinderAnimal.type
            Case "Dog"
                Select Case True
                    Case days < 181
                        age = "Baby"
                    Case days > 180 And days < 731
                        age = "Young"
                    Case days > 730 And days < 2921
                        age = "Adult"
                    Case days > 2920
                        age = "Senior"
                End Select

            Case "Cat"
                Select Case True
                    Case days < 181
                        age = "Baby"
                    Case days > 180 And days < 731
                        age = "Young"
                    Case days > 730 And days < 3651
                        age = "Adult"
                    Case days > 3650
                        age = "Senior"
                End Select
        End Select
        Return age
    End Function

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        CommonHelper.frmKeyDown(e, Me, btnClose)
    End Sub

    ''' <summary>
    ''' Empties the grid first by binding the cleared placeholder table. Only if the query returns
    ''' rows does it bind those rows and lay out the columns. ClearSelection leaves nothing
    ''' selected, so submit and edit need an explicit user choice.
    ''' </summary>
    Private Sub getPassesFail(ByVal m_passFail As String)
        dtPassFails.Clear()
        dgvPetfinder.DataSource = dtPassFails
        Dim dsPassFails As DataSet = petfinderDB.GetThePassFails(m_passFail, "dtPassFails")
        If dsPassFails.Tables("dtPassFails").Rows.Count > 0 Then

            If m_passFail = "P" Then
                FillgridPasses(dsPassFails)
            Else
                FillgridFails(dsPassFails)
            End If
            dgvPetfinder.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Binds the rows and hides or sizes columns by name. Each named column must exist in the
    ''' GetThePassFails result, or col is Nothing and the next property set throws. Hidden columns
    ''' still count in the index-based cell reads elsewhere (0, 1, 2 and 4).
    ''' </summary>
    Private Sub FillgridPasses(dsPassFails)
        dgvPetfinder.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        dgvPetfinder.DataSource = dsPassFails.Tables("dtPassFails")
        Dim col As DataGridViewColumn = dgvPetfinder.Columns("ID")
        col.Visible = False
        col = Nothing
        col = dgvPetfinder.Columns("Internal")
        col.Visible = False
        col = Nothing
        col = dgvPetfinder.Columns("Status")
        col.Visible = False
        col = Nothing
        col = dgvPetfinder.Columns("animalName") '2023-08-31
        col.Width = 75 '2023-08-31
        col.HeaderText = "Name" '2023-08-31
        col = Nothing
        col = dgvPetfinder.Columns("animal") '2023-08-31
        col.Width = 45
        col.HeaderText = "Type"
        col = Nothing
        col = dgvPetfinder.Columns("PrimaryBreed")
        col.Width = 80
        col.HeaderText = "Primary Breed"
        col = Nothing
        col = dgvPetfinder.Columns("SecondaryBreed")
        col.Width = 90
        col.HeaderText = "Secondary Breed"
        col = Nothing
        col = dgvPetfinder.Columns("Status")
        col.Visible = False
        col = Nothing
        col = dgvPetfinder.Columns("gender")
        col.Width = 35
        col.HeaderText = "Sex"
        col = Nothing
        col = dgvPetfinder.Columns("Desc") '2023-08-31
        col.Width = 200 '2023-08-31
        col.HeaderText = "Description" '2023-08-31
        col = Nothing
    End Sub
    ''' <summary>
    ''' Same column layout as FillgridPasses for the failing rows.
    ''' </summary>
    Private Sub FillgridFails(dsPassFails)
        dgvPetfinder.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        dgvPetfinder.DataSource = dsPassFails.Tables("dtPassFails")
        Dim col As DataGridViewColumn = dgvPetfinder.Columns("ID")
        col.Visible = False
        col = Nothing
        col = dgvPetfinder.Columns("Internal")
        col.Visible = False
        col = Nothing
        col = dgvPetfinder.Columns("Status")
        col.Visible = False
        col = Nothing
        col = dgvPetfinder.Columns("animalName") '2023-08-31
        col.Width = 75 '2023-08-31
        col.HeaderText = "Name" '2023-08-31
        col = Nothing
        col = dgvPetfinder.Columns("animal") '2023-08-31
        col.Width = 45
        col.HeaderText = "Type"
        col = Nothing
        col = dgvPetfinder.Columns("PrimaryBreed")
        col.Width = 80
        col.HeaderText = "Primary Breed"
        col = Nothing
        col = dgvPetfinder.Columns("SecondaryBreed")
        col.Width = 90
        col.HeaderText = "Secondary Breed"
        col = Nothing
        col = dgvPetfinder.Columns("gender")
        col.Width = 35
        col.HeaderText = "Sex"
        col = Nothing
        col = dgvPetfinder.Columns("Desc") '2023-08-31
        col.Width = 200 '2023-08-31
        col.HeaderText = "Description" '2023-08-31
        col = Nothing
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            lblMessage.Text = String.Empty
            g_message = String.Empty
            ' Opens the help page with the system's default handler. Any failure to start it shows
            ' a plain message instead.
            Process.Start("https://www.rescue-guide.example/User-Guide-V2/wide_exposure___petfinder.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub
    ''' <summary>
    ''' Prepares globals for navigation. Any animal count other than one, including zero, sets the
    ''' "Multiple Animals Selected" placeholder. The record ID, people lists and reminder flag are
    ''' reset whatever the selection.
    ''' </summary>
    Private Sub DoPreNav()
        lblMessage.Text = String.Empty
        g_message = String.Empty
        PopulateAnimalIds()
        If g_animalIDs.Count = 1 Then
            setAnimalGlobals()
        Else
            g_animalName = String.Empty
            g_animalIdentification = "Multiple Animals Selected"
        End If
        g_recordID = 0
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_fromReminder = False
    End Sub
    ''' <summary>
    ''' Collects the value of cell 1 only when exactly one row is selected, so g_animalIDs ends with
    ''' zero or one entry. g_animalNames and g_rowNumbers are cleared but not filled here.
    ''' </summary>
    Private Sub PopulateAnimalIds() '2024-09-08
        g_animalIDs.Clear()
        g_animalNames.Clear()
        g_rowNumbers.Clear()
        If dgvPetfinder.RowCount > 0 AndAlso dgvPetfinder.SelectedRows.Count = 1 Then
            For i As Integer = 0 To dgvPetfinder.RowCount - 1
                If dgvPetfinder.Rows(i).Selected = True Then
                    g_animalIDs.Add(CStr(dgvPetfinder.Rows(i).Cells(1).Value))
                End If
            Next
        Else
            lblMessage.Text = "Please select a row"
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' CheckedChanged fires for both the button being cleared and the one being set, so the Checked
    ''' test makes each switch load the grid once.
    ''' </summary>
    Private Sub rbPasses_CheckedChanged(sender As Object, e As EventArgs) Handles rbPasses.CheckedChanged
        If rbPasses.Checked Then
            s_passFail = "P"
            getPassesFail(s_passFail)
        End If

    End Sub

    Private Sub rbFails_CheckedChanged(sender As Object, e As EventArgs) Handles rbFails.CheckedChanged
        If rbFails.Checked Then
            s_passFail = "F"
            getPassesFail(s_passFail)
        End If

    End Sub

    ''' <summary>
    ''' The export needs the organisation ID, the passing view and refreshed grids. C:\import\ and
    ''' everything under it is deleted after the selection check, so a click with nothing selected
    ''' keeps the previous export.
    ''' </summary>
    Private Sub BtnSubmitToPetfinder_Click(sender As Object, e As EventArgs) Handles BtnSubmitToPetfinder.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Checked before the try block, so the form stays open with the message.
        If g_petfinderID = String.Empty Then
            lblMessage.Text = "You must enter your Petfinder ID in the Organization Customization program"
            Exit Sub
        End If
        Try


            If rbPasses.Checked = True Then
                If m_gridsRefreshed = False Then
                    lblMessage.Text = "You must first refresh the grids"
                    Exit Sub
                End If
                If dgvPetfinder.SelectedRows.Count = 0 Then
                    lblMessage.Text = "You must select at least one animal"
                    Exit Sub
                End If
                Dim recordCount As Integer = 0

                Dim j As Integer = 0
                Dim filePath As [String] = "C:\import\"
                Dim filePathToPhotos As [String] = "C:\import\photos\"
                Dim fileName = g_petfinderID & ".csv"
                Dim fileFullName As [String] = Path.Combine(filePath, fileName)

                ' Recursive delete removes the earlier CSV and photos before the folder and its
                ' photos subfolder are created again.
                If IO.Directory.Exists(filePath) = True Then
                    System.IO.Directory.Delete(filePath, True)
                End If
                System.IO.Directory.CreateDirectory(filePath)
                System.IO.Directory.CreateDirectory(filePathToPhotos)
                Dim sFileName As String = String.Empty
                Dim image500 As Byte() = {}
                Dim sb As New Text.StringBuilder()
                ' The CSV text for all selected animals builds up in sb and is written once after
                ' the loop.
                For p As Integer = 0 To dgvPetfinder.Rows.Count - 1

                    If dgvPetfinder.Rows(p).Selected = True Then
                        ' Rows whose column 2 is "H" are skipped and are not counted.
                        If dgvPetfinder.Item(2, p).Value = "H" Then
                            Continue For
                        End If
                        recordCount += 1
                        ' Set before the calls below, which take no animal argument.
                        g_animalID = CType(dgvPetfinder.Item(0, p).Value, Long)
                        ' Called with an empty string before the photo loop, which then stores
                        ' names only for photos that have a file name.
                        erasePhotoFields()
                        Dim petfinderImportList As New List(Of PetfinderImport)
                        Dim dsPetfinderInfo As DataSet = GetPetfinderInfo("dtPetfinderRecord")
                        ' Column count comes from this first read and is reused for the second
                        ' read below.
                        Dim colCount As Integer = dsPetfinderInfo.Tables("dtPetfinderRecord").Columns.Count

                        Dim photoFileName As String = String.Empty
                        dsArtifacts = GetImage500PhotosForPetfinder("dtArtifacts")
                        ' At most the first seven image rows are looked at. A row with an empty
                        ' file name still uses up its index, so the numbers follow the row
                        ' position. For example, if animal 42 has photos in rows 0 and 2, the
                        ' files are 42-1 and 42-3.
                        For j = 0 To dsArtifacts.Tables("dtArtifacts").Rows.Count - 1
                            If j < 7 Then
                                If Not String.IsNullOrEmpty(CStr(dsArtifacts.Tables("dtArtifacts").Rows(j)("fileName"))) Then
                                    photoFileName = CStr(dsArtifacts.Tables("dtArtifacts").Rows(j)("fileName"))
                                    image500 = CType(dsArtifacts.Tables("dtArtifacts").Rows(j)("image500"), Byte())
                                    sFileName = g_animalID.ToString & "-" & (j + 1)
                                    ' The part after the last dot is taken as the extension, so
                                    ' "a.b.jpg" yields "jpg". A name without a dot gets an empty
                                    ' extension. Only all-uppercase JPG
                                    ' and PNG are lowercased.
                                    Dim strArray As String() = photoFileName.Split("."c)
                                    Dim nameOfFile As String = strArray(0)
                                    Dim extension As String = Path.GetExtension(photoFileName).TrimStart("."c)

                                    If extension = "JPG" Then
                                        extension = "jpg"

                                    End If

                                    If extension = "PNG" Then
                                        extension = "png"

                                    End If
                                    ' For example, animal 42's third row "Rex.JPG" becomes
                                    ' "42-3.jpg".
                                    photoFileName = sFileName & "." & extension
                                    downloadArtifact(photoFileName, image500, filePathToPhotos)
                                    ' The listing's photo columns name the files written here.
                                    Select Case j
                                        Case 0
                                            petfinderDB.updatePetfinderPhoto1Name(photoFileName)
                                        Case 1
                                            petfinderDB.updatePetfinderPhoto2Name(photoFileName)
                                        Case 2
                                            petfinderDB.updatePetfinderPhoto3Name(photoFileName)
                                        Case 3
                                            petfinderDB.UpdatePetfinderPhoto4Name(photoFileName)
                                        Case 4
                                            petfinderDB.UpdatePetfinderPhoto5Name(photoFileName)
                                        Case 5
                                            petfinderDB.UpdatePetfinderPhoto6Name(photoFileName)
                                    End Select

                                End If
                            Else
                                Exit For
                            End If


                        Next

                        ' Read again after the photo names are stored, so the CSV row carries the
                        ' names just written.
                        dspetfinderAnimalRecord = GetPetfinderInfo("dtPetfinderRecord")
                        For Each row In dspetfinderAnimalRecord.Tables("dtPetfinderRecord").Rows

                            For i As Integer = 0 To colCount - 1

                                ' Each field is wrapped in double quotes with inner quotes
                                ' doubled, so a"b is written as "a""b". Fields are joined by
                                ' commas, and the last one is followed by a space and a line
                                ' break.
                                sb.Append("""" & row(i).ToString().Replace("""", """""") & """")

                                If i = colCount - 1 Then
                                    sb.Append(" ")
                                Else
                                    sb.Append(",")
                                End If

                            Next

                            sb.Append(Environment.NewLine)

                        Next
                        Dim header As String = sb.ToString()
                        Dim headerBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(header)
                    End If

                Next




                ' The folder was recreated above, so the file normally does not exist yet and is
                ' written fresh. Either way the whole buffer goes out, even when empty.
                If Not IO.File.Exists(fileFullName) Then '2023-03-12
                    My.Computer.FileSystem.WriteAllText(fileFullName, sb.ToString(), False) '2023-03-12
                Else
                    My.Computer.FileSystem.WriteAllText(fileFullName, sb.ToString(), True) '2023-03-12
                End If

                ' On success the count is passed back through g_message and the form returns to
                ' its caller. With nothing counted, an empty file remains in the folder.
                If recordCount > 0 Then

                    g_message = recordCount & " Animals in 'C:\import' ready for upload to Petfinder"
                    Me.Close()
                    backwardNav()

                Else
                    MessageBox.Show("Petfinder file is empty")
                End If

            Else
                lblMessage.Text = "You must select animals passing Petfinder validations"
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub
    Private Sub erasePhotoFields()
        ErasePetfinderPhotoFields(String.Empty)
    End Sub
    ''' <summary>
    ''' The path is made by plain concatenation, so directoryPath must end with a separator. Write errors are
    ''' swallowed, so a failed photo does not stop the export.
    ''' </summary>
    Private Sub downloadArtifact(imageName As String, image500 As Byte(), directoryPath As String)
        Try
            ' FileMode.Create replaces any existing file of the same name.
            Using fs As New FileStream(directoryPath & imageName, FileMode.Create)
                fs.Write(image500, 0, image500.Length)
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgvPetfinder_DoubleClick(sender As Object, e As EventArgs) Handles dgvPetfinder.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        ' More than one selected row is rejected here. PopulateAnimalIds also collects an ID only
        ' for a single selected row.
        If dgvPetfinder.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one row"
            Exit Sub
        End If
        DoPreNav()
        Dim m As Integer = g_animalIDs.Count
        Select Case True
            Case m = 0
                lblMessage.Text = "Please select an animal"
                Exit Sub
            Case m = 1
                g_mode = "edit"
                g_requestingForm = Me.Name
                g_navChoice = "Frm1PetfinderValidation"
            Case m > 1
                lblMessage.Text = "Please select only one animal"
                Exit Sub
            Case Else
                Exit Sub
        End Select
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' Shows the thumbnail of the clicked row. The record ID comes from column 0, and only rows
    ''' whose column 4 is "Web" look up a photo; others just leave the box cleared.
    ''' </summary>
    Private Sub dgvPetfinder_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvPetfinder.MouseClick
        If dgvPetfinder.SelectedRows.Count > 0 Then
            Dim currentRowIndex As Integer = 0
            currentRowIndex = dgvPetfinder.CurrentRow.Index
            Dim web As String = String.Empty
            picboxPhoto.Image = Nothing

            g_recordID = CType(dgvPetfinder.Item(0, currentRowIndex).Value, Long)
            web = dgvPetfinder.Item(4, currentRowIndex).Value
            If web <> "Web" Then
                Exit Sub
            End If
            Dim dsArtifacts As DataSet = GetPhotoForAnimalsScreen("dtArtifact", CInt(g_recordID))
            If dsArtifacts IsNot Nothing Then
                If dsArtifacts.Tables("dtArtifact").Rows.Count > 0 Then
                    ' IIf evaluates both branches, so DBNull is tested rather than relying on
                    ' short-circuiting.
                    Dim artifactType As String = CStr(IIf(Not IsDBNull(dsArtifacts.Tables("dtArtifact").Rows(0)("artifactType")), dsArtifacts.Tables("dtArtifact").Rows(0)("artifactType"), String.Empty))
                    If Not String.IsNullOrEmpty(artifactType) AndAlso artifactType.Equals("Photo") Then
                        Dim imageByte As Byte() = CType(IIf(Not IsDBNull(dsArtifacts.Tables("dtArtifact").Rows(0)("imageThumbnail")), dsArtifacts.Tables("dtArtifact").Rows(0)("imageThumbnail"), Nothing), Byte())

                        If imageByte IsNot Nothing Then
                            ' The stream is left open, because Image.FromStream needs it for the
                            ' life of the image.
                            Dim msImageStream As New MemoryStream(imageByte)
                            picboxPhoto.Image = System.Drawing.Image.FromStream(msImageStream)
                        End If
                    Else
                        picboxPhoto.Image = Nothing
                    End If
                End If
            End If

        End If


    End Sub
End Class
