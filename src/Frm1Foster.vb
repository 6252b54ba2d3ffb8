''' <summary>
''' Records the foster care of one animal at the rescue with the one PCO selected in Frm1People
''' (g_peopleIDs(0)), then returns to Frm1People: the adoption screen, recording a Foster.
''' </summary>
Public Class Frm1Foster
    Inherits Frm1Adoption

    Public Sub New()
        Name = "Frm1Foster"
        Text = "Frm1Foster"
        lblDate.Text = "Foster Date*"
        TxtboxAmount.Enabled = False
        m_milestoneType = "Foster"
        m_title = "Foster an Animal"
        m_noAnimalsMessage = "No animals are available for foster care"
    End Sub

    ''' <summary>
    ''' An animal already in foster care is not offered; Frm1NewMilestone offers Foster only after
    ''' Intake, Adoption Return, Found, ReIntake or Foster Return.
    ''' </summary>
    Protected Overrides Sub RemoveUnavailableAnimals()
        If dsAnimals Is Nothing Then Exit Sub
        For Each row As DataRow In dsAnimals.Tables("dtAnimals").Select()
            Dim dsLast As DataSet = animalsDB.GetAnimalLastMilestone("dtAnimal", CInt(row("ID")))
            If dsLast IsNot Nothing AndAlso dsLast.Tables("dtAnimal").Rows.Count > 0 AndAlso
               dsLast.Tables("dtAnimal").Rows(0)("lastMilestone").ToString = "Foster" Then
                row.Delete()
            End If
        Next
        dsAnimals.AcceptChanges()
    End Sub
End Class
