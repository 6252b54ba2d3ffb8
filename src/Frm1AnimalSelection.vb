''' <summary>
''' Shows a grid of animals so the user can choose one or more and open either the health report or
''' the animal report, depending on g_animalReport. On load it sets the title and g_navChoice,
''' applies the shared form setup, and fills the grid from GetAnimalsByAnimal, with
''' g_populationControl choosing current or former residents. The repopulate button flips that flag
''' and reloads the grid. Typing in the name box filters the grid through gridFilter. The report
''' button copies the selected rows into the shared g_animalIDs, g_animalNames and g_rowNumbers
''' lists, sets related globals, and calls forwardNav, asking for confirmation first when several
''' animals are selected.
''' </summary>
Public Class Frm1AnimalSelection
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Holds the "dtAnimals" table that feeds both the grid and the name filter, and is replaced on
    ''' each reload.
    ''' </summary>
    Dim dsAnimals As New DataSet
    Private Sub Frm1AnimalAnimalSelection_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Any value other than "Health" or "Animal" leaves the title and g_navChoice as they
            ' were.
            If g_animalReport = "Health" Then
                lblTitle.Text = "Animal Health Selection"
                g_navChoice = "Frm1AnimalHealthReport"
            ElseIf g_animalReport = "Animal" Then
                lblTitle.Text = "Animal Selection"
                g_navChoice = "Frm1AnimalReport"
            End If

            SetFormCommonCode()

            GetTheAnimalList()
            TxtboxAnimalName.Focus()
            ' The button names the set it would switch to, so while current residents are listed
            ' it offers former ones.
            If g_populationControl = True Then
                cmdRepopulate.Text = "Show Former Residents"
            Else
                cmdRepopulate.Text = "Show Current Residents"
            End If
            TxtboxAnimalName.Select()
            BtnClose.Focus()
            ' Focus ends on BtnClose, and making it the AcceptButton means Enter closes the form.
            Me.AcceptButton = BtnClose

        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1AnimalSelection.AnimalSelection_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Dim icn = New Icon(myIcon)
        Me.Icon = icn
        ' Drops the first four characters of the form name, so "Frm1AnimalSelection" becomes
        ' "AnimalSelection" in the caption.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)

    End Sub

    Private Sub GetTheAnimalList()
        If Not (dsAnimals Is Nothing) Then dsAnimals.Clear()
        ' Both values are fixed at "All", so the first branch runs and the query gets an empty
        ' animal filter.
        Dim animalTitle As String = "All"
        Dim animalValue As String = "All"

        If animalValue = "All" Then
            dsAnimals = GetAnimalsByAnimal("dtAnimals", String.Empty, g_populationControl)
        Else
            dsAnimals = GetAnimalsByAnimal("dtAnimals", animalValue, g_populationControl)
        End If
        Dim strPopulationControl As String = String.Empty
        ' The label follows the flag: True lists current residents and False lists former ones.
        If g_populationControl Then
            strPopulationControl = "Current Residents"
        Else
            strPopulationControl = "Former Residents"
        End If
        If animalTitle = "All" Then
            animalTitle = "Manage Animals"
        End If
        ' Columns are only configured when rows came back, and the "dtAnimals" table must exist
        ' whenever the dataset is not Nothing.
        If Not (dsAnimals Is Nothing) AndAlso dsAnimals.Tables("dtAnimals").Rows.Count > 0 Then
            Fillgrid()

        End If
        ' For example, 12 rows with the flag True give "12 Current Residents", and a Nothing
        ' dataset gives a count of 0.
        lblAnimalCount.Text = If(dsAnimals Is Nothing, 0, dsAnimals.Tables("dtAnimals").Rows.Count) & " " & strPopulationControl

        TxtboxAnimalName.Focus()
    End Sub
    ''' <summary>
    ''' Binds the grid to the table, then hides the ID column and sets headers and widths by column
    ''' name, so those names must match the columns the query returns.
    ''' </summary>
    Private Sub Fillgrid()

        DgvAnimals.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        With DgvAnimals
            .DataSource = dsAnimals.Tables("dtAnimals")
        End With

        With DgvAnimals.Columns("ID")
            .Visible = False
        End With
        With DgvAnimals.Columns("animalName")
            .HeaderText = "Name"
        End With
        With DgvAnimals.Columns("animal")
            .Width = 50
            .HeaderText = "Type"
        End With
        With DgvAnimals.Columns("breed")
            .Width = 130
            .HeaderText = "Breed/Species"
        End With
        With DgvAnimals.Columns("gender")
            .Width = 60
            .HeaderText = "Gender"
        End With
        With DgvAnimals.Columns("dateOfBirth")
            .Width = 75
            .HeaderText = "Birth Date"
        End With
        With DgvAnimals.Columns("location")
            .Width = 75
            .HeaderText = "Location"
        End With
        With DgvAnimals.Columns("lastMilestone")
            .Width = 75
            .HeaderText = "Last Milestone"
        End With
        With DgvAnimals.Columns("lastMilestoneDate")
            .Width = 75
            .HeaderText = "Milestone Date"
        End With
        With DgvAnimals.Columns("description")
            .Width = 75
            .HeaderText = "Description"
        End With
        With DgvAnimals.Columns("flag")
            .Width = 75
            .HeaderText = "Flag"
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds three parallel lists from the rows selected now, so index i in each refers to the
    ''' same row. For example, selecting rows 2 and 5 gives g_rowNumbers {"2","5"}. This relies on
    ''' the ID and name being in cells 0 and 1.
    ''' </summary>
    Private Sub PopulateAnimalIds()
        Dim iCount As Integer
        g_animalIDs.Clear()
        g_animalNames.Clear()
        g_rowNumbers.Clear()
        If DgvAnimals.RowCount > 0 Then
            For iCount = 0 To DgvAnimals.RowCount - 1
                If DgvAnimals.Rows(iCount).Selected = True Then
                    g_animalIDs.Add(CStr(DgvAnimals.Rows(iCount).Cells(0).Value))
                    g_animalNames.Add(CStr(DgvAnimals.Rows(iCount).Cells(1).Value))
                    g_rowNumbers.Add(CStr(iCount))
                End If
            Next iCount
        End If
    End Sub

    ''' <summary>
    ''' With more than one ID it lists the names one per line and asks. Yes marks the selection as
    ''' multiple, navigates and closes. No or Cancel keeps the form and its selection open.
    ''' Otherwise it navigates and closes without asking.
    ''' </summary>
    Private Sub MultipleAnimalList(g_navChoice)

        If g_animalIDs.Count > 1 Then
            Dim strAnimals As String = String.Empty
            Dim i As Integer
            For i = 0 To g_animalIDs.Count - 1
                strAnimals = strAnimals + g_animalNames.Item(i) + vbCrLf
            Next
            Select Case MessageBox.Show(strAnimals + vbCrLf + vbCrLf & "Is this correct?", "Are you sure?", MessageBoxButtons.YesNoCancel)
                Case Windows.Forms.DialogResult.Yes
                    g_animalIdentification = "Multiple Animals Selected"
                    forwardNav(g_navChoice)
                    Me.Close()
                    Exit Sub
                Case Windows.Forms.DialogResult.No
                    Exit Sub
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        End If
        forwardNav(g_navChoice)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The flag is global, so forms opened later see the new choice. Clearing the selection after
    ''' reloading means no rows are selected from the start.
    ''' </summary>
    Private Sub CmdRepopulate_Click(sender As Object, e As EventArgs) Handles cmdRepopulate.Click
        lblMessage.Text = String.Empty
        If g_populationControl = True Then
            g_populationControl = False
            cmdRepopulate.Text = "Show Current Residents"
        Else
            g_populationControl = True
            cmdRepopulate.Text = "Show Former Residents"
        End If
        GetTheAnimalList()
        DgvAnimals.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

    Private Sub TxtboxAnimalName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxAnimalName.TextChanged

        ' Filters the "animalName" column each time the text changes.
        gridFilter(TxtboxAnimalName, "animalName", dsAnimals, "dtAnimals", DgvAnimals)

    End Sub

    Private Sub BtnAnimalReport_Click(sender As Object, e As EventArgs) Handles BtnAnimalReport.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        PopulateAnimalIds()

        ' A single selection fills the per-animal globals. Otherwise name, identification and
        ' photo are cleared so values from an earlier pick do not reach the report.
        If g_animalIDs.Count = 1 Then
            setAnimalGlobals()
        Else
            g_animalName = String.Empty
            g_animalIdentification = String.Empty
            g_animalPhoto = Nothing
        End If

        g_fromReminder = False

        If g_animalReport = "Health" Then
            g_navChoice = "Frm1AnimalHealthReport"
        ElseIf g_animalReport = "Animal" Then
            g_navChoice = "Frm1AnimalReport"
        End If

        ' Zero shows a prompt and stays on the form. One navigates without closing this form. More
        ' than one goes through the confirmation.
        Select Case g_animalIDs.Count
            Case 0
                lblMessage.Text = "Please select an animal"

            Case 1

                forwardNav(g_navChoice)
            Case Is > 1
                MultipleAnimalList(g_navChoice)
            Case Else
        End Select

    End Sub
End Class
