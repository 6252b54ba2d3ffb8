''' <summary>
''' Builds a report record for one animal by joining its animal row with its "Intake" milestone and
''' copying the first matching row into a new mcReportinfo, with a default put in for each null
''' column. The result is never Nothing: when there is no row, or the query or a conversion throws,
''' the caller gets the object as far as it was filled, and the failure shows only in the error log.
''' </summary>
Module reportsDB

    Public Function GetAnimalInfo(ByVal s_animalId As Integer) As mcReportinfo

        Dim strSql As String = String.Empty
        Dim dsAnimal As DataSet = Nothing
        Dim reportInfo As New mcReportinfo

        Try


            ' The inner join means an animal with no Intake milestone returns no rows and leaves
            ' every field at its default. There is no ORDER BY, so if several Intake milestones
            ' exist, which one lands in row 0 is not fixed.
            strSql = "SELECT animals_Table.animalID, animals_Table.otherIDNo, animals_Table.animalName, animals_Table.animal, animals_Table.breed, animals_Table.color, " _
                     & "animals_Table.gender, animals_Table.dateOfBirth, animals_Table.description, animalMilestones_Table.howAcquired, animalMilestones_Table.otherRescue, " _
                     & "animalMilestones_Table.otherRescueIDNo, animalMilestones_Table.milestoneDate, animalMilestones_Table.milestoneType, " _
                     & "animalMilestones_Table.whereFound, animalMilestones_Table.problem, animalMilestones_Table.notes " _
                     & "FROM animals_Table INNER JOIN animalMilestones_Table ON animals_Table.ID = animalMilestones_Table.animalID " _
                     & "WHERE animals_Table.ID = " & s_animalId & " AND animalMilestones_Table.milestoneType = " & CommonHelper.sqlStr("Intake")

            dsAnimal = DataAccess.ExecuteDataSet(strSql, "dtSelectAnimal", "")

            ' This guards against both a missing dataset and an empty table, so row 0 is only read
            ' when it exists.
            If Not dsAnimal Is Nothing AndAlso dsAnimal.Tables("dtSelectAnimal").Rows.Count > 0 Then

                ' Only this column has no DBNull check; a null here would throw and be caught
                ' below.
                reportInfo.animalID = dsAnimal.Tables("dtSelectAnimal").Rows(0)("animalID")
                ' IIf evaluates both branches and returns Object, which is then converted to the
                ' field's type on assignment.
                reportInfo.otherIDNo = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("otherIDNo")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("otherIDNo"), String.Empty)
                reportInfo.animalName = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("animalName")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("animalName"), String.Empty)
                reportInfo.animal = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("animal")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("animal"), String.Empty)
                reportInfo.breed = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("breed")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("breed"), String.Empty)
                reportInfo.color = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("color")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("color"), String.Empty)
                reportInfo.gender = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("gender")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("gender"), String.Empty)
                ' Only the exact value "Unknown" is reworded for display; any other gender text
                ' passes through unchanged.
                If Not String.IsNullOrEmpty(reportInfo.gender) AndAlso reportInfo.gender = "Unknown" Then
                    reportInfo.gender = "Gender Unknown"
                End If

                ' A null date of birth becomes the current date and time, so an animal with no
                ' recorded birth date shows an age of zero.
                reportInfo.dateOfBirth = CDate(IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("dateOfBirth")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("dateOfBirth"), Date.Now))
                reportInfo.howAcquired = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("howAcquired")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("howAcquired"), String.Empty)
                reportInfo.otherRescue = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("otherRescue")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("otherRescue"), String.Empty)
                reportInfo.otherRescueIDNo = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("otherRescueIDNo")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("otherRescueIDNo"), String.Empty)

                ' A null intake date becomes 1 January 1900 rather than now, giving a fixed date a
                ' caller can recognise.
                reportInfo.dateOfIntake = CDate(IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("milestoneDate")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("milestoneDate"), New Date(1900, 1, 1)))
                reportInfo.description = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("description")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("description"), String.Empty)
                reportInfo.whereFound = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("whereFound")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("whereFound"), String.Empty)
                reportInfo.problem = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("problem")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("problem"), String.Empty)
                reportInfo.notes = IIf(Not IsDBNull(dsAnimal.Tables("dtSelectAnimal").Rows(0)("notes")), dsAnimal.Tables("dtSelectAnimal").Rows(0)("notes"), String.Empty)

                dsAnimal.Clear()

            End If

        Catch ex As Exception
            ' The query text is logged along with the message and stack trace. The exception is
            ' not rethrown, so fields set before the failure are kept.
            CommonHelper.WriteErrorLog("Error occurred: reportsDB.GetAnimalInfo: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSql)

        End Try

        Return reportInfo

    End Function

End Module
