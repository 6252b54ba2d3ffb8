' Shows one stored milestone for an animal, identified by g_recordID, so it can be edited or
' deleted. On load, SetFormCommonCode copies the shared globals into the form. GetInfo then fills
' the date, amount and notes, and it rebuilds the animal globals from the record. SetInitialValues
' runs last, so the close prompt compares against the values as loaded. Save runs ValidData, then
' UpdateAnimalMilestone, then updateAnimalRecordAfterCUDMilestone. Save and delete both leave
' their outcome in g_message and call navigation.backwardNav before closing.
Option Explicit On
Option Infer Off

Imports ZALRINIX.One.animalMilestoneDB

Public Class Frm1PeopleMilestoneDetail

    Private m_canDelete As Boolean = False
    Private m_requestingForm As String = String.Empty

    Private Sub Frm1PeopleMilestoneDetail_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The title uses g_milestoneType as it stands before GetInfo replaces it with the
            ' record's own type.
            Me.lblTitle.Text = g_milestoneType

            SetFormCommonCode()
            GetInfo()
            ' This runs after GetInfo so the label shows the identification text GetInfo has just
            ' rebuilt.
            Me.lblAnimalIdentification.Text = g_animalIdentification
            Me.BtnSave.Enabled = True
            Me.BtnSave.Focus()
            Me.AcceptButton = BtnSave
            dtpDate.Select()
            ' The snapshot must come after GetInfo has filled the controls; taken earlier, every
            ' close would report unsaved changes.
            SetInitialValues()
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1PeopleMilestoneDetail.Frm1PeopleMilestoneDetail_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        Me.lblObjectIdentification.Text = g_pcoIdentification
        Me.picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        Me.lblMessage.Text = g_message

        g_inputForms.Add(Me.Name)
        Dim formIcon As Icon = New Icon(myIcon)
        Me.Icon = formIcon

        ' Removing the first four characters turns "Frm1PeopleMilestoneDetail" into
        ' "PeopleMilestoneDetail" for the window caption.
        Dim tmpStr As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & tmpStr
        CommonControlLocationOne(Me.lblTitle, Me.lblMessage, Me)
        setControlsOne(Me)

    End Sub

    Private Sub GetInfo()

        ' Only row 0 is read. If no row is returned, Rows(0) throws, and the Try in the Load
        ' handler reports the error.
        Dim dsAnimalMilestoneRec As DataSet = GetInfoForPeopleMilestoneDetail("dtAnimalMilestoneRec", g_recordID)
        dtpDate.Value = CDate(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("milestoneDate"))
        Dim amtStr As String = ""
        If Not (IsDBNull(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("amount"))) Then
            If dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("amount").ToString.StartsWith("$") Then
                amtStr = dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("amount").ToString.Remove(0, 1)
            Else
                ' The format gives positive values a leading space, so 12.5 becomes " 12.50".
                amtStr = Convert.ToDecimal(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("amount")).ToString(" 0.00;-0.00")
            End If
        Else
            amtStr = "0"
        End If

        ' A null amount, or one equal to zero, shows as an empty box. A "$" prefix is stripped.
        ' Other amounts are formatted as " 0.00;-0.00", so 12.5 shows " 12.50", 12 shows " 12" and
        ' a refund of -50 shows "-50" once ".00" is dropped.
        If CDbl(amtStr) = 0.0 Then
            Me.TxtboxAmount.Text = String.Empty
        Else
            Me.TxtboxAmount.Text = IIf(Not String.IsNullOrEmpty(amtStr) AndAlso amtStr.EndsWith(".00"), amtStr.Replace(".00", ""), amtStr)
        End If

        Me.TxtboxNotes.Text = CStr(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("notes"))

        Dim animalID As Long = CLng(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("ID"))
        Dim animalNo As String = CStr(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("animal"))
        ' The lists are reset to a single entry for this record's animal, because ValidData and
        ' BtnDelete_Click read index 0.
        g_animalIDs.Clear()
        g_animalNames.Clear()
        g_animalIDs.Add(CStr(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("ID")))
        g_animalNames.Add(CStr(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("animalName")))

        Dim animalIdNo As Long = CLng(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("animalID"))
        Dim animalName As String = CStr(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("animalName"))
        Dim breed As String = CStr(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("breed"))
        g_milestoneType = CStr(dsAnimalMilestoneRec.Tables("dtAnimalMilestoneRec").Rows(0)("milestoneType"))

        ' The gender line comes from the global g_gender, not from this record.
        g_animalIdentification = animalName & " -  ID No - " & CStr(animalIdNo) & vbCrLf &
                                animalNo & " - " & breed & vbCrLf & g_gender
        ' All needed values have been copied out, so the dataset's rows are discarded.
        dsAnimalMilestoneRec.Clear()

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, Me.BtnClose, Me.BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Date sequencing is checked before the amount. An empty amount is accepted because
    ''' BtnSave_Click stores it as 0.
    ''' </summary>
    Private Function ValidData() As Boolean
        Me.lblMessage.Text = String.Empty
        Dim dateForTest As Date = dtpDate.Value.Date

        Dim indicator As String = "U"
        ' g_animalID is refreshed from the entry GetInfo stored before sequencing is checked.
        g_animalID = CLng(g_animalIDs(0))
        Dim myMilestoneType As String = g_milestoneType

        If Not animalMilestoneDB.validateSequencing(indicator, dateForTest, myMilestoneType) Then
            ' On a failed check the reason is taken from g_message, so the user sees it on this
            ' form.
            Me.lblMessage.Text = g_message
            dtpDate.Focus()
            Return False
        End If

        If TxtboxAmount.Text.Trim.Length = 0 Then Return True
        If Not IsNumeric(TxtboxAmount.Text) Then
            Me.lblMessage.Text = "Invalid Amount"
            Me.TxtboxAmount.Focus()
            Return False
        End If


        Return True

    End Function
