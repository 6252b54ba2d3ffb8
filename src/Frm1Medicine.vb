''' <summary>
''' A data-entry form for one medicine: its name, what it is used for, its formulation and notes. On
''' load, shared setup runs first. In "edit" mode the boxes are then filled from the stored record.
''' A trimmed snapshot of the boxes is taken next, and the close button and text-change handler
''' compare against it to detect unsaved edits. Save validates the two required fields, then inserts
''' or updates based on g_mode, and leaves the outcome in g_message. It then navigates back and
''' closes. State is shared with other forms through globals such as g_mode, g_message,
''' g_requestingForm, g_inputForms and g_formChanged.
''' </summary>
Public Class Frm1Medicine

    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' These fields hold the trimmed box contents captured by SetInitialValues after loading, and
    ''' CheckForFormChanges compares against them.
    ''' </summary>
    Private m_initialName As String = String.Empty
    Private m_initialUsedFor As String = String.Empty
    Private m_initialMonthlyMed As Boolean = False
    Private m_initialFormulation As String = String.Empty
    Private m_initialNotes As String = String.Empty

#Region "Load Form"

    ''' <summary>
    ''' SetInitialValues must run after GetInfo so the loaded record becomes the unchanged baseline.
    ''' Otherwise an edit form would report changes as soon as it opened. Any exception is logged
    ''' with its stack trace, and the form still opens.
    ''' </summary>
    Private Sub Frm1Medicine_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            lblTitle.Text = "Medicine"

            SetFormCommonCode()

            ' Only "edit" fetches a record. "addNew" starts with empty boxes, and any other mode
            ' value leaves AcceptButton unset.
            Select Case g_mode

                Case "edit"

                    GetInfo()

                    Me.AcceptButton = BtnSave

                    BtnSave.Focus()

                Case "addNew"

                    Me.AcceptButton = BtnSave

                    BtnSave.Focus()

            End Select

            SetInitialValues()

            ' Focus ends on the name box even after BtnSave.Focus, while Enter still reaches
            ' BtnSave through AcceptButton.
            Me.TxtboxName.Select()

        Catch ex As Exception

            WriteErrorLog("Error occurred:  Frm1Medicine.Frm1Medicine_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")

        End Try

    End Sub

#End Region

#Region "Form Common Code"

    Private Sub SetFormCommonCode()
        '
        '	Put here code that is common to all input forms
        '	
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm   '	Used in navigation.  If nav is invoked from another form, requestingForm stores the requesting form name                

        lblMessage.Text = g_message

        ' Records this form's name in the shared list of open input forms.
        g_inputForms.Add(Me.Name)

        Dim appIcon As New Icon(myIcon)
        Me.Icon = appIcon

        Dim formName As String

        ' Drops the first four characters for the title bar, for example "Frm1Medicine" becomes
        ' "Medicine". A name shorter than four characters would throw here.
        formName = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)

    End Sub

#End Region

#Region "Get Information"

    Private Sub GetInfo()

        Dim ds As DataSet

        ' Only the first row of the dtMedicine table is used. With no rows, or no data set, the
        ' boxes stay empty.
        ds = GetMedicineByMedicineId("dtMedicine")

        If ds IsNot Nothing Then
            If ds.Tables("dtMedicine").Rows.Count > 0 Then
                TxtboxName.Text = ds.Tables("dtMedicine").Rows(0)("medicineName")
                TxtboxUsedFor.Text = ds.Tables("dtMedicine").Rows(0)("usedFor")
                TxtboxFormulation.Text = ds.Tables("dtMedicine").Rows(0)("formulation")
                TxtboxNotes.Text = ds.Tables("dtMedicine").Rows(0)("notes")
            End If

        End If

    End Sub


#End Region

#Region "Enable or Disable Controls"

    Private Sub disableControls()

        TxtboxName.Enabled = False
        TxtboxUsedFor.Enabled = False
        TxtboxFormulation.Enabled = False
        TxtboxNotes.Enabled = False

    End Sub

    Private Sub enableControls()

        TxtboxName.Enabled = True
        TxtboxUsedFor.Enabled = True
        TxtboxFormulation.Enabled = True
        TxtboxNotes.Enabled = True

    End Sub

#End Region

#Region "Form Events"

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Hands the form, its close button and its save button to the shared key handler, with the
        ' remaining slots left empty.
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

    End Sub

#End Region

