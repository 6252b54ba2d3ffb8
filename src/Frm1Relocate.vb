''' <summary>
''' Lets the user enter one location and saves it to every animal whose ID is in the shared
''' g_animalIDs list. On load it copies the shared identification, photo, message and requesting
''' form into the form, then records the starting location text. Closing compares the current text
''' with that snapshot and offers to save, discard or cancel. Saving validates, writes each ID
''' through animalsDB, sets g_message for the next screen, calls backwardNav and closes.
''' </summary>
Public Class Frm1Relocate
    Private m_requestingForm As String = String.Empty
    Private m_initialLocation As String = String.Empty

#Region "Form Code"
    Private Sub Frm1Relocate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Relocate"

            SetFormCommonCode()

            SetInitialValues()

            BtnSave.Focus()
            ' Enter now triggers save; focus then moves to the text box on the next line.
            Me.AcceptButton = BtnSave

            TxtboxLocation.Select()
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Relocate.Frm1Relocate_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        ' Drops the first four characters of the form name, so "Frm1Relocate" becomes "Relocate"
        ' in the caption.
        Dim str As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & str

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        If TxtboxLocation.Text.Trim = String.Empty Then
            lblMessage.Text = "You must enter the location of the animal"
            TxtboxLocation.Focus()
            Return False
        End If
        Return True
    End Function


    Private Sub SetInitialValues()
        ' Trimmed snapshot, but the check below compares untrimmed text, so leading or trailing
        ' spaces count as a change.
        m_initialLocation = TxtboxLocation.Text.Trim
    End Sub

    Private Function CheckForFormChanges()
        If TxtboxLocation.Text <> m_initialLocation Then
            Return True
        End If
        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Dim result = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Yes Then
                ' Goes through save, so failed validation leaves the form open with its message;
                ' Cancel falls through and keeps it open.
                BtnSave_Click(sender, e)
            ElseIf result = Windows.Forms.DialogResult.No Then
                ' Clears the shared message so the next form shows nothing stale.
                g_message = String.Empty
                Me.Close()
            ElseIf result = Windows.Forms.DialogResult.Cancel Then
            End If
        Else
            Me.Close()
        End If
    End Sub
#End Region

#Region "Button Code"
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If ValidData() = False Then
            Exit Sub
        End If
        Dim animalID As Integer = 0
        Dim location As String = String.Empty

        location = TxtboxLocation.Text.Trim

        ' The same location goes to each ID; an empty list writes nothing but still sets the saved
        ' message.
        For x As Integer = 0 To g_animalIDs.Count - 1
            animalID = g_animalIDs.Item(x)
            animalsDB.UpdateTheLocation(animalID, location)
        Next

        g_message = "New Locations(s) saved"

        backwardNav()
        Me.Close()

    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            System.Diagnostics.Process.Start("https://www.userguide.example/User-Guide-V2/indicating_an_animal_s_location.htm")
        Catch ex As Exception
            ' Any failure to start the help page ends here.
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub
#End Region


End Class
