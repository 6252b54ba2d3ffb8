''' <summary>
''' Shows animal records from animalsDB in a grid, filters them as the user types, and passes one
''' chosen animal on to other screens through shared globals. Load first copies shared state into
''' the form and styles it, then fetches the DataSet once and binds its "dtAnimals" table to the
''' grid. Each keystroke in the six filter boxes restarts Timer1, and the tick rebuilds the table's
''' DefaultView.RowFilter, which the bound grid follows. Edit, History and double-click call
''' PopulateAnimalIds to gather the selected IDs into g_animalIDs, and they move on only when
''' exactly one row is selected. g_recordID is shared both ways: PopulateAnimalIds writes it and
''' SelectRows reads it to reselect and scroll to that animal when the grid is filled.
''' </summary>
Public Class Frm1AnimalSearch
    Dim dsAnimals As New DataSet
    Dim m_requestingForm As String = String.Empty
    Dim m_choice As String = String.Empty

#Region "Form"

    Private Sub Frm1AnimalSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Search Animals"
            SetFormCommonCode()
            GetInfo()
            BtnClose.Focus()
            ' Enter triggers BtnClose, so pressing Enter closes the form.
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1AnimalSearch.Frm1AnimalSearch_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

#End Region

#Region "Routines"

    Private Sub SetFormCommonCode()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        g_formWidth = Me.Width
        ' Copied at load, before BtnEdit_Click sets g_requestingForm to this form's own name.
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim ico As Icon = New Icon(My.Resources.myIcon)
        Me.Icon = ico
        ' Drops the first four characters of the form name, so "Frm1AnimalSearch" shows as
        ' "AnimalSearch" in the title bar; a name shorter than four characters would throw here.
        Dim fName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & fName
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        setControlsOne(Me)
    End Sub

    Private Sub GetInfo()
        ' If GetAnimals returns Nothing the grid is never bound, and the count below reads "0
        ' Animals".
        dsAnimals = animalsDB.GetAnimals("dtAnimals")
        If dsAnimals IsNot Nothing Then
            Fillgrid(dsAnimals)
        End If
        ' Counted once after loading, so the label keeps the unfiltered total and does not change
        ' when the filter hides rows.
        lblCount.Text = DgvAnimals.Rows.Count & " Animals"
    End Sub

    Private Sub Fillgrid(dsAnimals)
        DgvAnimals.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With DgvAnimals
            ' Binding creates one grid column per table column, and the Columns(...) lookups below
            ' depend on these exact column names; a missing name gives Nothing and the With block
            ' throws.
            .DataSource = dsAnimals.Tables("dtAnimals")
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With DgvAnimals.Columns("ID")
            .HeaderText = "ID No"
            .Width = 40
            .Visible = False
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With DgvAnimals.Columns("animalID")
            ' DisplayIndex only moves the column on screen; Cells(0) elsewhere still reads the
            ' column at collection index 0.
            .DisplayIndex = 0
            .HeaderText = "ID No"
            .Width = 40
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With DgvAnimals.Columns("otherIDNo")
            .HeaderText = "Other ID No"
            .Width = 70
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With DgvAnimals.Columns("animalName")
            .HeaderText = "Name"
            .Width = 100
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With DgvAnimals.Columns("animal")
            .Width = 50
            .HeaderText = "Type"
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With DgvAnimals.Columns("breed")
            .Width = 150
            .HeaderText = "Breed/Species"
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With DgvAnimals.Columns("gender")
            .Width = 50
            .HeaderText = "Gender"
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With DgvAnimals.Columns("description")
            .Width = 310
            .HeaderText = "Description"
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        SelectRows()
    End Sub

#End Region

