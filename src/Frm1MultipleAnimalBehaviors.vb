''' <summary>
''' Lets the user pick one or more behaviors for the current animal type and record them for every
''' animal in the shared g_animalIDs list. On load, the form reads shared globals: the animal, its
''' identification, the requesting form and the message. It then fills the grid with behaviors for
''' the animal's type ID, looked up from g_animalTypesArray. Save validates the input in ValidData,
''' then inserts one record per selected behavior and per animal, skipping pairs that already exist.
''' After that it sets g_message, calls backwardNav and closes.
''' </summary>
Public Class Frm1MultipleAnimalBehaviors
    Private m_requestingForm As String = String.Empty

    Private Sub Frm1MultipleAnimalBehaviors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Animal Behaviors"
            Call SetFormCommonCode()
            lblAnimalTypeBehaviors.Text = g_animal & " Behaviors"
            fillBehaviorGrid()
        Catch ex As Exception
            Call WriteErrorLog("Error occurred:  Frm1MultipleAnimalBehaviors.Frm1MultipleAnimalBehaviors_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        ' Captured once at load, so later changes to g_requestingForm do not affect this form
        ' instance.
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        ' Registers this form's name in the shared g_inputForms list.
        g_inputForms.Add(Me.Name)
        Dim appIcon As System.Drawing.Icon = New System.Drawing.Icon(My.Resources.myIcon)
        Me.Icon = appIcon

        ' Drops the first four characters of the form name for the caption, e.g.
        ' "Frm1MultipleAnimalBehaviors" becomes "MultipleAnimalBehaviors".
        Dim appName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & appName
        Call CommonControlLocationOne(lblTitle, lblMessage, Me)

        Call setControlsOne(Me)
    End Sub

    Private Sub fillBehaviorGrid()

        Const ANIMAL_TYPE As Integer = 0
        Const ANIMAL As Integer = 1
        Dim animalTypeID As String = String.Empty

        ' Linear search: row ANIMAL of g_animalTypesArray holds the animal name and row
        ' ANIMAL_TYPE holds its ID. If no name matches, animalTypeID stays empty and is passed on
        ' as is.
        For i = 0 To g_noOfAnimalTypes - 1
            If g_animalTypesArray(ANIMAL, i) = g_animal Then
                animalTypeID = g_animalTypesArray(ANIMAL_TYPE, i)
                Exit For
            End If
        Next

        Dim ds As DataSet = GetAnimalBehaviorsInfo(animalTypeID, "dtBehaviors")

        ' The grid is bound only when rows come back, so an empty result leaves the grid unbound
        ' and nothing can be selected.
        If ds IsNot Nothing AndAlso ds.Tables("dtBehaviors").Rows.Count > 0 Then
            With dgvBehaviors
                .DataSource = ds.Tables("dtBehaviors")
            End With
            ' The ID column stays in the grid's data but is hidden. BtnSave_Click reads it as cell
            ' index 0 and the behavior text as index 1, so it depends on this column order.
            With dgvBehaviors.Columns("ID")
                .Visible = False
            End With
            With dgvBehaviors.Columns("behavior")
                .Width = 170
                .HeaderText = "Behavior"
            End With
        End If
    End Sub


    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Call frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        ' Runs two passes. Pass 0 only colours failing controls red, so every invalid control is
        ' marked. Pass 1 sets the message for the first failing rule and returns False. For
        ' example, a 25-character comment turns lblComment red on pass 0, then reports the
        ' 20-character limit on pass 1.
        For AttemptNo As Integer = 0 To 1
            If dgvBehaviors.SelectedRows.Count = 0 Then
                If AttemptNo = 1 Then
                    lblMessage.Text = "Please select at least one behavior"
                    Return False
                End If
            End If
            ' Neither radio button is required if comments are entered, so yesOrNo can be saved as
            ' an empty string.
            If Not rbUnassignedYes.Checked AndAlso Not rbUnassignedNo.Checked AndAlso TxtboxComments.Text.Trim.Length = 0 Then
                rbUnassignedYes.ForeColor = Color.Red
                rbUnassignedNo.ForeColor = Color.Red
                lblComment.ForeColor = Color.Red
                If AttemptNo = 1 Then
                    lblMessage.Text = "You must indicate yes or no or put in comments"
                    TxtboxComments.Focus()
                    Return False
                End If
            End If
            If TxtboxComments.Text.Trim.Length > 0 Then
                If TxtboxComments.Text.Trim.Length > 20 Then
                    lblComment.ForeColor = Color.Red
                    If AttemptNo = 1 Then
                        lblMessage.Text = "Comments cannot exceed 20 characters"
                        TxtboxComments.Focus()
                        Return False
                    End If
                End If
            End If
        Next
        Return True
    End Function

    Private Sub SetInitialValues()
    End Sub

    Private Function CheckForFormChanges()
        Return False
    End Function

    ''' <summary>
    ''' Asks behaviorDB whether this animal already has this behavior; the record counts as a
    ''' duplicate when the returned table has any row.
    ''' </summary>
    Private Function dupExists(behavior As cSingleAnimalBehavior)
        Dim ds As DataSet
        ds = behaviorDB.dupExists(CInt(behavior.animalID), CInt(behavior.behaviorID), "dtBehavior")
        If Not ds Is Nothing AndAlso ds.Tables("dtBehavior").Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?",
                                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
                    'do nothing
            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim yesOrNo As String = String.Empty
        If ValidData() Then
            If rbUnassignedYes.Checked Then
                yesOrNo = "Yes"
            ElseIf rbUnassignedNo.Checked Then
                yesOrNo = "No"
            End If
            ' Stores the choice as the strings "True" or "False"; with no radio button checked, it
            ' stays empty.
            If yesOrNo = "Yes" Then
                yesOrNo = "True"
            ElseIf yesOrNo = "No" Then
                yesOrNo = "False"
            End If
            Dim notes As String = TxtboxComments.Text.Trim
            For i As Integer = 0 To dgvBehaviors.Rows.Count - 1
                If dgvBehaviors.Rows(i).Selected Then
                    ' One object per selected row is reused for every animal, so animalID,
                    ' animalName and the other fields are overwritten on each inner pass.
                    Dim animalBehavior As New cSingleAnimalBehavior
                    animalBehavior.behaviorID = dgvBehaviors.Item(0, i).Value
                    animalBehavior.behavior = dgvBehaviors.Item(1, i).Value
                    For j As Integer = 0 To g_animalIDs.Count - 1
                        ' g_animalIDs and g_animalNames are read by the same index j, so the two
                        ' lists must be parallel.
                        animalBehavior.animalID = g_animalIDs.Item(j)
                        ' Existing animal/behavior pairs are skipped silently, so saving twice
                        ' does not create duplicates.
                        If dupExists(animalBehavior) Then
                            Continue For
                        End If
                        animalBehavior.animalName = g_animalNames.Item(j)
                        animalBehavior.yesOrNo = yesOrNo
                        animalBehavior.notes = notes

                        Dim Results As Boolean = InsertAnimalBehavior(animalBehavior)
                        ' Stops at the first failed insert. Records already inserted stay saved,
                        ' and the form stays open without setting g_message or navigating back.
                        If Not Results Then
                            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                            Exit Sub
                        End If
                    Next
                End If
            Next

            g_message = "Behaviors recorded"

            ' Navigation back runs before Close, after g_message is set so the next form can show
            ' it.
            Call backwardNav()
            Me.Close()
        End If
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Clears both the on-screen and shared message, then opens the help page. Any failure to
        ' launch it is caught and shown as a message box.
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            System.Diagnostics.Process.Start("https://userguide.example/User-Guide-V2/assigning___managing_behaviors.htm")
        Catch
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

End Class
