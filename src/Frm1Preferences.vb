''' <summary>
''' The logged-in user's three colours (KnownColor names): main pages, sub pages and flagged
''' items, stored by userDB.UpdateUserPreferences. Returns with g_message, so the requesting
''' screen (Home) reopens in the new colours.
''' </summary>
Public Class Frm1Preferences
    Private m_requestingForm As String = String.Empty
    Private m_initialValues As String = String.Empty

    Private Sub Frm1Preferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Preferences"

            SetFormCommonCode()

            ' Every KnownColor name is offered, sorted alphabetically, in all three combos. Any
            ' selected item is therefore a name Color.FromName recognises.
            Dim colorNames As String() = [Enum].GetNames(GetType(KnownColor))
            Array.Sort(colorNames)
            CmbboxMainPagesColor.Items.AddRange(colorNames)
            CmbboxSubPagesColor.Items.AddRange(colorNames)
            CmbboxFlaggedItemsColor.Items.AddRange(colorNames)

            ' Setting SelectedItem raises SelectedIndexChanged, so ShowSample paints the samples
            ' with the current colours. A stored name that is not in the list leaves that combo
            ' empty.
            CmbboxMainPagesColor.SelectedItem = g_mainPagesColor
            CmbboxSubPagesColor.SelectedItem = g_subPagesColor
            CmbboxFlaggedItemsColor.SelectedItem = g_flaggedItemsColor

            ' The snapshot is taken after the stored colours are selected, so BtnClose prompts
            ' only when the user changed one.
            m_initialValues = CurrentValues()
            Me.AcceptButton = BtnSave
            BtnSave.Focus()

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Preferences.Frm1Preferences_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        g_inputForms.Add(Me.Name)

        Me.Icon = New Icon(myIcon)

        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)
    End Sub

    Private Function CurrentValues() As String
        ' Example: "Red", "Blue" and "Yellow" give "Red|Blue|Yellow".
        Return CmbboxMainPagesColor.Text & "|" & CmbboxSubPagesColor.Text & "|" & CmbboxFlaggedItemsColor.Text
    End Function

    Private Sub ShowSample(sender As Object, e As EventArgs) Handles CmbboxMainPagesColor.SelectedIndexChanged,
        CmbboxSubPagesColor.SelectedIndexChanged, CmbboxFlaggedItemsColor.SelectedIndexChanged
        Dim box As ComboBox = CType(sender, ComboBox)
        If box.SelectedItem IsNot Nothing Then
            ' The sample label is picked by which combo raised the event. Any sender other than
            ' the main or sub pages combo gets the flagged items sample.
            Dim sample As Label = If(box Is CmbboxMainPagesColor, lblMainPagesSample, If(box Is CmbboxSubPagesColor, lblSubPagesSample, lblFlaggedItemsSample))
            sample.BackColor = Color.FromName(CStr(box.SelectedItem))
        End If
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty

        If CmbboxMainPagesColor.SelectedItem Is Nothing OrElse CmbboxSubPagesColor.SelectedItem Is Nothing OrElse CmbboxFlaggedItemsColor.SelectedItem Is Nothing Then
            lblMessage.Text = "Please select the three colours"
            Exit Sub
        End If

        ' UpdateUserPreferences writes the three globals for g_userID.
        Dim previous As String() = {g_mainPagesColor, g_subPagesColor, g_flaggedItemsColor}
        g_mainPagesColor = CStr(CmbboxMainPagesColor.SelectedItem)
        g_subPagesColor = CStr(CmbboxSubPagesColor.SelectedItem)
        g_flaggedItemsColor = CStr(CmbboxFlaggedItemsColor.SelectedItem)

        ' The globals are set before the call. If it fails they are restored from previous, so
        ' they keep the colours that were stored, and the form stays open.
        If Not userDB.UpdateUserPreferences(Nothing) Then
            g_mainPagesColor = previous(0)
            g_subPagesColor = previous(1)
            g_flaggedItemsColor = previous(2)
            lblMessage.Text = "Error occurred saving the preferences"
            Exit Sub
        End If

        g_message = "Preferences saved"
        navigation.backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Yes runs BtnSave_Click, which leaves the form open if a colour is missing or the save
        ' fails. Cancel keeps the form open.
        If CurrentValues() <> m_initialValues Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
            End Select
        Else
            Me.Close()
        End If
    End Sub

End Class
