''' <summary>
''' The animal types of the rescue: the list Home's "Animal Types" button and menu open, and the
''' only way to Frm1AnimalType. Add and Edit open the detail; Delete works here on the selected
''' rows. Returns from the detail come back through backNav "Frm1AnimalTypes".
''' </summary>
Public Class Frm1AnimalTypes
    ''' <summary>
    ''' Copied from g_requestingForm at load.
    ''' </summary>
    Private m_requestingForm As String = String.Empty
    Private dsAnimalTypes As New DataSet

    Private Sub Frm1AnimalTypes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Animal Types"

            SetFormCommonCode()

            GetAnimalTypes()

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AnimalTypes.Frm1AnimalTypes_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        ' Focus starts on Close, and the grid selection is cleared later in GetAnimalTypes.
        BtnClose.Select()

        Me.Icon = New Icon(myIcon)

        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)
    End Sub

    Private Sub GetAnimalTypes()
        ' If Nothing comes back, the grid keeps its previous data source.
        dsAnimalTypes = animalTypesDB.getAnimalTypes("dtAnimalTypes")

        If Not dsAnimalTypes Is Nothing Then
            dgvAnimalTypes.DataSource = dsAnimalTypes.Tables("dtAnimalTypes")

            ' The hidden ID column is still read by Edit and Delete through Cells("ID").
            With dgvAnimalTypes.Columns("ID")
                .Visible = False
            End With

            With dgvAnimalTypes.Columns("animalType")
                .HeaderText = "Animal Type"
            End With
        End If

        ' No row starts selected, so Edit and Delete require a click first.
        dgvAnimalTypes.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' The detail screen learns from g_requestingForm where to return and from g_mode whether
        ' to add or edit.
        g_requestingForm = Me.Name
        g_mode = "addNew"

        g_navChoice = "Frm1AnimalType"
        navigation.forwardNav(g_navChoice)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' Edit needs exactly one selected row; zero or several stop with a message.
        If dgvAnimalTypes.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an animal type"
            Exit Sub
        End If

        If dgvAnimalTypes.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one animal type"
            Exit Sub
        End If

        ' The selected ID reaches Frm1AnimalType through g_recordID.
        g_recordID = CLng(dgvAnimalTypes.SelectedRows(0).Cells("ID").Value)

        g_requestingForm = Me.Name
        g_mode = "edit"

        g_navChoice = "Frm1AnimalType"
        navigation.forwardNav(g_navChoice)
    End Sub

    Private Sub dgvAnimalTypes_DoubleClick(sender As Object, e As EventArgs) Handles dgvAnimalTypes.DoubleClick
        ' A double-click goes through the same selection checks as the Edit button.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        If dgvAnimalTypes.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an animal type"
            Exit Sub
        End If

        ' After the loop, this holds the name from the last selected row; it is shown only when
        ' one row is selected.
        Dim animalType As String = String.Empty
        g_recordIDs.Clear()
        For Each dgvRow As DataGridViewRow In dgvAnimalTypes.SelectedRows
            animalType = dgvRow.Cells("animalType").Value.ToString
            g_recordIDs.Add(CStr(dgvRow.Cells("ID").Value))
        Next

        Dim prompt As String = "Confirm deletion of " & animalType
        ' With several rows selected, the prompt names no types.
        If g_recordIDs.Count > 1 Then prompt = "Confirm deletion of multiple animal types"

        If MessageBox.Show(prompt, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            ' DeleteAnimalType works from g_recordID.
            For Each id As String In g_recordIDs
                g_recordID = CLng(id)
                animalTypesDB.DeleteAnimalType()
            Next

            ' reload the animal types the other screens read
            animalsDB.GetAnimalTypes(g_rescueID)

            If g_recordIDs.Count > 1 Then
                lblMessage.Text = "Multiple animal types deleted"
            Else
                lblMessage.Text = animalType & " Deleted"
            End If

            ' The old rows are cleared before GetAnimalTypes reloads, so the grid shows only the
            ' types that remain.
            dsAnimalTypes.Clear()
            GetAnimalTypes()
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            ' The guide opens with the system's default handler; if that fails, a message is
            ' shown.
            System.Diagnostics.Process.Start("https://docs.example/User-Guide-V2/creating_and_managing_animal_types.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