#Region "Events"

    Private Sub Txtboxes_TextChanged(sender As Object, e As EventArgs) Handles TxtboxOtherIDNo.TextChanged, TxtboxAnimalName.TextChanged, TxtboxAnimal.TextChanged, TxtboxDescription.TextChanged, TxtboxGender.TextChanged, TxtboxBreed.TextChanged
        Timer1.Stop()
        ' Restarting the timer on every keystroke means the filter is built only once typing
        ' pauses for one interval.
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        If dsAnimals Is Nothing Then Exit Sub
        Dim sExpression As String
        ' Other ID, name, type and gender are matched as prefixes ('{n}*'), while breed and
        ' description match anywhere ('%{n}%'); typing "Lab" in breed gives ISNULL(breed, '') LIKE
        ' '%Lab%'. ISNULL turns nulls into '' so those rows still match when the box is empty.
        sExpression = String.Format("ISNULL(otherIDNo, '') LIKE '{0}*' AND animalName LIKE '{1}*' AND animal LIKE '{2}*' AND ISNULL(breed, '') LIKE '%{3}%' AND ISNULL(gender, '') LIKE '{4}*' AND ISNULL(description, '') LIKE '%{5}%'", EscapeLikeValue(TxtboxOtherIDNo.Text), EscapeLikeValue(TxtboxAnimalName.Text), EscapeLikeValue(TxtboxAnimal.Text), EscapeLikeValue(TxtboxBreed.Text), EscapeLikeValue(TxtboxGender.Text), EscapeLikeValue(TxtboxDescription.Text))
        dsAnimals.Tables("dtAnimals").DefaultView.RowFilter = sExpression
        ' When the filter leaves a single row it is selected at once, so Edit or History can act
        ' on it without a click.
        If DgvAnimals.Rows.Count = 1 Then
            DgvAnimals.Rows(0).Selected = True
        End If
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function CheckForFormChanges()
        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        cAnimalSearchScreenVariables.active = False
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty
        g_message = String.Empty
        lblMessage.Text = "Deletion not allowed from this screen"
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            lblMessage.Text = String.Empty
            g_message = String.Empty
            ' Any failure to start the help page shows the same fixed message.
            Process.Start("https://help.example/user-guide/searching_animals.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub PopulateAnimalIds()
        ' The list is rebuilt from scratch on every call, so earlier selections never carry over.
        g_animalIDs.Clear()
        g_recordID = 0
        If DgvAnimals.RowCount > 0 Then
            For i As Integer = 0 To DgvAnimals.RowCount - 1
                If DgvAnimals.Rows(i).Selected Then
                    g_animalIDs.Add(DgvAnimals.Rows(i).Cells(0).Value)
                    ' Reads the same cell as the line above (column 0, row i). Because it is
                    ' overwritten in the loop, g_recordID ends as the ID of the last selected row
                    ' in grid order. For example, with rows 2 and 5 selected, g_animalIDs holds
                    ' two IDs and g_recordID holds row 5's; with nothing selected it stays 0.
                    g_recordID = DgvAnimals(0, i).Value
                End If
            Next
        End If
    End Sub

    Private Sub SelectRows()
        DgvAnimals.ClearSelection()
        ' A lone row is always selected, whatever g_recordID holds.
        If DgvAnimals.Rows.Count = 1 Then
            DgvAnimals.Rows(0).Selected = True
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If g_recordID > 0 Then
            'select the animal's row
            For i As Integer = 0 To DgvAnimals.RowCount - 1
                ' Only the first row whose column-0 value equals g_recordID is selected.
                If g_recordID = DgvAnimals.Rows(i).Cells(0).Value Then
                    DgvAnimals.Rows(i).Selected = True
                    Exit For
                End If
            Next
            'scroll to last selected row on form
            For i As Integer = 0 To DgvAnimals.RowCount - 1
                ' Puts the selected row at the top of the visible area; if no row matched, the
                ' grid is not scrolled.
                If DgvAnimals.Rows(i).Selected = True Then
                    DgvAnimals.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub DgvAnimals_DoubleClick(sender As Object, e As EventArgs) Handles DgvAnimals.DoubleClick
        ' Double-clicking behaves exactly like the Edit button, with the same single-selection
        ' checks.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnHistory_Click(sender As Object, e As EventArgs) Handles BtnHistory.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        PopulateAnimalIds()
        Select Case g_animalIDs.Count
            Case 0
                lblMessage.Text = "Please select an animal"
            Case 1
                ' History opens the next screen in "view" mode; setAnimalGlobals is called only
                ' after the single selection is confirmed.
                g_animalMode = "view"
                setAnimalGlobals()
                g_navChoice = "Frm1Milestones" 'history
                forwardNav(g_navChoice)
            Case Is > 1
                lblMessage.Text = "Please select only one animal"
            Case Else
        End Select
    End Sub

    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        PopulateAnimalIds()
        Select Case g_animalIDs.Count
            Case 0
                lblMessage.Text = "Please select an animal"
            Case 1
                ' This form's name is stored before navigating, which replaces the value copied
                ' into m_requestingForm at load.
                g_requestingForm = Me.Name
                g_animalMode = "edit"
                setAnimalGlobals()
                g_navChoice = "Frm1EditAnimal"
                forwardNav(g_navChoice)
            Case Is > 1
                lblMessage.Text = "Please select only one animal"
            Case Else
        End Select
    End Sub

    Private Sub DoPreNav()
        g_requestingForm = Me.Name
        lblMessage.Text = String.Empty
        g_message = String.Empty
        '''''''''''''''''''''''''''''''''''''''
        g_animalIdentification = String.Empty
        g_animalPhoto = Nothing
        g_mode = "addNew"
        '''''''''''''''''''''''''''''''''''''''
        PopulateAnimalIds()
        If g_animalIDs.Count = 1 Then
            setAnimalGlobals()
        End If
        g_recordID = 0
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_fromReminder = False
        '''''''''''''''''''''''''''''''''''''''
    End Sub

    Private Sub AllowSingleSelection(g_navChoice)
        Select Case g_animalIDs.Count
            Case 0
                lblMessage.Text = "Please select an animal"
            Case 1
                forwardNav(g_navChoice)
            Case Is > 1
                lblMessage.Text = "Please select only one animal"
            Case Else
        End Select
    End Sub

    Private Sub BtnCopySelection_Click_1(sender As Object, e As EventArgs) Handles BtnCopySelection.Click

        ''''''''''''''''
        'Copy the selected cells of the DataGridView to the clipboard
        ''''''''''''''''
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' The outer check gives the "select some content" message when nothing is selected; the
        ' inner GetCellCount check guards the copy itself.
        If DgvAnimals.SelectedCells.Count > 0 Then
            Try
                ' Add the selection to the clipboard.
                If DgvAnimals.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    ' GetClipboardContent packages the selected cells in the grid's clipboard
                    ' formats; only ExternalException is caught below, so any other exception from
                    ' the copy is not handled here.
                    Clipboard.SetDataObject(DgvAnimals.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException
                ' Copy to clipboard can fail if another process is accessing it. Handle this exception as desired.
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"
        End If

    End Sub
#End Region
End Class
