''' <summary>
''' Edits one species name under the animal type held in the shared g_animalType, either adding a
''' new record or updating an existing one depending on the shared g_mode. On load, the form applies
''' common setup, fills the textbox from the record in g_recordID when editing, and then snapshots
''' the trimmed text as a baseline. CheckForFormChanges compares the textbox against that baseline
''' to drive both the close prompt and the shared g_formChanged flag. Save and delete report their
''' outcome through g_message and return via navigation.backwardNav before closing.
''' </summary>
Public Class Frm1AnimalSpecie

    ''' <summary>
    ''' Copied from g_requestingForm during setup so this form keeps its own copy even if the shared
    ''' value changes later.
    ''' </summary>
    Private m_requestingForm As String = String.Empty
    Dim dsAnimalSpecies As New DataSet
    ''' <summary>
    ''' Trimmed species text captured after loading, used as the "unchanged" baseline.
    ''' </summary>
    Private m_initialAnimalSpecies As String = String.Empty

    Private Sub Frm1AnimalSpecie_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            lblTitle.Text = "Animal Species"

            SetFormCommonCode()

            Select Case g_mode

                Case "addNew"
                    BtnDelete.Enabled = False
                Case "edit"
                    ' getAnimalSpecies also overwrites g_animalType, so this must run before the
                    ' type label is filled below.
                    getAnimalSpecies()
            End Select

            TxtboxAnimalSpecies.Select()

            ' Runs after the record loads so the loaded name counts as unchanged; taken earlier,
            ' closing an untouched edit would prompt to save.
            SetInitialValues()

            lblAnimalTypeValue.Text = g_animalType
            Me.AcceptButton = BtnSave
            BtnSave.Focus()

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AnimalSpecie.Frm1AnimalSpecie_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        ' Registers this form's name in the shared g_inputForms collection.
        g_inputForms.Add(Me.Name)

        Dim Icon As New Icon(My.Resources.myIcon)
        Me.Icon = Icon

        ' Drops the first four characters of the form name for the caption, e.g.
        ' "Frm1AnimalSpecie" becomes "AnimalSpecie"; a name shorter than four characters would
        ' throw here.
        Dim t_formName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & t_formName

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)

        CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub getAnimalSpecies()
        Try
            dsAnimalSpecies = animalSpeciesDB.GetAnimalSpeciesByID("dtAnimalSpecies", g_recordID)

            ' Only the first row is read; when the dataset is Nothing or the table is empty, the
            ' textbox and g_animalType keep their current values.
            If Not dsAnimalSpecies Is Nothing AndAlso dsAnimalSpecies.Tables("dtAnimalSpecies").Rows.Count > 0 Then

                ' DBNull columns become empty strings so the textbox and shared type never hold
                ' DBNull.
                g_animalType = IIf(Not IsDBNull(dsAnimalSpecies.Tables("dtAnimalSpecies").Rows(0)("animalType")), dsAnimalSpecies.Tables("dtAnimalSpecies").Rows(0)("animalType"), String.Empty)
                TxtboxAnimalSpecies.Text = IIf(Not IsDBNull(dsAnimalSpecies.Tables("dtAnimalSpecies").Rows(0)("specie")), dsAnimalSpecies.Tables("dtAnimalSpecies").Rows(0)("specie"), String.Empty)

            End If

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AnimalSpecie.getAnimalSpecies: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error")
            ' The record did not load, so saving would write an empty species with a stale type.
            BtnSave.Enabled = False
        End Try
    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

    End Sub

    Private Function ValidData() As Boolean
        Dim n_iter As Integer = 0
        ' Runs at most two passes: with blank text, pass 0 turns the label red then back, and pass
        ' 1 turns it red, shows the message and returns False. With text present, both passes do
        ' nothing and the result is True.
        Do
            If TxtboxAnimalSpecies.Text.Trim.Length = 0 Then
                lblAnimalSpecie.ForeColor = Color.Red
                If n_iter = 1 Then
                    lblMessage.Text = "Animal species is required"
                    TxtboxAnimalSpecies.Focus()
                    Return False
                End If
                lblAnimalSpecie.ForeColor = SystemColors.ControlText
            End If
            n_iter += 1
        Loop While n_iter < 2

        Return True
    End Function

    Private Sub SetInitialValues()
        m_initialAnimalSpecies = TxtboxAnimalSpecies.Text.Trim
    End Sub

    Private Function CheckForFormChanges()

        ' Compared trimmed, so adding only spaces around the name does not count as a change.
        If TxtboxAnimalSpecies.Text.Trim <> m_initialAnimalSpecies Then
            Return True
        End If

        Return False

    End Function
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Case DialogResult.Yes
                    ' Save closes the form only when validation passes and no exception occurs;
                    ' otherwise the form stays open.
                    BtnSave_Click(sender, e)

                Case DialogResult.No
                    ' Clears any earlier message so the previous screen does not show a stale
                    ' result after discarding edits.
                    g_message = String.Empty
                    Me.Close()

                ' Cancel leaves the form open with its edits intact.
                Case DialogResult.Cancel

            End Select
        Else

            Me.Close()

        End If

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        lblMessage.Text = String.Empty

        If ValidData() Then

            Try
                Dim t_success As Boolean = False

                Dim AnimalSpecies As New cAnimalSpecie
                AnimalSpecies.animalType = g_animalType

                AnimalSpecies.specie = TxtboxAnimalSpecies.Text.Trim

                ' Any mode other than "addNew", not just "edit", takes the update path.
                Select Case g_mode
                    Case "addNew"
                        t_success = animalSpeciesDB.addNewAnimalSpecie(AnimalSpecies)

                        If t_success Then
                            g_message = AnimalSpecies.specie & " saved"
                        Else
                            g_message = "Error"
                        End If

                    Case Else
                        t_success = animalSpeciesDB.UpdateAnimalSpecie(AnimalSpecies)

                        If t_success Then
                            g_message = AnimalSpecies.specie & " modified"
                        Else
                            g_message = "Error"
                        End If

                End Select

            Catch ex As Exception
                CommonHelper.WriteErrorLog("Error occurred:  Frm1AnimalSpecie.BtnSave_Click: " & ex.Message & " : " & ex.StackTrace)
                MessageBox.Show("Error")
                ' The form stays open with its edits.
                Return
            End Try
            ' This runs whether the save succeeded or failed. The outcome is left only in
            ' g_message.
            navigation.backwardNav()
            Me.Close()

        End If

    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs)

        g_mode = "edit"
        TxtboxAnimalSpecies.Enabled = True
        BtnSave.Enabled = True
        Me.AcceptButton = BtnSave
        BtnSave.Focus()
        TxtboxAnimalSpecies.Select()

    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click

        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            System.Diagnostics.Process.Start("https://docs.example/User-Guide-V2/creating_and_managing_animal_species.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub
    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxAnimalSpecies.TextChanged

        ' Only ever sets the shared flag to True; reverting the text does not clear it here.
        If CheckForFormChanges() Then
            g_formChanged = True
        End If

    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click

        lblMessage.Text = String.Empty
        Select Case MessageBox.Show("Confirm deletion of " & TxtboxAnimalSpecies.Text.Trim, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

            Case DialogResult.OK
                ' The message, navigation and close follow immediately after this call, with no
                ' check of its result.
                animalSpeciesDB.DeleteAnimalSpecie()
                g_message = TxtboxAnimalSpecies.Text.Trim & " Deleted"
                navigation.backwardNav()
                Me.Close()
            Case DialogResult.Cancel

        End Select

    End Sub
End Class
