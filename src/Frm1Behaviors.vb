Imports System.Data.SQLite


Public Class Frm1Behaviors
    Private m_requestingForm As String = String.Empty
    Dim dsBehaviors As DataSet = New DataSet
    Dim dsAnimalTypes As DataSet = New DataSet
    Private m_lastAnimalSelected As String = String.Empty

    Private Sub Frm1Behaviors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Animal Behaviors, Traits, and Characteristics"
            Call SetFormCommonCode()

            BtnEdit.Enabled = True
            BtnDelete.Enabled = True
            BtnHelp.Enabled = True

            Call getAnimalTypes()
            ' Selecting index 0 raises SelectedIndexChanged, so the first type's behaviors load
            ' before the global type from the add or edit screen is applied on the next line.
            If lstboxAnimals.Items.Count > 0 Then lstboxAnimals.SetSelected(0, True) 'assume at least one species and preselect it

            lstboxAnimals.SelectedItem = globals.g_animalType

            Call SetInitialValues()
            lblMessage.Text = globals.g_message

        Catch ex As Exception
            ' Logs the message and stack trace, while the user sees only a generic message.
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Behaviors.Frm1Behaviors_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        globals.g_formWidth = Me.Width
        m_requestingForm = globals.g_requestingForm

        Call BtnClose.Select() 'remove focus from textbox

        'set icon for upper left corner of form
        Dim ico As New Icon(My.Resources.myIcon) 'set custom icon
        Me.Icon = ico

        ' Set the Text property of the Form to the name of the project and current version number
        Dim formName As String = Me.Name.Remove(0, 4) 'parse form name to display on title bar 
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName

        ' Set size and location of few common controls
        Call CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)

        ' Sets the font for every control to the same font
        Call CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub getAnimalTypes()
        dsAnimalTypes.Clear()

        'get all animal Types that are allowed
        dsAnimalTypes = animalTypesDB.getAnimalTypes("dtAnimalTypes")
        For i As Integer = 0 To dsAnimalTypes.Tables("dtAnimalTypes").Rows.Count - 1
            ' Items are appended without clearing the list box, so calling this more than once
            ' would list each type twice.
            lstboxAnimals.Items.Add(dsAnimalTypes.Tables("dtAnimalTypes").Rows(i).Item("animalType"))
        Next

    End Sub

    Private Sub lstboxAnimals_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstboxAnimals.SelectedIndexChanged
        lblMessage.Text = String.Empty
        ' if change in species selected - show a different list of behaviors
        Call differentAnimalSelected()
        dgvBehaviors.Focus()
    End Sub

    Private Sub differentAnimalSelected()
        ' show the list of behaviors for the selected animal type

        dsBehaviors.Clear()                         'reset dataset
        Call getBehaviors()
        dgvBehaviors.ClearSelection()               'deselect row data
        ' Stores the type whose behaviors are now shown.
        m_lastAnimalSelected = lstboxAnimals.SelectedItem
    End Sub

    Private Sub getBehaviors()
        Dim CurrentAnimal As String = CStr(lstboxAnimals.SelectedItem)
        dsBehaviors = behaviorDB.GetAnimalBehaviors("dtBehaviors", CurrentAnimal)

        If dsBehaviors IsNot Nothing AndAlso dsBehaviors.Tables("dtBehaviors").Rows.Count > 0 Then

        Else ' no data returned
            Dim dtBehaviors As DataTable = New DataTable
            dtBehaviors.Columns.Add("ID")
            dgvBehaviors.DataSource = dtBehaviors
        End If
        If dsBehaviors Is Nothing Then
            dsBehaviors = New DataSet
            Exit Sub
        End If

        'setup the view of the behaviors grid
        Call FillGrid()

    End Sub

    Private Sub FillGrid()
        ' sets the layout of the grid
        dgvBehaviors.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        'Set the link grid based on the select animal
        With dgvBehaviors
            .DataSource = dsBehaviors.Tables("dtBehaviors")
        End With

        'column 0=ID
        With dgvBehaviors.Columns("ID")
            ' ID stays column 0 while hidden; edit reads it by index 0 and delete reads the
            ' behavior text by index 1, so the query's column order must keep ID first and
            ' behavior second.
            .Width = .MinimumWidth
            .Visible = False
        End With

        'column 1 = behavior
        With dgvBehaviors.Columns("behavior")
            .Width = 170
            .HeaderText = "Behavior" 'need to rename the old column name back to the desired column header
        End With


    End Sub

    Private Function ValidData() As Boolean
        ValidData = True
    End Function


    Private Sub SetInitialValues()

        ' Sometimes there are certain values in a form that need to start off on the form

    End Sub

    Private Function CheckForFormChanges()
        Return (False)
    End Function

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        globals.g_objectIdentification = String.Empty 'returns id to the calling screen 
        lblMessage.Text = String.Empty
        globals.g_message = String.Empty
        ' Records this form as the requester so the next screen knows where it was opened from.
        globals.g_requestingForm = Me.Name
        globals.g_mode = "addNew"
        globals.g_animalType = lstboxAnimals.SelectedItem
        ' With nothing selected, SelectedItem is Nothing and the add screen is not opened.
        If Not String.IsNullOrEmpty(globals.g_animalType) Then
            globals.g_navChoice = "Frm1Behavior"
            Call navigation.forwardNav(globals.g_navChoice) 'launch nav procedure
        Else
            lblMessage.Text = "Please select an animal type"
        End If
    End Sub


    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        globals.g_message = String.Empty

        ' Opens a link to the designated webpage
        Try
            ' On .NET Framework this opens the link in the default browser; any failure to start
            ' it shows the message below.
            System.Diagnostics.Process.Start("https://help.docs.example/User-Guide-V2/creating_and_managing_animal_behaviors__traits____characteristics.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    Private Sub dgvBehaviors_DoubleClick(sender As Object, e As EventArgs) Handles dgvBehaviors.DoubleClick
        ' Double-clicking the grid runs the same selection checks as the Edit button.
        Call BtnEdit_Click(sender, e)
    End Sub

    Private Sub refreshDgvBehaviors()
        ' need to refresh datagridview along with row data when new row is added or updated in SQLite

        dsBehaviors.Clear() 'reset dataset
        Call getBehaviors()
        dgvBehaviors.ClearSelection() 'deselect row data
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        globals.g_message = String.Empty
        lblMessage.Text = String.Empty
        If dgvBehaviors.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a behavior"

        ElseIf dgvBehaviors.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one behavior"
        Else
            globals.g_requestingForm = Me.Name
            For i As Integer = 0 To dgvBehaviors.Rows.Count - 1
                If dgvBehaviors.Rows(i).Selected Then
                    ' Takes the first selected row in grid order; the ID in column 0 must convert
                    ' to Long.
                    globals.g_recordID = CLng(dgvBehaviors(0, i).Value)
                    Exit For
                End If
            Next

            globals.g_mode = "edit"
            globals.g_navChoice = "Frm1Behavior"
            Call navigation.forwardNav(globals.g_navChoice) 'launch nav procedure
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        ' Cleared on every click so IDs from an earlier delete are not deleted again.
        globals.g_recordIDs.Clear()

        If dgvBehaviors.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a behavior"
        Else
            Dim selectedBehavior As String = String.Empty
            Dim result As DialogResult
            'determine how many exist prior to deleting 1 of them
            For i As Integer = 0 To dgvBehaviors.Rows.Count - 1
                If dgvBehaviors.Rows(i).Selected Then
                    ' Holds the text of the last selected row in grid order, which names the
                    ' behavior in the single-deletion prompt and message.
                    selectedBehavior = Convert.ToString(dgvBehaviors(1, i).Value)
                    ' Only IDs that pass this check are collected, so the multiple-or-single
                    ' choice below counts collected IDs, not selected rows.
                    If Not String.IsNullOrEmpty(Convert.ToString(dgvBehaviors(0, i).Value)) Then 'drop row if ID is null
                        globals.g_recordIDs.Add(CStr(dgvBehaviors(0, i).Value))
                    End If
                End If
            Next
            If globals.g_recordIDs.Count > 1 Then
                result = MessageBox.Show("Confirm deletion of multiple behaviors", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Else
                result = MessageBox.Show("Confirm deletion of " & selectedBehavior, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            End If

            Select Case result
                Case DialogResult.OK
                    For i As Integer = 0 To globals.g_recordIDs.Count - 1
                        ' deleteBehavior takes its target from g_recordID, so it is set before
                        ' each call.
                        globals.g_recordID = CLng(globals.g_recordIDs(i))
                        Call behaviorDB.deleteBehavior()
                    Next
                    globals.g_message = String.Empty
                    If globals.g_recordIDs.Count > 1 Then
                        lblMessage.Text = "Multiple Behavior deleted"
                    Else
                        lblMessage.Text = selectedBehavior & " Deleted"
                    End If

                    ' Reload from the database so the deleted rows drop out of the grid.
                    Call refreshDgvBehaviors()

                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If
    End Sub

End Class
