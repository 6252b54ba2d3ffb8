' Looks up clinics within the current rescue. A clinic is a row in people_Table flagged hospital =
' 1, whose name is held in lastName.
Imports System.Data.SQLite
Imports System.Windows.Forms

Module clinicDB
    Public Function GetClinicIDByName(dtClinic As String, s_clinicName As String) As Integer

        Dim query As String = String.Empty
        Try

            query = "SELECT ID FROM people_Table WHERE rescueID = " & g_rescueID &
                " AND hospital = 1 " &
                " AND lastName = " & sqlStr(s_clinicName)

            Dim ds As DataSet = ExecuteDataSet(query, dtClinic)

            ' Takes whichever matching row comes back first when names repeat, and stores its ID
            ' in the global g_clinicID.
            g_clinicID = ds.Tables(dtClinic).Rows(0).Item("ID")

        Catch ex As Exception
            WriteErrorLog("Error occurred: clinicDB.GetClinicIDByName: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)
        End Try

        ' If the query throws or finds no row, g_clinicID keeps its previous value, and that value
        ' is returned.
        Return g_clinicID

    End Function

    Public Function GetClinics(dtPeople As String) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' Returns only the ID and the name, sorted by name.
            query = "Select ID, lastName FROM people_Table WHERE rescueID = " & g_rescueID &
                " AND hospital = 1 " &
                " ORDER BY lastName"

            ds = ExecuteDataSet(query, dtPeople)

        Catch ex As Exception
            WriteErrorLog("Error occurred: clinicDB.GetClinics: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return ds

    End Function

End Module
