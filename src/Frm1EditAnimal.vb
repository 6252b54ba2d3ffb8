''' <summary>
''' Edits one animal (g_animalID, set by setAnimalGlobals in the opener). A new name is copied to
''' the tables that hold the name as well (animalsDB.DoNameChanges).
''' </summary>
Public Class Frm1EditAnimal
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' The name as loaded. BtnSave_Click compares the new name with it to decide whether
    ''' DoNameChanges runs.
    ''' </summary>
    Private m_initialName As String = String.Empty

    Private Sub Frm1EditAnimal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Edit Animal"
            SetFormCommonCode()
            ' For each of the g_noOfAnimalTypes entries, the type name is read from index 1 of the
            ' first dimension.
            For i As Integer = 0 To g_noOfAnimalTypes - 1
                CmbboxAnimal.Items.Add(g_animalTypesArray(1, i))
            Next
            ' The genders are a fixed list of three.
            CmbboxGender.Items.AddRange(New Object() {"Male", "Female", "Unknown"})
            ' The lists are filled before GetInfo, so setting SelectedItem can match the stored
            ' values.
            GetInfo()
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1EditAnimal.Frm1EditAnimal_Load: " & ex.Message & " : " & ex.StackTrace)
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

    Private Function TextOf(row As DataRow, column As String) As String
        ' TextOf turns DBNull into an empty string, so no field ever receives DBNull.
        If IsDBNull(row(column)) Then Return String.Empty
        Return CStr(row(column))
    End Function

    Private Sub GetInfo()
        Dim ds As DataSet = animalsDB.GetAnimal("dtAnimal", g_animalID)
        ' If the animal is not found, the fields stay empty and the rest of GetInfo is skipped.
        If ds Is Nothing OrElse ds.Tables("dtAnimal").Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = ds.Tables("dtAnimal").Rows(0)
        ' A type no longer in the rescue's list is still shown.
        If Not CmbboxAnimal.Items.Contains(TextOf(row, "animal")) Then CmbboxAnimal.Items.Add(TextOf(row, "animal"))
        CmbboxAnimal.SelectedItem = TextOf(row, "animal")
        CmbboxGender.SelectedItem = TextOf(row, "gender")
        TxtboxAnimalName.Text = TextOf(row, "animalName")
        TxtboxBreed.Text = TextOf(row, "breed")
        TxtboxColor.Text = TextOf(row, "color")
        TxtboxOtherIDNo.Text = TextOf(row, "otherIDNo")
        TxtboxLocation.Text = TextOf(row, "location")
        TxtboxDescription.Text = TextOf(row, "description")
        chkboxSpayedOrNeutered.Checked = Not IsDBNull(row("spayedOrNeutered")) AndAlso CBool(row("spayedOrNeutered"))
        chkboxFlag.Checked = Not IsDBNull(row("flag")) AndAlso CBool(row("flag"))
        TxtboxFlagReason.Text = TextOf(row, "flagReason")
        ' Captured after the text box is filled, so it is the name exactly as stored, without
        ' trimming.
        m_initialName = TxtboxAnimalName.Text
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        ' The checks run in order. The first failure sets the message, puts focus on its control
        ' and stops the save.
        If CmbboxAnimal.Text = String.Empty Then
            lblMessage.Text = "You must choose the type of animal"
            CmbboxAnimal.Focus()
            Return False
        End If
        If CmbboxGender.Text = String.Empty Then
            lblMessage.Text = "You must choose a gender"
            CmbboxGender.Focus()
            Return False
        End If
        ' A name made only of spaces counts as empty.
        If TxtboxAnimalName.Text.Trim = String.Empty Then
            lblMessage.Text = "You must enter a name"
            TxtboxAnimalName.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then
            Exit Sub
        End If

        Dim animal As New cAnimals
        animal.animal = CmbboxAnimal.Text
        ' All text fields are trimmed before saving. The type and gender come from the combo text
        ' as shown.
        animal.animalName = TxtboxAnimalName.Text.Trim
        animal.gender = CmbboxGender.Text
        animal.breed = TxtboxBreed.Text.Trim
        animal.color = TxtboxColor.Text.Trim
        animal.otherIDNo = TxtboxOtherIDNo.Text.Trim
        animal.location = TxtboxLocation.Text.Trim
        animal.description = TxtboxDescription.Text.Trim
        animal.spayedOrNeutered = chkboxSpayedOrNeutered.Checked
        animal.flag = chkboxFlag.Checked
        animal.flagReason = TxtboxFlagReason.Text.Trim

        Dim saved As Boolean = animalsDB.UpdateAnimal(animal, g_animalID)
        ' DoNameChanges runs only after UpdateAnimal succeeds and only when the trimmed name
        ' differs from the loaded one.
        If saved AndAlso animal.animalName <> m_initialName Then
            saved = animalsDB.DoNameChanges(animal, g_animalID)
        End If
        ' A failure in either step shows the same message and keeps the form open.
        If Not saved Then
            MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' The message is set before backwardNav, so the screen it returns to can show it.
        g_message = animal.animalName & " modified"
        backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing g_message stops an old message from showing on the screen that comes next.
        g_message = String.Empty
        Me.Close()
    End Sub

End Class
