Public Class Frm1SOAPs
    'Manages maintenance of this patient/animal's SOAP record
    'Each SOAP record contains the following:
    ' Subjective - The problem(s) as described by the owner. Owner (if on site) or sitter is responsible for answering these questions.
    ' Objective - The vital signs, temperatures, pulse and respiration, behaviors, actions, eating, defecation, urination, and the observable presentation of the problem.
    ' Assessment - The possible causes of the problem.
    ' Plan - The action(s) to be taken and/or the medications prescribed.
    Private m_requestingForm As String = String.Empty
    Dim dsSOAPs As New DataSet

    Private Sub Frm1SOAPs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage SOAPs"
            Call SetFormCommonCode()
            Call getSOAPs()
            BtnClose.Select() 'ensures that the AcceptButton (close button) functionality works - otherwise it "clicks" the top left button on the form
            BtnClose.Focus() 'ensures that the AcceptButton (close button) functionality works - otherwise it "clicks" the top left button on the form
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1SOAPs.Frm1SOAPs_Load: " & ex.Message & " : " & ex.StackTrace)
            ' The error is logged with its stack trace and the user only sees a generic message.
            ' The form still opens, possibly with an empty grid.
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    Private Sub SetFormCommonCode()
        ' The following string of methods are a nearly canonical group of 'on-load' actions
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        ' Captured at load because the handlers below overwrite g_requestingForm with this form's
        ' name before navigating.
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Drawing.Icon(My.Resources.myIcon)
        ' Strips the first four characters of the form name for the caption, so "Frm1SOAPs" shows
        ' as "SOAPs". A name shorter than four characters would throw here.
        Dim result As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & result
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'Enables keyboard navigation
        frmKeyDown(e, Me, BtnClose)
    End Sub
    Private Sub getSOAPs()
        'Gets active SOAP records from db and puts into grid
        dgvSOAPs.ClearSelection()
        ' Only the first entry of g_animalIDs is used, and an empty list throws. The table name
        ' passed here must match the "dtSOAPS" lookups below and in FillGrid.
        dsSOAPs = healthDB.GetSOAPByID("dtSOAPS", g_animalIDs.Item(0))
        If dsSOAPs IsNot Nothing Then
            ' With no rows the grid is left unbound, so no columns or headers appear.
            If dsSOAPs.Tables("dtSOAPS").Rows.Count > 0 Then
                FillGrid()
            End If
        End If
    End Sub
    Private Sub FillGrid()
        dgvSOAPs.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        With dgvSOAPs
            .DataSource = dsSOAPs.Tables("dtSOAPS")
        End With
        ' These names must match the columns the query returns. A missing name makes Columns(...)
        ' return Nothing, and the With block then throws.
        With dgvSOAPs.Columns("ID")
            .Visible = False
        End With
        With dgvSOAPs.Columns("actionDate")
            .Visible = True
            .Width = 50
            .HeaderText = "Date"
        End With
        With dgvSOAPs.Columns("animalID")
            .Visible = False
        End With
        With dgvSOAPs.Columns("subjective")
            .Width = 110
            .HeaderText = "Subjective"
        End With
        With dgvSOAPs.Columns("objective")
            .Width = 110
            .HeaderText = "Objective"
        End With
        With dgvSOAPs.Columns("assessment")
            .Width = 110
            .HeaderText = "Assessment"
        End With
        With dgvSOAPs.Columns("soapPlan")
            .Width = 110
            .HeaderText = "Plan"
        End With
    End Sub
#Region "Button Row DB Editing"
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        'Done with this form
        Me.Close()
    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        'Goes to help documentation web page
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' On .NET Framework a URL passed to Process.Start opens in the default browser. Any
            ' failure shows the same message.
            System.Diagnostics.Process.Start("https://www.help.example/User-Guide-V2/adding_and_managing_soaps.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    Private Sub BtnAddNewSOAP_Click(sender As Object, e As EventArgs) Handles BtnAddNewSOAP.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_mode = "addNew"
        g_requestingForm = Me.Name
        g_navChoice = "Frm1SOAP"
        forwardNav(g_navChoice)
    End Sub
    ''' <summary>
    ''' With no row selected this shows the same "Please select" message as the Edit button.
    ''' </summary>
    Private Sub dgvSOAPs_DoubleClick(sender As Object, e As EventArgs) Handles dgvSOAPs.DoubleClick
        ' Double clicking a (existing) selected SOAP record works like 'Edit'
        ' There is no Delete event by double click.
        BtnEdit_Click(sender, e)
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        'Delete the selected soap from the db
        If dgvSOAPs.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a SOAP"
        ElseIf dgvSOAPs.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may only select one SOAP"
        Else
            g_requestingForm = Me.Name
            ' MultiSelect is off in the designer, so the loop finds at most one selected row.
            For row As Integer = 0 To dgvSOAPs.RowCount - 1
                If dgvSOAPs.Rows(row).Selected = True Then   'If this row is selected
                    ' Column 0 is read as the record ID, so the hidden ID column must stay first
                    ' in the table.
                    g_recordID = CType(dgvSOAPs.Item(0, row).Value, Long)
                    Dim response = MessageBox.Show("Are you sure you want to delete this entry?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Dim result As Boolean
                    Select Case response
                        Case DialogResult.Yes
                            result = healthDB.DeleteRecord(CInt(g_recordID))
                            If result = False Then
                                g_message = "SOAP not deleted"
                            Else
                                g_message = "SOAP deleted"
                            End If
                            ' g_message is set before backwardNav is called, and the form closes
                            ' whether the delete worked or not.
                            backwardNav()
                            Me.Close()
                        ' Both No and Cancel leave without deleting, through the Exit Sub that
                        ' follows or directly.
                        Case DialogResult.No
                            Exit Select
                        Case DialogResult.Cancel
                            Exit Sub
                    End Select
                    Exit Sub
                End If
            Next
        End If
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        'Go to the soap page for editing
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_mode = "edit"
        Select Case dgvSOAPs.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a SOAP"
            Case 1
                g_navChoice = "Frm1SOAP"
                For row As Integer = 0 To dgvSOAPs.RowCount - 1
                    If dgvSOAPs.Rows(row).Selected = True Then   'If this row is selected
                        g_recordID = CType(dgvSOAPs.Item(0, row).Value, Long)
                        g_requestingForm = Me.Name
                        Call forwardNav(g_navChoice)
                    End If
                Next
                g_requestingForm = Me.Name
                g_navChoice = "Frm1SOAP"
                Call forwardNav(g_navChoice)
            Case Is > 1
                lblMessage.Text = "You may only select one SOAP"
        End Select
    End Sub
    Private Sub BtnAttachments_Click(sender As Object, e As EventArgs) Handles BtnAttachments.Click
        g_artifactEntity = "Animal"
        g_navChoice = "Frm1Attachments"
        forwardNav(g_navChoice)
    End Sub
#End Region
End Class
