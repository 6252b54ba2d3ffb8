' Adds, renames or deletes one veterinarian for the current clinic, and is driven by shared
' globals: g_mode chooses add or edit, g_recordID picks the record to load, and g_message carries
' a status text back to the caller. On load the form applies common layout and, in edit mode,
' fetches the stored name. It then records the text box as the baseline that change detection
' compares against. Save builds a cVet from the trimmed name and g_clinicID and inserts or updates
' by mode. Save and delete both navigate back before closing.
Imports System.Data
Imports System.Diagnostics
Imports System.Windows.Forms

Public Class Frm1ClinicsVet
    Private m_requestingForm As String = String.Empty
    Dim dsVets As New DataSet
    ''' <summary>
    ''' Trimmed name captured after loading; CheckForFormChanges compares the text box against it.
    ''' </summary>
    Private m_initialVet As String = String.Empty

    Private Sub Frm1ClinicsVet_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Clinic Vets"
            SetFormCommonCode()
            ' "addNew" disables delete because no stored record exists yet, "edit" fills the text
            ' box from the database, and any other mode changes neither.
            Select Case g_mode
                Case "addNew"
                    BtnDelete.Enabled = False
                Case "edit"
                    getVetType()
            End Select
            TxtboxVetType.Select()
            ' Must run after getVetType so the loaded name, not an empty box, becomes the
            ' baseline; otherwise closing an unchanged edit would ask to save.
            SetInitialValues()
            lblClinicNameValue.Text = g_clinicName
            Me.AcceptButton = BtnSave
            BtnSave.Focus()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1ClinicsVet.Frm1ClinicsVet_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)
        Dim formIcon As Icon = New Icon(My.Resources.myIcon)
        Me.Icon = formIcon
        ' Removes the first four characters of the form name for the caption, so "Frm1ClinicsVet"
        ' shows as "ClinicsVet"; a name shorter than four characters would throw.
        Dim strName = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & strName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub getVetType()
        Try
            dsVets = vetDB.GetVetsByClinicId("dtVets", g_recordID)
            ' Only the first row is read; with no rows the text box stays empty and g_clinicID
            ' keeps its previous value, and DBNull columns become empty strings.
            If Not dsVets Is Nothing AndAlso dsVets.Tables("dtVets").Rows.Count > 0 Then
                g_clinicID = IIf(Not IsDBNull(dsVets.Tables("dtVets").Rows(0).Item("clinicID")), dsVets.Tables("dtVets").Rows(0).Item("clinicID"), String.Empty)
                TxtboxVetType.Text = IIf(Not IsDBNull(dsVets.Tables("dtVets").Rows(0).Item("vetName")), dsVets.Tables("dtVets").Rows(0).Item("vetName"), String.Empty)
            End If
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1ClinicsVet.getVetType: " & ex.Message & " : " & ex.StackTrace)
            ' Disabling save stops the form writing back a record it could not load.
            BtnSave.Enabled = False
            MessageBox.Show("Error")
        End Try
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    Private Function ValidData() As Boolean
        ' Check for required fields

        For i As Integer = 0 To 1
            If TxtboxVetType.Text.Trim.Length = 0 Then
                lblVatType.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "Veterinarian is required"
                    TxtboxVetType.Focus()
                    Return False
                End If
                lblVatType.ForeColor = SystemColors.ControlText
            End If
        Next
        Return True
    End Function

    Private Sub SetInitialValues()
        m_initialVet = TxtboxVetType.Text.Trim
    End Sub

    Private Function CheckForFormChanges()
        ' Trimming means that adding only leading or trailing spaces is not counted as a change.
        If TxtboxVetType.Text.Trim <> m_initialVet Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            ' Yes runs the save handler, which closes the form only if validation passes; No
            ' clears g_message and closes without saving; Cancel leaves the form open.
            Dim a = MessageBox.Show("Do you want to save your changes?", "Are you sure?",
                                    MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case a
                Case DialogResult.Yes
                    'Yes - Save the changes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    'No - Don't save
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
                    'Cancel - Do nothing
            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If ValidData() Then
            'Check if it is add or edit
            Dim ret As Boolean = False
            Dim vet As New cVet
            vet.clinicID = g_clinicID
            vet.vetName = TxtboxVetType.Text.Trim

            ' Any mode other than "addNew" is treated as an update.
            If g_mode = "addNew" Then
                'This is an insert
                ret = vetDB.InsertVet(vet)
                If ret = True Then
                    g_message = vet.vetName & " saved"
                Else
                    g_message = "Error"
                End If
            Else
                'This is an update
                ret = vetDB.UpdateVet(vet)
                If ret = True Then
                    g_message = vet.vetName & " modified"
                Else
                    g_message = "Error"
                End If
            End If
            ' Navigation back happens whether or not the database call succeeded; g_message then
            ' holds "Error" on failure.
            navigation.backwardNav()
            Me.Close()
        End If
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs)
        g_mode = "edit"
        TxtboxVetType.Enabled = True
        Me.AcceptButton = BtnSave
        BtnSave.Focus()
        TxtboxVetType.Select()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            Process.Start("https://www.userguide.example/User-Guide-V2/adding_and_managing_veterinarians.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    ''' <summary>
    ''' Sets g_formChanged once the trimmed text differs from the baseline; nothing in this form
    ''' resets it to False.
    ''' </summary>
    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxVetType.TextChanged
        If CheckForFormChanges() Then
            g_formChanged = True
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        Dim a As DialogResult
        a = MessageBox.Show("Confirm deletion of " & TxtboxVetType.Text.Trim, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        ' Only OK deletes, reports the name in g_message and navigates back; Cancel, including
        ' closing the dialog, leaves everything unchanged.
        Select Case a
            Case DialogResult.OK
                vetDB.DeleteVet()
                g_message = TxtboxVetType.Text.Trim & " Deleted"
                navigation.backwardNav()
                Me.Close()
            Case DialogResult.Cancel
        End Select
    End Sub
End Class
