Imports System.Windows.Forms
Imports System.Data
Imports ZALRINIX.One.globals
Imports ZALRINIX.One.frmMain

''' <summary>
''' One membership record, used for both detail rows and the master summary row. The rescue, user
''' and entry date are read from globals each time they are accessed, not stored.
''' </summary>
Public Class cMemberShip

    Public personID As Long = 0
    Public recType As String = String.Empty
    ''' <summary>
    ''' The string converts implicitly to a Date, so 1900-01-01 stays as the value until a real date
    ''' is assigned.
    ''' </summary>
    Public receivedDate As Date = "1900-01-01"
    Public amount As Decimal = 0.0
    Public newOrRenewal As String = String.Empty
    Public electronic As Boolean = False
    Public inKind As Boolean = False
    Public membershipType As String = String.Empty
    Public expirationDate As Date = "1900-01-01"
    Public thankYou As Boolean = False
    Public notes As String = String.Empty

    ''' <summary>Returns the ID of the current rescue.</summary>
    Public ReadOnly Property rescueID() As Long
        Get
            rescueID = g_rescueID
        End Get
    End Property

    ''' <summary>Returns the acronym of the current rescue.</summary>
    Public ReadOnly Property rescueAcronym() As String
        Get
            rescueAcronym = g_rescueAcronym
        End Get
    End Property

    ''' <summary>Returns the date the record was entered.</summary>
    Public ReadOnly Property dateEntered() As Date
        Get
            ' Holds the date only, with no time part.
            dateEntered = Today.Date
        End Get
    End Property

    ''' <summary>Returns the user ID of the current user.</summary>
    Public ReadOnly Property enteredBy() As String
        Get
            enteredBy = g_userID
        End Get
    End Property

    ''' <summary>
    ''' Works only on the person in g_peopleIDs(0). On a failed write it shows a message box and
    ''' returns without throwing, so callers cannot tell success from failure.
    ''' </summary>
    Public Shared Sub updateTheMasterRecord()
        ' * Updates the membershipMaster record based upon any Membership Detail records just inserted, or 
        ' * the last remaining/surviving detail record if the record has just been deleted.

        Dim isSuccess As Boolean = True          ' Success or failure of an update
        Dim membershipDetailRecordsCount As Integer = 0
        Dim membershipMasterRecordCount As Integer = 0

        ' Get the count of membership records
        Dim dtMembershipDetailRecords As DataSet = membershipDB.GetMembershipDetailRecords("dtMembershipDetailRecords", g_peopleIDs(0))
        membershipDetailRecordsCount = dtMembershipDetailRecords.Tables("dtMembershipDetailRecords").Rows.Count

        Dim dtMembershipMasterRecord As DataSet = membershipDB.GetMasterRecord("dtMembershipMasterRecord", g_peopleIDs(0))
        membershipMasterRecordCount = dtMembershipMasterRecord.Tables("dtMembershipMasterRecord").Rows.Count

        ' With no detail rows left, the master row is deleted. The delete still runs when no
        ' master row exists.
        If membershipDetailRecordsCount = 0 Then
            ' All membership records have been deleted so delete the master record 
            isSuccess = membershipDB.DeleteMasterRecord(g_peopleIDs(0))
            If Not isSuccess Then
                MessageBox.Show("Error occurred deleting the master record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If

        Else
            Dim MasterMember As New cMemberShip

            ' The master copies the first detail row only, so the row order returned by
            ' GetMembershipDetailRecords decides which renewal the summary reflects. The
            ' short-date round trip drops any time part.
            MasterMember.receivedDate = Convert.ToDateTime(dtMembershipDetailRecords.Tables("dtMembershipDetailRecords").Rows(0)("receivedDate")).ToShortDateString
            MasterMember.expirationDate = Convert.ToDateTime(dtMembershipDetailRecords.Tables("dtMembershipDetailRecords").Rows(0)("expirationDate")).ToShortDateString

            MasterMember.membershipType = dtMembershipDetailRecords.Tables("dtMembershipDetailRecords").Rows(0)("membershipType")
            ' Derived from the count, not from the detail row's own value: 1 row gives "New", and
            ' 3 rows give "Renewal".
            If membershipDetailRecordsCount = 1 Then
                MasterMember.newOrRenewal = "New"
            Else
                MasterMember.newOrRenewal = "Renewal"
            End If

            ' Inserts when no master row exists yet, otherwise updates the existing one.
            If membershipMasterRecordCount = 0 Then
                ' No existing master record with this ID exists so insert one
                isSuccess = membershipDB.InsertMasterRecord(MasterMember)
                If Not isSuccess Then
                    MessageBox.Show("Error occurred creating the master record", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            Else
                ' Update this single master record with this person's ID 
                isSuccess = membershipDB.UpdateMasterRecord(MasterMember, g_peopleIDs(0))
                If Not isSuccess Then
                    MessageBox.Show("Error occurred updating the master record", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If
        End If
    End Sub
End Class