#Region "code reuired if changes to fields are to be checked for before closing the form"
    ''' <summary>
    ''' This placeholder is replaced by SetInitialValues during load.
    ''' </summary>
    Private m_initialDate As Date = CDate("1900-01-01")
    Private m_initialAmount As String = String.Empty
    Private m_initialNotes As String = String.Empty

    Private Sub SetInitialValues()
        m_initialDate = dtpDate.Value.Date
        m_initialAmount = Me.TxtboxAmount.Text.Trim
        m_initialNotes = Me.TxtboxNotes.Text.Trim
    End Sub

    Private Function CheckForFormChanges()

        ' Only the date part and the trimmed text are compared, so a changed time of day or added
        ' spaces do not count as edits.
        If Not (dtpDate.Value.Date = m_initialDate) Then Return True
        If Not (Me.TxtboxAmount.Text.Trim = m_initialAmount) Then Return True
        If Not (Me.TxtboxNotes.Text.Trim = m_initialNotes) Then Return True

        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    ' BtnSave_Click closes the form only when validation and both updates succeed;
                    ' otherwise the form stays open with the message shown.
                    BtnSave_Click(sender, e)

                Case DialogResult.No
                    ' Clearing g_message keeps an old message from being shown by the next form.
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        Else
            Me.Close()
        End If
    End Sub

#End Region

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        If Not (ValidData()) Then Exit Sub

        Dim newData As New cAnimalMilestones
        newData.milestoneDate = dtpDate.Value.Date
        If TxtboxAmount.Text.Trim.Length = 0 Then
            ' An empty box is saved as 0, which GetInfo shows again as an empty box.
            newData.amount = 0
        Else
            newData.amount = CDbl(TxtboxAmount.Text)
        End If

        newData.personID = CInt(g_peopleIDs(0))
        newData.notes = Me.TxtboxNotes.Text.Trim

        ' The milestone is written first and the animal record is updated second. If the second
        ' step fails, the milestone change is already stored.
        Dim myResult As Boolean = UpdateAnimalMilestone(newData, g_recordID)
        If myResult.Equals(False) Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Return
        End If
        myResult = updateAnimalRecordAfterCUDMilestone()
        If myResult.Equals(False) Then
            MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
            Return
        End If
        ' g_message is set before navigating so the form reached by backwardNav can show it.
        g_message = g_milestoneType & " Record Modified "
        Call navigation.backwardNav()
        Me.Close()

    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Me.lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        g_animalID = CLng(g_animalIDs(0))
        ' When deletion is refused, nothing is deleted, but the message is still set and the form
        ' still navigates back and closes.
        If CanDeleteMilestone(CInt(g_animalIDs(0)), g_milestoneType, CInt(g_recordID)) Then ' if can delete is true then can only delete last record
            Select Case MessageBox.Show("Delete this milestone?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                Case DialogResult.OK
                    Dim myResult As Boolean = DeleteAnimalMilestone(g_recordID)
                    If myResult.Equals(False) Then
                        MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
                        Return
                    End If

                    ' The record no longer exists, so its ID and the saved row numbers are cleared
                    ' before the animal record is updated.
                    g_recordID = 0
                    g_rowNumbers.Clear()
                    myResult = updateAnimalRecordAfterCUDMilestone()
                    If myResult.Equals(False) Then
                        MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                        Return
                    End If
                    g_message = "Milestone Deleted"
                Case DialogResult.Cancel
                    ' Cancel leaves the form open without navigating.
                    Exit Sub
            End Select
        Else
            g_message = "You can only delete the last milestone"
        End If
        Call navigation.backwardNav()
        Me.Close()
    End Sub


End Class
