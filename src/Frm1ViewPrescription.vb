' Shows one prescription record read-only and lets the user close it or delete it. On load it
' copies shared g_ globals (animal identification, photo, requesting form, message) into the
' header, disables the text boxes, then reads the record selected by g_recordID through healthDB
' and fills the fields, wrapping the notes into 80-character lines. These globals must be set
' before the form opens. Close closes this form and the requesting form, then hands navigation
' back. Delete removes the prescription and its med reminders after confirmation. Edit only posts
' a message.
Imports System.Media
Imports System.Data.SqlClient
Imports System.Data.SQLite

Public Class Frm1ViewPrescription
    Private m_requestingForm As String = String.Empty
    Private Sub Frm1ViewPrescription_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Prescription"

            ' Runs first so the header, icon and layout are in place before the controls are
            ' disabled and the record data is loaded.
            SetFormCommonCode()

            disableControls()
            getPrescriptionDetails()

            BtnClose.Select()
            BtnClose.Focus()
            ' Setting AcceptButton to BtnClose makes Enter close the form, since nothing here can
            ' be edited.
            AcceptButton = BtnClose

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1ViewPrescription.Frm1ViewPrescription_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    Private Sub SetFormCommonCode()
        g_formWidth = Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Dim ico As Icon = New Icon(myIcon)
        Icon = ico
        ' Drops the first four characters of the form's Name, so "Frm1ViewPrescription" shows as
        ' "ViewPrescription" in the caption.
        Dim frmName As String = Name.Remove(0, 4)
        Text = myAppName & " - " & myAppVersion & " - " & frmName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnEdit, BtnDelete)
    End Sub
    Private Function ValidData() As Boolean
        Return True
    End Function
    Private Sub disableControls()
        TxtboxClinic.Enabled = False
        TxtboxDate.Enabled = False
        TxtboxPrescribingVet.Enabled = False
        TxtboxWeight.Enabled = False
    End Sub
    Private Sub getPrescriptionDetails()
        Dim retDS As DataSet
        ' Returns Nothing or an empty table when no record matches, and both cases leave every
        ' field blank.
        retDS = healthDB.GetPrescriptionRecord("dtPrescriptionRecord", g_recordID)
        If retDS IsNot Nothing Then
            If retDS.Tables("dtPrescriptionRecord").Rows.Count > 0 Then
                ' Each column is checked for DBNull before assignment, so a null column keeps the
                ' text box's existing text rather than failing the conversion.
                If Not IsDBNull(retDS.Tables("dtPrescriptionRecord").Rows(0).Item("actionDate")) Then
                    TxtboxDate.Text = retDS.Tables("dtPrescriptionRecord").Rows(0).Item("actionDate")
                End If
                If Not IsDBNull(retDS.Tables("dtPrescriptionRecord").Rows(0).Item("veterinarian")) Then
                    TxtboxPrescribingVet.Text = retDS.Tables("dtPrescriptionRecord").Rows(0).Item("veterinarian")
                End If
                If Not IsDBNull(retDS.Tables("dtPrescriptionRecord").Rows(0).Item("clinic")) Then
                    TxtboxClinic.Text = retDS.Tables("dtPrescriptionRecord").Rows(0).Item("clinic")
                End If
                If Not IsDBNull(retDS.Tables("dtPrescriptionRecord").Rows(0).Item("weight")) Then
                    TxtboxWeight.Text = retDS.Tables("dtPrescriptionRecord").Rows(0).Item("weight")
                End If
                lblWeightMeasure.Text = g_weightMeasure
                lblPrescriptionDetails.Text = retDS.Tables("dtPrescriptionRecord").Rows(0).Item("kind").ToString()
                Dim aryNotes As String()
                Dim wrappedNotes As String
                Dim ct As Integer = 0
                Dim nStartPosition As Integer = 0
                Dim nTotalLen As Integer = 0
                Dim nRemainingLen As Integer = 0
                Dim nDefaultLen As Integer = 0
                Dim nFullLines As Integer = 0
                Dim myObj = retDS.Tables("dtPrescriptionRecord").Rows(0).Item("notes")
                ' A null note becomes an empty string, which yields one empty line below.
                If IsDBNull(myObj) Then myObj = String.Empty
                nTotalLen = Len(myObj)
                nRemainingLen = nTotalLen
                nDefaultLen = 80
                nStartPosition = 0
                ' The array holds nTotalLen \ 80 + 1 slots. For 170 characters that is 3 slots,
                ' filled with characters 0-79, 80-159 and 160-169, and ct ends at 3.
                nFullLines = nTotalLen \ 80
                ReDim aryNotes(0 To nFullLines)
                For i As Integer = 0 To nFullLines
                    ' The test is strictly greater than, so text of exactly 160 characters fills
                    ' slots 0 and 1 and exits early. ct is 2, and the third slot stays unused.
                    If nRemainingLen > nDefaultLen Then
                        aryNotes(i) = myObj.substring(nStartPosition, nDefaultLen)
                        ct = ct + 1
                        nStartPosition = nStartPosition + nDefaultLen
                        nRemainingLen = nRemainingLen - 80
                    Else
                        aryNotes(i) = myObj.substring(nStartPosition, nRemainingLen)
                        ct = ct + 1
                        Exit For
                    End If
                Next
                wrappedNotes = String.Empty
                ' Only the ct filled slots are joined, each followed by a line break. Empty notes
                ' therefore produce a single vbCrLf.
                For x As Integer = 0 To ct - 1
                    wrappedNotes = wrappedNotes & aryNotes(x) & vbCrLf
                Next
                lblNotes.Text = wrappedNotes
                ' Clears the DataSet's rows once the values have been copied into the controls.
                retDS.Clear()

            End If
        End If
    End Sub
    Private Function CheckForFormChanges()
        Return False

    End Function
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' CheckForFormChanges returns False, so the Else branch below is the path that runs.
        If CheckForFormChanges() Then
            Dim res As DialogResult
            res = MessageBox.Show("Do you want to save your changes?", "Are you sure?",
                  MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case res
                Case = DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case = DialogResult.No
                    g_message = String.Empty
                    Close()
                Case = DialogResult.Cancel
            End Select
        Else
            Close()
            Dim form As Object
            ' Finds the first open form whose Name equals g_requestingForm, closes it and lets
            ' navigation.backNav decide what to show next. Exit For stops after that one match.
            For Each form In My.Application.OpenForms
                If form.Name = g_requestingForm Then
                    form.Close()
                    navigation.backNav(g_requestingForm)
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty
        If ValidData() Then
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim res As DialogResult
            res = MessageBox.Show("Confirm Deletion of This Prescription", "Are you sure?",
                  MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        Select Case res
            Case = DialogResult.OK
                ' Neither delete call takes arguments, so which records are removed is decided
                ' inside medsDB and healthDB.
                medsDB.DeleteMedPrescriptionRecords()
                healthDB.DeleteGenericRecord()
                ' g_message is set before navigating back. It is the same global this form copies
                ' into lblMessage when it loads.
                g_message = "Prescription and Med Reminders Deleted"
                navigation.backwardNav()
                Close()
            Case = DialogResult.Cancel
        End Select
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            lblMessage.Text = String.Empty
            ' Clears both the on-screen and the shared message, so an old status is not carried to
            ' the next form.
            g_message = String.Empty
            Call System.Diagnostics.Process.Start("https://help.example/User-Guide-V2/adding_and_managing_prescriptions.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        ' Only shows a message; the record itself stays unchanged.
        lblMessage.Text = "Prescriptions cannot be edited, they can only be deleted"

    End Sub

End Class
