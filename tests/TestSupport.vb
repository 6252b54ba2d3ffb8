Imports System.Configuration
Imports System.Data.SQLite
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a fresh set of databases made from db/ as start.sh makes them, logging
''' in through Frm1Login as a user does, and answering the message boxes the code shows.
''' </summary>
Public Module TestSupport
    Private ReadOnly DatabaseFiles As String() = {"zalrinix.db", "zalrinixPractice.db", "zalrinixSample.db", "zalrinixReins.db"}
    Private ReadOnly UserIDs As String() = {"admin", "practice", "sample", "reins"}
    Public Const AdminPassword As String = "changeme"

    ''' <summary>The message boxes shown since the last FreshDatabase, as "caption|text".</summary>
    Public ReadOnly MessagesShown As New List(Of String)
    Private WithEvents answerTimer As Timer
    ''' <summary>How the next message boxes are answered; FreshDatabase sets it back to OK.</summary>
    Public MessageBoxAnswer As DialogResult = DialogResult.OK

    ''' <summary>
    ''' Closes every open form and makes a new working folder holding the four databases.
    ''' </summary>
    Public Sub FreshDatabase()
        CloseAllForms()
        Dim folder = Path.Combine(Path.GetTempPath(), "zalrinix-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
        Directory.CreateDirectory("C:\TYRDB")
        Dim dbFolder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db")
        Dim script = File.ReadAllText(Path.Combine(dbFolder, "schema.sql")) & File.ReadAllText(Path.Combine(dbFolder, "seed.sql"))
        For i = 0 To DatabaseFiles.Length - 1
            Using cn As New SQLiteConnection("Data Source=C:\TYRDB\" & DatabaseFiles(i))
                cn.Open()
                Using cmd As New SQLiteCommand(script, cn)
                    cmd.ExecuteNonQuery()
                End Using
                Using cmd As New SQLiteCommand("UPDATE users_Table SET userID = @id WHERE ID = 1", cn)
                    cmd.Parameters.AddWithValue("@id", UserIDs(i))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Next
        g_connShelterConnectionString = ConfigurationManager.ConnectionStrings("SQLDBConnection").ConnectionString
        g_message = String.Empty
        g_requestingForm = String.Empty
        g_birthDate = #1/1/1900#
        MessagesShown.Clear()
        MessageBoxAnswer = DialogResult.OK
        StartAnsweringMessageBoxes()
    End Sub

    ''' <summary>Runs SQL against the main database of the current test.</summary>
    Public Function Query(sql As String, ParamArray values As Object()) As DataTable
        Using cn As New SQLiteConnection(g_connShelterConnectionString)
            cn.Open()
            Using cmd As New SQLiteCommand(sql, cn)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Dim table As New DataTable
                Using reader = cmd.ExecuteReader()
                    table.Load(reader)
                End Using
                Return table
            End Using
        End Using
    End Function

    Public Function Scalar(sql As String, ParamArray values As Object()) As Object
        Dim table = Query(sql, values)
        If table.Rows.Count = 0 Then Return Nothing
        Return table.Rows(0)(0)
    End Function

    ''' <summary>
    ''' Types the user ID and password into a new Frm1Login and clicks Login, as a user does.
    ''' Returns the login form (closed when the login went through).
    ''' </summary>
    Public Function LogIn(Optional userID As String = "admin", Optional password As String = AdminPassword) As Frm1Login
        Dim loginForm As New Frm1Login
        loginForm.Show()
        Pump()
        loginForm.TxtboxUserID.Text = userID
        loginForm.TxtboxPassword.Text = password
        loginForm.BtnLogin.PerformClick()
        Pump()
        Return loginForm
    End Function

    ''' <summary>Logs in as the seed's administrator and returns Home.</summary>
    Public Function LogInHome() As Frm1Home
        LogIn()
        Return OpenForm(Of Frm1Home)()
    End Function

    Public Function OpenForm(Of T As Form)() As T
        Pump()
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    Public Sub Pump()
        For i = 1 To 3
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Selects the rows whose cell in the column holds the value, as a user does by their row headers.</summary>
    Public Sub SelectRow(grid As DataGridView, column As Object, value As Object)
        grid.ClearSelection()
        Dim found As Boolean = False
        For Each row As DataGridViewRow In grid.Rows
            If CStr(row.Cells(column).Value) = CStr(value) Then
                row.Selected = True
                found = True
            End If
        Next
        If Not found Then Throw New InvalidOperationException("No row with " & CStr(column) & " = " & CStr(value))
    End Sub

    ''' <summary>Raises the control's Click, as a click on it does (picture boxes and labels too).</summary>
    Public Sub ClickOn(ctrl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctrl, New Object() {EventArgs.Empty})
        Pump()
    End Sub

    ''' <summary>Clicks a button as a user can (not when disabled or hidden); other controls get their Click raised.</summary>
    Public Sub Press(ctrl As Control)
        If TypeOf ctrl Is Button Then
            DirectCast(ctrl, Button).PerformClick()
            Pump()
        Else
            ClickOn(ctrl)
        End If
    End Sub

    Public Sub CloseAllForms()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Pump()
    End Sub

    ''' <summary>
    ''' A timer on the UI thread closes each message box the code under test shows and records it,
    ''' so that no test waits on a dialog.
    ''' </summary>
    Private Sub StartAnsweringMessageBoxes()
        If answerTimer Is Nothing Then
            answerTimer = New Timer With {.Interval = 50}
        End If
        answerTimer.Start()
    End Sub

    Private Sub answerTimer_Tick(sender As Object, e As EventArgs) Handles answerTimer.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                MessagesShown.Add(f.Text & "|" & MessageBoxText(f))
                f.DialogResult = MessageBoxAnswer
            End If
        Next
    End Sub

    Private Function MessageBoxText(box As Form) As String
        For Each field In box.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
            If field.FieldType Is GetType(String) AndAlso field.Name.ToLowerInvariant().Contains("text") Then
                Return CStr(field.GetValue(box))
            End If
        Next
        Return String.Empty
    End Function

    ''' <summary>True when a message box whose text holds the words has been shown.</summary>
    Public Function MessageShown(words As String) As Boolean
        Pump()
        Return MessagesShown.Any(Function(m) m.Contains(words))
    End Function
End Module
