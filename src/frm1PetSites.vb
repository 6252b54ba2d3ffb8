''' <summary>
''' A landing form that shows a title and a message handed over through shared globals, then sends
''' the user to one of two other forms or opens an online help page. Loading copies the global
''' width, identification text, requesting form and message into the form, and hands layout and key
''' handling to CommonHelper. Each navigation button stores its target in g_navChoice and passes it
''' to navigation.forwardNav before closing this form.
''' </summary>
Public Class frm1PetSites

    Dim dsAnimals As New DataSet
    Dim dtAnimals As New DataTable
    Dim m_requestingForm As String = String.Empty

    Private Sub frm1PetSites_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            lblTitle.Text = "National Pet Sites"
            Call setFormCommonCode()
        Catch ex As Exception
            ' The full exception detail goes only to the log; the user sees just a generic
            ' message.
            WriteErrorLog("Error occurred:  frm1PetSites.frm1PetSites_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")

        End Try
    End Sub
    Private Sub setFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_objectIdentification
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, btnClose)
    End Sub
    Private Function validData() As Boolean
        Dim blnDataValid As Boolean = True

        Return blnDataValid

    End Function
    Private Sub setInitialValues()

    End Sub
    Private Function checkForFormChanges()
        Dim blnChangeMade As Boolean = False

        Return blnChangeMade
    End Function

    Private Sub btnPetfinder_Click(sender As Object, e As EventArgs) Handles btnPetfinder.Click
        g_navChoice = "Frm1Petfinder"
        navigation.forwardNav(g_navChoice)
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Clears the shared message so the text shown here is not carried into the next form that
        ' reads g_message.
        g_message = String.Empty
        Me.Close()
    End Sub

    Private Sub btnRescueGroups_Click(sender As Object, e As EventArgs) Handles btnRescueGroups.Click
        g_navChoice = "Frm1RescueGroups"
        navigation.forwardNav(g_navChoice)
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            Me.lblMessage.Text = String.Empty
            g_message = String.Empty
            ' If the help page cannot be opened, the catch below shows a message instead of
            ' letting the exception escape.
            System.Diagnostics.Process.Start("https://www.help.example/User-Guide-V2/wide_exposure.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
End Class
