''' <summary>
''' The diary of one animal (DiaryDB.GetAnAnimalsDiaryRecords reads g_animalID). Add and Edit
''' open Frm1DiaryEntry; an added entry goes to every animal in g_animalIDs.
''' </summary>
Public Class Frm1Diary
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Filled by GetInfo; it stays empty if the query returns Nothing.
    ''' </summary>
    Private dsDiary As New DataSet

    Private Sub Frm1Diary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Diary"
            SetFormCommonCode()
            ' GetInfo must follow SetFormCommonCode, which sets the title and layout.
            GetInfo()
            ' Enter closes this form, because it only lists entries.
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Diary.Frm1Diary_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        ' The animal's identification and photo come from globals set by the opening form.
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
        ' GetAnAnimalsDiaryRecords takes no animal argument; the animal comes from g_animalID.
        dsDiary = DiaryDB.GetAnAnimalsDiaryRecords("dtDiaryRecords")
        ' A null result leaves the grid unbound and its columns untouched.
        If dsDiary Is Nothing Then Exit Sub
        dgvDiary.DataSource = dsDiary.Tables("dtDiaryRecords")
        dgvDiary.Columns("ID").Visible = False
        dgvDiary.Columns("diaryRecordDate").HeaderText = "Date"
        ' Other columns keep the default weight of 100, so against the notes column the date takes
        ' about 20/120 of the width.
        dgvDiary.Columns("diaryRecordDate").FillWeight = 20
        dgvDiary.Columns("notes").HeaderText = "Notes"
        ' No entry starts out selected, so Edit needs a deliberate pick.
        dgvDiary.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_mode = "addNew"
        ' Zeroed so the entry form cannot pick up an ID left over from an earlier edit.
        g_recordID = 0
        ' Tells Frm1DiaryEntry which form to return to.
        g_requestingForm = Me.Name
        g_navChoice = "Frm1DiaryEntry"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Edit opens only when exactly one entry is selected; zero or several set a message
        ' instead.
        Select Case dgvDiary.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a diary entry"
            Case 1
                ' The hidden ID column identifies the entry for the edit.
                g_recordID = CLng(dgvDiary.SelectedRows(0).Cells("ID").Value)
                g_mode = "edit"
                g_requestingForm = Me.Name
                g_navChoice = "Frm1DiaryEntry"
                forwardNav(g_navChoice)
            Case Else
                lblMessage.Text = "Please select only one diary entry"
        End Select
    End Sub

    Private Sub dgvDiary_DoubleClick(sender As Object, e As EventArgs) Handles dgvDiary.DoubleClick
        ' Double-click goes through the same selection checks as Edit.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