#Region "Validation and Save Routines"

    Private Function ValidData() As Boolean
        '
        '	Check for valid data.  
        '	For mandatory fields, check for null.  
        '	For other fields, check for specific value
        '
        Dim retval As Integer

        ' The loop runs twice. Pass 0 colours the label of each empty required field red without
        ' stopping. Pass 1 returns on the first missing field, showing its message and moving
        ' focus there. For example, if both are blank, both labels turn red but only the name
        ' message shows.
        For retval = 0 To 1

            '   Medicine Name
            If String.IsNullOrWhiteSpace(TxtboxName.Text) Then

                lblName.ForeColor = Color.Red

                If retval = 1 Then

                    lblMessage.Text = "Medicine name is required"

                    TxtboxName.Focus()

                    Return False

                End If

            Else

                lblName.ForeColor = SystemColors.ControlText

            End If

            If String.IsNullOrWhiteSpace(TxtboxUsedFor.Text) Then

                lblUsedFor.ForeColor = Color.Red

                If retval = 1 Then

                    lblMessage.Text = "You must say what medicine is used for"
                    TxtboxUsedFor.Focus()
                    Return False
                End If
            Else
                lblUsedFor.ForeColor = SystemColors.ControlText


            End If


        Next

        Return True

    End Function


    Private Sub SetInitialValues()

        m_initialName = TxtboxName.Text.Trim
        m_initialUsedFor = TxtboxUsedFor.Text.Trim
        m_initialFormulation = TxtboxFormulation.Text.Trim
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub

    ''' <summary>
    ''' Compares trimmed text, so spaces added at either end do not count as a change. It returns at
    ''' the first field that differs.
    ''' </summary>
    Private Function CheckForFormChanges()

        If TxtboxName.Text.Trim <> m_initialName Then Return True
        If TxtboxUsedFor.Text.Trim <> m_initialUsedFor Then Return True
        If TxtboxFormulation.Text.Trim <> m_initialFormulation Then Return True
        If TxtboxNotes.Text.Trim <> m_initialNotes Then Return True

        Return False

    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        ' Yes goes through BtnSave_Click, which closes the form only when validation passes, so
        ' invalid data keeps it open. No clears g_message and closes. Cancel keeps the form as it
        ' is.
        If CheckForFormChanges() Then

            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?",
                       MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
                    '	do nothing
            End Select
        Else
            Me.Close()
        End If

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        Dim retval As Boolean

        If ValidData() Then

            Dim myMedicine As New cMedicine

            ' Each value is stored trimmed, and an empty box becomes String.Empty.
            myMedicine.medicineName = IIf(Not String.IsNullOrEmpty(TxtboxName.Text), TxtboxName.Text.Trim, String.Empty)
            myMedicine.usedFor = IIf(Not String.IsNullOrEmpty(TxtboxUsedFor.Text), TxtboxUsedFor.Text.Trim, String.Empty)
            myMedicine.formulation = IIf(Not String.IsNullOrEmpty(TxtboxFormulation.Text), TxtboxFormulation.Text.Trim, String.Empty)
            myMedicine.notes = IIf(Not String.IsNullOrEmpty(TxtboxNotes.Text), TxtboxNotes.Text.Trim, String.Empty)

            Select Case g_mode

                ' Any mode other than "addNew", including "edit", takes the update path.
                Case "addNew"       'insert

                    retval = InsertMedicine(myMedicine)
                    g_message = IIf(retval, "Medicine saved", "Medicine Not saved")

                Case Else

                    retval = UpdateMedicine(myMedicine)

                    g_message = IIf(retval, "Medicine Modified", "Medicine Not Modified")

            End Select

            ' Runs even when the insert or update returned False. g_message carries the outcome to
            ' the form shown next.
            backwardNav()

            Me.Close()

        End If

    End Sub


#End Region

#Region "Help and Helper Routines"

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click

        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' Opens the user guide page through the shell. If the launch throws, a message is shown
        ' instead.
        Try
            Process.Start("https://www.helpdocs.example/ZALRINIX-User-Guide-V2/adding_and_managing_medicines.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub


    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxNotes.TextChanged, TxtboxName.TextChanged, TxtboxUsedFor.TextChanged, TxtboxFormulation.TextChanged

        ' Only ever sets the shared flag to True, so typing the original text back does not clear
        ' it.
        If CheckForFormChanges() Then
            g_formChanged = True
        End If

    End Sub


#End Region
End Class
