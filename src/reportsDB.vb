Module reportsDB

    ''' <summary>
    ''' Always returns a report object and never throws; with no matching row, or on an error, its
    ''' fields keep their initial values.
    ''' </summary>
    Public Function GetAnimalInfo(ByVal s_animalId As Integer) As mcReportinfo

        Dim strSql As String = String.Empty
        Dim dtTable As DataSet = Nothing
        Dim softieInfo As New mcReportinfo

        Try


            ' The inner join keeps only animals that have an Intake milestone, so an animal with
            ' no intake record comes back as an empty report.
            strSql = "SELECT animals_Table.animalID, animals_Table.otherIDNo, animals_Table.animalName, animals_Table.animal, animals_Table.breed, animals_Table.color, " _
                     & "animals_Table.gender, animals_Table.dateOfBirth, animals_Table.description, animalMilestones_Table.howAcquired, animalMilestones_Table.otherRescue, " _
                     & "animalMilestones_Table.otherRescueIDNo, animalMilestones_Table.milestoneDate, animalMilestones_Table.milestoneType, " _
                     & "animalMilestones_Table.whereFound, animalMilestones_Table.problem, animalMilestones_Table.notes " _
                     & "FROM animals_Table INNER JOIN animalMilestones_Table ON animals_Table.ID = animalMilestones_Table.animalID " _
                     & "WHERE animals_Table.ID = " & s_animalId & " AND animalMilestones_Table.milestoneType = " & CommonHelper.sqlStr("Intake")

            dtTable = DataAccess.ExecuteDataSet(strSql, "dtSelectAnimal", "")

            If Not dtTable Is Nothing AndAlso dtTable.Tables("dtSelectAnimal").Rows.Count > 0 Then

                ' Only the first row is read, so with several Intake milestones the others are
                ' ignored.
                softieInfo.animalID = dtTable.Tables("dtSelectAnimal").Rows(0)("animalID")
                ' IIf evaluates both branches, so both arguments must be safe to evaluate.
                softieInfo.otherIDNo = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("otherIDNo")), dtTable.Tables("dtSelectAnimal").Rows(0)("otherIDNo"), String.Empty)
                softieInfo.animalName = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("animalName")), dtTable.Tables("dtSelectAnimal").Rows(0)("animalName"), String.Empty)
                softieInfo.animal = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("animal")), dtTable.Tables("dtSelectAnimal").Rows(0)("animal"), String.Empty)
                softieInfo.breed = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("breed")), dtTable.Tables("dtSelectAnimal").Rows(0)("breed"), String.Empty)
                softieInfo.color = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("color")), dtTable.Tables("dtSelectAnimal").Rows(0)("color"), String.Empty)
                softieInfo.gender = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("gender")), dtTable.Tables("dtSelectAnimal").Rows(0)("gender"), String.Empty)
                ' Only the exact value "Unknown" is relabelled.
                If Not String.IsNullOrEmpty(softieInfo.gender) AndAlso softieInfo.gender = "Unknown" Then
                    softieInfo.gender = "Gender Unknown"
                End If

                ' A missing birth date becomes the current date and time, so the report shows
                ' today rather than a blank.
                softieInfo.dateOfBirth = CDate(IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("dateOfBirth")), dtTable.Tables("dtSelectAnimal").Rows(0)("dateOfBirth"), Date.Now))
                softieInfo.howAcquired = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("howAcquired")), dtTable.Tables("dtSelectAnimal").Rows(0)("howAcquired"), String.Empty)
                softieInfo.otherRescue = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("otherRescue")), dtTable.Tables("dtSelectAnimal").Rows(0)("otherRescue"), String.Empty)
                softieInfo.otherRescueIDNo = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("otherRescueIDNo")), dtTable.Tables("dtSelectAnimal").Rows(0)("otherRescueIDNo"), String.Empty)

                ' A missing intake date becomes 1 January 1900.
                softieInfo.dateOfIntake = CDate(IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("milestoneDate")), dtTable.Tables("dtSelectAnimal").Rows(0)("milestoneDate"), New Date(1900, 1, 1)))
                softieInfo.description = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("description")), dtTable.Tables("dtSelectAnimal").Rows(0)("description"), String.Empty)
                softieInfo.whereFound = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("whereFound")), dtTable.Tables("dtSelectAnimal").Rows(0)("whereFound"), String.Empty)
                softieInfo.problem = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("problem")), dtTable.Tables("dtSelectAnimal").Rows(0)("problem"), String.Empty)
                softieInfo.notes = IIf(Not IsDBNull(dtTable.Tables("dtSelectAnimal").Rows(0)("notes")), dtTable.Tables("dtSelectAnimal").Rows(0)("notes"), String.Empty)

                ' Clear must stay after every field is copied, since the reads above need the row.
                dtTable.Clear()

            End If

        Catch ex As Exception
            ' strSql is declared outside the Try so the failing query can be written to the log.
            CommonHelper.WriteErrorLog("Error occurred: reportsDB.GetAnimalInfo: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSql)

        End Try

        Return softieInfo

    End Function

End Module
