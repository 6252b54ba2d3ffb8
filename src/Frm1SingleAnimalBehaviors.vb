''' <summary>
''' One animal's behaviours (g_animalID): the recorded ones (edit through Frm1EditBehavior,
''' delete) and those of its type not yet recorded, which can be added here. Yes/No are stored as
''' "True"/"False", as Frm1MultipleAnimalBehaviors stores them.
''' </summary>
Public Class Frm1SingleAnimalBehaviors
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Recorded behaviours of this animal; their behaviorID values decide which behaviours the
    ''' lower grid leaves out.
    ''' </summary>
    Private dsAnimalBehaviors As New DataSet
    ''' <summary>
    ''' Behaviours not yet recorded; Save reads the ID and behavior cells of its selected rows.
    ''' </summary>
    Private dsBehaviors As New DataSet

    Private Sub Frm1SingleAnimalBehaviors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Animal Behaviors"
            SetFormCommonCode()
            lblAnimalTypeBehaviors.Text = g_animal & " Behaviors"
            GetInfo()
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1SingleAnimalBehaviors.Frm1SingleAnimalBehaviors_Load: " & ex.Message & " : " & ex.StackTrace)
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

    Private Sub GetInfo()
        ' Each recorded behaviorID is collected and joined with commas, so IDs 4, 9 and 12 go out
        ' as "4,9,12".
        dsAnimalBehaviors = behaviorDB.GetBehaviorsForAnAnimal("dtSingleAnimalBehaviors", g_animalID)
        Dim recordedIds As New List(Of String)
        If dsAnimalBehaviors IsNot Nothing Then
            dgvAnimalBehaviors.DataSource = dsAnimalBehaviors.Tables("dtSingleAnimalBehaviors")
            dgvAnimalBehaviors.Columns("ID").Visible = False
            dgvAnimalBehaviors.Columns("behaviorID").Visible = False
            dgvAnimalBehaviors.Columns("behavior").HeaderText = "Behavior"
            dgvAnimalBehaviors.Columns("yesOrNo").HeaderText = "Yes/No"
            dgvAnimalBehaviors.Columns("notes").HeaderText = "Comments"
            For Each row As DataRow In dsAnimalBehaviors.Tables("dtSingleAnimalBehaviors").Rows
                recordedIds.Add(CStr(row("behaviorID")))
            Next
        End If

        ' Only the behaviours of this animal's type that are not recorded yet are offered.
        dsBehaviors = behaviorDB.GetBehaviorsByAnimalSpecificColumnsBehaviorId("dtAnimalBehaviors", cAnimals.convertAnimalToPlural(), String.Join(",", recordedIds))
        If dsBehaviors IsNot Nothing Then
            dgvBehaviors.DataSource = dsBehaviors.Tables("dtAnimalBehaviors")
            dgvBehaviors.Columns("ID").Visible = False
            dgvBehaviors.Columns("behavior").HeaderText = "Behavior"
        End If
        ' Both grids start with nothing selected, so Save, Edit and Delete each need an explicit
        ' pick.
        dgvAnimalBehaviors.ClearSelection()
        dgvBehaviors.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        If dgvBehaviors.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select at least one behavior"
            Return False
        End If
        ' Comments alone are enough; the behaviour is then stored with an empty yesOrNo.
        If Not rbUnassignedYes.Checked AndAlso Not rbUnassignedNo.Checked AndAlso TxtboxComments.Text.Trim.Length = 0 Then
            lblMessage.Text = "You must indicate yes or no or put in comments"
            TxtboxComments.Focus()
            Return False
        End If
        ' The limit counts the trimmed text, so leading and trailing spaces do not count toward
        ' the 20 characters.
        If TxtboxComments.Text.Trim.Length > 20 Then
            lblMessage.Text = "Comments cannot exceed 20 characters"
            TxtboxComments.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then
            Exit Sub
        End If
        Dim yesOrNo As String = String.Empty
        If rbUnassignedYes.Checked Then
            yesOrNo = "True"
        ElseIf rbUnassignedNo.Checked Then
            yesOrNo = "False"
        End If
        ' Every selected row gets the same yes/no and comments.
        For i As Integer = 0 To dgvBehaviors.Rows.Count - 1
            If dgvBehaviors.Rows(i).Selected Then
                Dim animalBehavior As New cSingleAnimalBehavior
                animalBehavior.behaviorID = dgvBehaviors.Item("ID", i).Value
                animalBehavior.behavior = dgvBehaviors.Item("behavior", i).Value
                animalBehavior.animalID = g_animalID
                animalBehavior.animalName = g_animalName
                animalBehavior.yesOrNo = yesOrNo
                animalBehavior.notes = TxtboxComments.Text.Trim
                ' Stops at the first failed insert; behaviours inserted before it stay, and the
                ' grids are not reloaded.
                If Not InsertAnimalBehavior(animalBehavior) Then
                    MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If
        Next
        ' The inputs are cleared and GetInfo reloads, so the behaviours just added move from the
        ' lower grid to the upper one.
        rbUnassignedYes.Checked = False
        rbUnassignedNo.Checked = False
        TxtboxComments.Text = String.Empty
        GetInfo()
        lblMessage.Text = "Behaviors recorded"
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Select Case dgvAnimalBehaviors.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a behavior"
            Case 1
                ' g_recordID is the animal-behaviour row's ID, not its behaviorID.
                g_recordID = CLng(dgvAnimalBehaviors.SelectedRows(0).Cells("ID").Value)
                g_mode = "edit"
                ' This form's name goes into g_requestingForm before forwardNav opens
                ' Frm1EditBehavior.
                g_requestingForm = Me.Name
                g_navChoice = "Frm1EditBehavior"
                forwardNav(g_navChoice)
            Case Else
                lblMessage.Text = "Please select only one behavior"
        End Select
    End Sub

    Private Sub dgvAnimalBehaviors_DoubleClick(sender As Object, e As EventArgs) Handles dgvAnimalBehaviors.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        If dgvAnimalBehaviors.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a behavior"
            Exit Sub
        End If
        If MessageBox.Show("Confirm deletion of the selected behavior(s)", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' The IDs are collected first, so deleting does not change the selection being read.
        Dim ids As New List(Of Long)
        For Each row As DataGridViewRow In dgvAnimalBehaviors.SelectedRows
            ids.Add(CLng(row.Cells("ID").Value))
        Next
        For Each id As Long In ids
            If Not behaviorDB.DeleteAnimalBehavior(id) Then
                MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
                ' Exit For still reaches GetInfo, so the grids show the rows that are actually
                ' left.
                Exit For
            End If
        Next
        GetInfo()
        lblMessage.Text = "Behavior(s) deleted"
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Unlike Delete and Edit, closing leaves g_message as it is.
        Me.Close()
    End Sub

End Class
