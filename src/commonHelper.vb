Imports System.Configuration
Imports System.Text.RegularExpressions
Imports System.Reflection
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Threading

Public Class CommonHelper

    Public Shared Function sqlStr(pString As String) As String
        ' Embedded single quotes are doubled so the value stays one SQL literal: it's becomes
        ' 'it''s'.
        Return "'" & Replace(pString, "'", "''") & "'"
    End Function

    Public Shared Function EscapeLikeValue(value As String) As String
        ' For a DataView LIKE pattern: wildcards and brackets are wrapped in brackets so they match
        ' literally, and single quotes are doubled, so 50% becomes 50[%] and O'Brien O''Brien.
        Return Regex.Replace(value, "[\[\]*%]", "[$0]").Replace("'", "''")
    End Function

    Public Shared Function StrDoubleQuote(str As String) As String
        Return """" & str & """"
    End Function

    Public Shared Function LogMessage(Message As String, StackTrace As String, CodeLocation As String, LogType As Integer, ActivityType As String) As String
        Dim myResult As String = ""
        ' User and form are taken from the globals at call time, so the log row names whatever
        ' form was current then.
        Dim myUserID = g_userID
        Dim myFormName = g_FormName

        Try
            Dim strSQL As String = ""
            strSQL = "Insert into dbo.UsageLog (MessageDescription, StackTrace, CodeLocation, LogType, UserID, CreatedDate, FormName) "
            strSQL += "  Values (" & sqlStr(Message) & ","
            strSQL += sqlStr(StackTrace) & ","
            strSQL += sqlStr(CodeLocation) & ","
            strSQL += LogType.ToString() & ","
            strSQL += sqlStr(myUserID) & ","
            strSQL += sqlStr(System.DateTime.Now) & ", "
            strSQL += sqlStr(myFormName)
            strSQL += ")"
            If ActivityType = "Failure" Then
            End If

            ' If the insert throws, the Catch below returns an empty string, not the error HTML.
            ' The raw message sits in a hidden div, so only the generic text is visible to the
            ' user.
            DataAccess.ExecuteNonQuery(strSQL, g_connShelterConnectionString)
            myResult += "<table width='550'><tr><td>"
            myResult += "<font size='3' color='red'>"
            myResult += "Errors have occured while executing the program. Please contact your administrator. <br>"
            myResult += "<div style='display:none'>"
            myResult += Message
            myResult += "</div>"
            myResult += "</font>"
            myResult += "</td></tr></table>"
        Catch ex As Exception
        End Try
        Return myResult
    End Function

    Public Shared Sub frmKeyDown(e As System.Windows.Forms.KeyEventArgs, ByVal frm As System.Windows.Forms.Form, ByVal BtnDone As System.Windows.Forms.Button, Optional BtnSave As System.Windows.Forms.Button = Nothing, Optional BtnEdit As System.Windows.Forms.Button = Nothing, _
                        Optional BtnAnimals As System.Windows.Forms.Button = Nothing, Optional BtnPeople As System.Windows.Forms.Button = Nothing, Optional BtnEvents As System.Windows.Forms.Button = Nothing, Optional BtnSearches As System.Windows.Forms.Button = Nothing, Optional BtnUtilities As System.Windows.Forms.Button = Nothing)

        ' KeyPreview is switched off while a button's click runs, so keys raised by that handler
        ' are not previewed again by this form. It is then set to True whatever its earlier value
        ' was, for every Ctrl combination.
        If e.Control Then
            If e.KeyCode.Equals(Keys.S) Then
                ' Save and Edit fire only when enabled. The navigation shortcuts (Ctrl+A, P, V, R)
                ' fire even on disabled buttons.
                If (BtnSave IsNot Nothing) AndAlso BtnSave.Enabled Then
                    frm.KeyPreview = False
                    BtnSave.PerformClick()
                End If

            ElseIf e.KeyCode.Equals(Keys.E) Then
                If (BtnEdit IsNot Nothing) AndAlso BtnEdit.Enabled Then
                    frm.KeyPreview = False
                    BtnEdit.PerformClick()
                End If

            ElseIf e.KeyCode.Equals(Keys.A) Then
                If (BtnAnimals IsNot Nothing) Then
                    frm.KeyPreview = False
                    BtnAnimals.PerformClick()
                End If

            ElseIf e.KeyCode.Equals(Keys.P) Then
                If (BtnPeople IsNot Nothing) Then
                    frm.KeyPreview = False
                    BtnPeople.PerformClick()
                End If
            ElseIf e.KeyCode.Equals(Keys.V) Then
                If (BtnEvents IsNot Nothing) Then
                    frm.KeyPreview = False
                    BtnEvents.PerformClick()
                End If

            ElseIf e.KeyCode.Equals(Keys.R) Then
                If (BtnSearches IsNot Nothing) Then
                    frm.KeyPreview = False
                    BtnSearches.PerformClick()
                End If
            End If
            frm.KeyPreview = True
        End If
    End Sub


    Public Shared Sub gridFilter(txtBoxName As TextBox, ByVal fieldName As String, ByVal dsName As DataSet, ByVal dtName As String, ByVal dgv As DataGridView)
        ' To read the String from TextBox and Make the Filter
        ' on the Specific ColumnName and Show it on the Gird/Table

        Dim fil As String = String.Empty
        Dim totalCount As Integer

        Try
            ' Empty text leaves the filter empty, which clears any earlier RowFilter and shows all
            ' rows. Single quotes are doubled for the RowFilter string literal, and the trailing %
            ' makes this a starts-with match.
            If Not String.IsNullOrEmpty(txtBoxName.Text) Then
                fil = fieldName & " Like '" & EscapeLikeValue(txtBoxName.Text) & "%'"
            End If
            If dsName IsNot Nothing AndAlso dsName.Tables(dtName).Rows.Count > 0 Then
                ' This Line can be directed to populate the grid view
                dsName.Tables(dtName).DefaultView.RowFilter = fil
                totalCount = dsName.Tables(dtName).DefaultView.Count
            Else
                MessageBox.Show("There are no records with entered characters")
                txtBoxName.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show("You have entered invalid characters")
            txtBoxName.Focus()
        End Try

        Dim includeHeader As Boolean
        includeHeader = True

        ' DisplayedRowCount(True) also counts a partly visible row. When exactly one row shows it
        ' is selected so the match is highlighted; otherwise the selection is cleared.
        If dgv.DisplayedRowCount(includeHeader) = 1 Then
            dgv.Rows(0).Selected = True
        Else
            dgv.ClearSelection()
        End If
    End Sub

    Public Shared Function validateEmail(ByVal emailAddress As String) As Boolean

        Dim emailRegEx As Regex = New Regex("([\w+-]+(?:\.[\w+-]+)*@(?:[\w-]+\.)+[a-zA-Z]{2,7})")

        If String.IsNullOrEmpty(emailAddress) Then
            Return True
        ElseIf emailRegEx.IsMatch(emailAddress) Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Shared Function controlValidation(ByVal txtBoxSender As TextBox, ByVal lblMessage As Label, ByVal msg As String) As Boolean

        Dim isValid As Boolean

        ' Whitespace-only text counts as empty. On success the label is left unchanged, so the
        ' caller must clear any earlier message.
        If (String.IsNullOrEmpty(txtBoxSender.Text.Trim)) Then
            lblMessage.Text = msg
            txtBoxSender.Focus()
            isValid = False
        Else
            isValid = True
        End If

        Return isValid

    End Function


    Public Shared Function ConvertListToDataTable(Of T)(ByVal tableName As String, ByVal items As List(Of T)) As DataTable
        ' This sets the current thread's culture and leaves it changed after the call. The
        ' short-date and currency formatting below follow it, so en-AU dates come out day first
        ' and en-US dates month first.
        cultureSpecificDateFormat(g_rescueAcronym)
        Dim table As New DataTable(tableName)
        Dim typeInfo = GetType(T).GetProperties()
        For Each typeInfoProperty As PropertyInfo In typeInfo
            ' Columns are added without a type, so every column is String and each value is stored
            ' as its text form.
            table.Columns.Add(typeInfoProperty.Name)
        Next

        'This is to convert the date format. Other data types (decimal, single, double would require formatting?)
        For Each item As T In items
            Dim values = New Object(typeInfo.Length - 1) {}

            For i = 0 To typeInfo.Length - 1
                ' The type is read from the value, not the property. A Nullable property that
                ' holds a value boxes to its underlying type and gets the same formatting, while
                ' Nothing falls through to the last branch.
                If (Not typeInfo(i).GetValue(item, Nothing) Is Nothing) AndAlso typeInfo(i).GetValue(item, Nothing).GetType().ToString().ToLower() = "system.datetime" Then
                    values(i) = Convert.ToDateTime(typeInfo(i).GetValue(item, Nothing)).Date.ToShortDateString()
                ElseIf (Not typeInfo(i).GetValue(item, Nothing) Is Nothing) AndAlso typeInfo(i).GetValue(item, Nothing).GetType().ToString().ToLower() = "system.decimal" Then
                    values(i) = FormatCurrency(typeInfo(i).GetValue(item, Nothing), 2)
                ElseIf (Not typeInfo(i).GetValue(item, Nothing) Is Nothing) AndAlso typeInfo(i).GetValue(item, Nothing).GetType().ToString().ToLower() = "system.double" Then
                    ' Doubles keep one decimal place, so 3.14159 becomes "3.1". Decimals get two
                    ' places and the culture's currency symbol, so 12.5 becomes "$12.50".
                    values(i) = FormatNumber(typeInfo(i).GetValue(item, Nothing), 1)
                ElseIf (Not typeInfo(i).GetValue(item, Nothing) Is Nothing) AndAlso typeInfo(i).GetValue(item, Nothing).GetType().ToString().ToLower() = "system.boolean" Then
                    values(i) = Convert.ToBoolean(typeInfo(i).GetValue(item, Nothing))
                Else
                    values(i) = typeInfo(i).GetValue(item, Nothing)
                End If
            Next
            table.Rows.Add(values)
        Next
        Return table
    End Function

    Public Shared Function ConvertDataTableToList(Of T)(ByVal dt As DataTable) As List(Of T)

        Dim items As List(Of T) = New List(Of T)()

        For Each dr As DataRow In dt.Rows()
            Dim item As T = GetItem(Of T)(dr)
            items.Add(item)
        Next
        Return items
    End Function

    Private Shared Function GetItem(Of T)(ByVal dr As DataRow) As T
        Dim temp As Type = GetType(T)
        ' T needs a public parameterless constructor. A property with no column of the same name,
        ' a read-only property, or a value that cannot be converted throws inside the Try below
        ' and keeps its default value.
        Dim obj As T = Activator.CreateInstance(Of T)()

        For Each column As DataColumn In dr.Table.Columns

            For Each pro As PropertyInfo In temp.GetProperties()
                Try
                    If pro.PropertyType.IsGenericType AndAlso pro.PropertyType.Name.Contains("Nullable") Then
                        ' An empty or DBNull cell leaves a Nullable property as Nothing rather
                        ' than failing the conversion.
                        If Not [String].IsNullOrEmpty(dr(pro.Name).ToString) Then
                            pro.SetValue(obj, Convert.ChangeType(dr(pro.Name), Nullable.GetUnderlyingType(pro.PropertyType), Nothing))
                        End If
                    Else
                        pro.SetValue(obj, Convert.ChangeType(dr(pro.Name), pro.PropertyType), Nothing)
                    End If
                Catch

                End Try
            Next
        Next
        Return obj
    End Function

    Public Shared Function IsFileUsedbyAnotherProcess(filename As String) As Boolean
        ' Opening with FileShare.None fails while any other handle is open. Any IOException counts
        ' as "in use", and FileNotFoundException is an IOException, so a missing file also returns
        ' True. Other exceptions, such as UnauthorizedAccessException, reach the caller.
        Try
            Using stream As FileStream = File.Open(filename, FileMode.Open, FileAccess.Read, FileShare.None)
            End Using
        Catch ex As IOException
            Return True
        End Try

        Return False
    End Function

    Public Shared Function DeleteFileIfAnHourOlder(documentPath As String) As Boolean
        Try
            If Directory.Exists(documentPath) Then
                Dim xmlFiles = New DirectoryInfo(documentPath)

                ' Only files directly in the folder are checked. Files still open elsewhere are
                ' kept. An exception stops the loop and returns False, and files deleted before it
                ' stay deleted. A missing folder returns True.
                For Each oldFile As FileInfo In xmlFiles.GetFiles()
                    If oldFile.CreationTime < DateTime.Now.AddMinutes(-5) Then
                        If Not IsFileUsedbyAnotherProcess(oldFile.FullName) Then
                            oldFile.Delete()
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function



    Public Shared Function ResizeImageHelper(newFileName As String, maxWidth As Integer, maxHeight As Integer, qualityPercent As Integer) As Image

        Try
            Dim oldFileName As String = newFileName
            Dim tmpFileName As String = Path.GetFileName(oldFileName)
            Dim newFolder As String = "C:\ZALRINIX\Animal"

            'Check if this directory exists. Otherwise create one.
            Dim existingDir As FileInfo = New FileInfo(newFolder)
            If Not existingDir.Directory Is Nothing Then
                If (Not (existingDir.Directory.Exists)) Then
                    existingDir.Directory.Create()
                End If
            End If

            'use a copy of the original before resizing and returning the updated image
            Dim newFileName1 As String = newFolder & "copy_" & tmpFileName
            If File.Exists(newFileName1) Then
                File.Delete(newFileName1)
            End If
            File.Copy(oldFileName, newFileName1)

            Dim newFileName2 As String = String.Empty
            Dim arrTemp As String() = newFileName1.Split(New Char() {"."c})
            If (arrTemp.Length.Equals(2)) Then
                newFileName2 = arrTemp(0) & "_temp2." & arrTemp(1)
            End If

            ' Image.FromFile keeps its file locked until the image is disposed. Loading the copy
            ' leaves the caller's file free.
            Dim sourceImage As Image = Image.FromFile(newFileName1)
            Dim newSize As Double
            Dim resizedWidth As Integer, resizedHeight As Integer
            ' Only the longer side is fitted to its own limit, and the other side is scaled by the
            ' same ratio. For example, 1600x1200 with limits 800x600 gives a ratio of 2.0, which
            ' yields 800x600. Images already within both limits keep their size.
            If (sourceImage.Width > maxWidth Or sourceImage.Height > maxHeight) Then
                If sourceImage.Width >= sourceImage.Height Then
                    resizedWidth = maxWidth
                    newSize = CDbl(sourceImage.Width / maxWidth)
                    resizedHeight = CInt(sourceImage.Height / newSize)
                Else
                    resizedHeight = maxHeight
                    newSize = CDbl(sourceImage.Height / maxHeight)
                    resizedWidth = CInt(sourceImage.Width / newSize)
                End If
            Else
                resizedWidth = sourceImage.Width
                resizedHeight = sourceImage.Height
            End If

            Dim thumbnailImage As Bitmap = New Bitmap(sourceImage, resizedWidth, resizedHeight)
            ' Releases the copy, so the next call for the same file can delete and replace it.
            sourceImage.Dispose()
            thumbnailImage.Save(newFolder)
            Return thumbnailImage
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
#Region "Set Form Attributes"

    Public Shared Sub CommonControlLocation(ByRef lblTitle As Label, ByRef pn1 As Panel, ByRef BtnEdit As Button, ByRef BtnSave As Button, ByRef BtnDelete As Button, ByRef BtnDone As Button, ByRef lblMessage As Label, ByRef pnControl As Panel, ByRef objForm As Form)

        objForm.BackColor = Color.FromName(g_formBackgroundColor) 'Sets the background color of the form and the panel sitting on the form
        pn1.BackColor = Color.FromName(g_panelBackgroundColor)
        pnControl.BackColor = Color.FromName(g_formBackgroundColor) 'Same as the form background            

        ' The caption uses the form's Name, not its Text, so it shows the designer name after the
        ' app name and version.
        objForm.Text = myAppName & " - " & myAppVersion & " - " & objForm.Name

        With objForm
            If File.Exists(myIcon) Then
                .Icon = New System.Drawing.Icon(myIcon)
            End If
        End With

        disableButtonX(objForm)
        objForm.KeyPreview = True                                                     'Picks up keydown events on the form

        'set the form's height and width according the the global variables - these values stay constant for all users
        objForm.Width = g_formWidth
        objForm.Height = g_formHeight

        lblMessage.Text = g_message

        'Center the title horizontally even though the font size has changed
        Dim titleWidth As Integer
        titleWidth = lblTitle.Size.Width
        lblTitle.Location = New Point(lblTitle.Location.X, g_formWidth / 2 - titleWidth / 2)
        lblTitle.Location = New Point(lblTitle.Location.Y, 23)


        ''''''LEFT PANEL CONTAINING BLACK OFF THE BUTTONS
        pn1.Location = New Point(pn1.Location.X, 12)
        pn1.Location = New Point(pn1.Location.Y, 12)
        pn1.Margin = New Padding(3, 3, 3, 3)


        'left column buttons, except we want to slide to the top 12
        '////////////////////////////////////////////////////////

        BtnEdit.Location = New Point(BtnEdit.Location.X, 3)
        BtnEdit.Location = New Point(BtnEdit.Location.Y, 3)
        BtnEdit.Size = New Size(BtnEdit.Size.Width, 83)
        BtnEdit.Size = New Size(BtnEdit.Size.Height, 40)
        BtnEdit.ImageAlign = ContentAlignment.MiddleLeft
        BtnEdit.TextAlign = ContentAlignment.MiddleRight

        BtnSave.Location = New Point(BtnSave.Location.X, 88)
        BtnSave.Location = New Point(BtnSave.Location.Y, 3)
        BtnSave.Size = New Size(BtnSave.Size.Width, 83)
        BtnSave.Size = New Size(BtnSave.Size.Height, 40)
        BtnSave.ImageAlign = ContentAlignment.MiddleLeft

        BtnDelete.Location = New Point(BtnDelete.Location.X, 3)
        BtnDelete.Location = New Point(BtnDelete.Location.Y, 44)
        BtnDelete.Size = New Size(BtnDelete.Size.Width, 83)
        BtnDelete.Size = New Size(BtnDelete.Size.Height, 40)
        BtnDelete.ImageAlign = ContentAlignment.MiddleLeft

        BtnDone.Location = New Point(BtnDone.Location.X, 88)
        BtnDone.Location = New Point(BtnDone.Location.Y, 44)
        BtnDone.Size = New Size(BtnDone.Size.Width, 83)
        BtnDone.Size = New Size(BtnDone.Size.Height, 40)
        BtnDone.ImageAlign = ContentAlignment.MiddleLeft

        ''''''BOTTOM MESSAGE DISPLAY''''''
        lblMessage.Location = New Point(lblMessage.Location.X, 17)
        lblMessage.Location = New Point(lblMessage.Location.Y, 601)
        '-----------------------

        ''''''RIGHT PANEL CONTAINING CONTROL METHODS AND ERROR MESSAGES
        pnControl.Location = New Point(pnControl.Location.X, 805)
        pnControl.Location = New Point(pnControl.Location.Y, 543)
        pnControl.Size = New Size(pnControl.Size.Width, 179)
        'set to 92 so that the bottom of the panel (pnControl) is not cut off on the 1024x768 screens
        pnControl.Size = New Size(pnControl.Size.Height, 92)

        'Sets the right hand side control buttons, message display etc back to the original margin
        'By unsetting the margin in Visual Studio and then setting it here, we fix the issue of a slightly
        'differently-sized bordering panel at the top on the right for certain Forms.
        pnControl.Margin = New Padding(3, 3, 3, 3)

    End Sub

    ''' <summary>
    ''' Turns off the title bar's close (X) box, so the form is left through its own buttons.
    ''' </summary>
    Public Shared Sub disableButtonX(ByRef objForm As Form)
        objForm.ControlBox = False
    End Sub

    'Make It possible for the labels and buttons to behave like the textboxes and combo boxes
    'This is achieved by setting two properties for the labels (tab index = 0) and one for the button (Cursor = default)

    Public Shared Sub setControls(ByRef pn1 As Panel)

        ' Only direct children of the panel are visited. Controls inside nested panels keep their
        ' settings.
        For Each cntrls As Control In pn1.Controls
            If TypeOf cntrls Is Label Then
                cntrls.TabIndex = 0
            End If

            If TypeOf cntrls Is Button Then
                cntrls.Cursor = Cursors.Default
            End If

            If TypeOf cntrls Is Panel Then
                cntrls.TabIndex = 0
            End If

        Next
    End Sub

    ''' <summary>
    ''' These user defined sub routines are added to the page_load event of every ZALRINIX form and sub forms
    ''' </summary>
    Public Shared Sub CommonControlLocationOne(ByRef lblTitle As Label, lblMessage As Label, ByRef objForm As Form)


        Select Case objForm.Name
            ' Frm1Home takes the main-page colour but is not in the list below, so its title sits
            ' at the lower offset.
            Case "Frm1Animals", "Frm1People", "Frm1Home", "Frm1Searches", "Frm1Queries"
                objForm.BackColor = Color.FromName(g_mainPagesColor) 'Sets the background color of the form and the panel sitting on the form
            Case Else
                objForm.BackColor = Color.FromName(g_subPagesColor) 'Sets the background color of the form and the panel sitting on the form
        End Select

        With objForm
            If File.Exists(myIcon) Then
                .Icon = New System.Drawing.Icon(myIcon)
            End If
        End With

        objForm.KeyPreview = True                                                     'Picks up keydown events on the form

        lblMessage.Text = g_message

        'Center the title horizontally even though the font size has changed
        Dim titleWidth As Integer
        titleWidth = lblTitle.Size.Width
        lblTitle.Location = New Point(lblTitle.Location.X, g_formWidth / 2 - titleWidth / 2)

        Select Case objForm.Name
            Case "Frm1People", "Frm1Animals", "Frm1Searches", "Frm1Queries"
                lblTitle.Location = New Point(lblTitle.Location.Y, 60)
            Case Else
                lblTitle.Location = New Point(lblTitle.Location.Y, 30)
        End Select
    End Sub

    ''' <summary>
    ''' These user defined sub routines are added to the page_load event of every ZALRINIX form and sub forms
    ''' </summary>
    Public Shared Sub setControlsOne(ByRef form As Object)
        ' form is typed Object, so Controls is resolved late at run time. Any object with a
        ' Controls collection works here.
        For Each cntrls As Control In form.Controls
            If TypeOf cntrls Is Label Then
                cntrls.TabIndex = 0

            End If

            If TypeOf cntrls Is Panel Then
                cntrls.TabIndex = 0
                ' Panels become transparent so the form colour chosen in CommonControlLocationOne
                ' shows through them.
                cntrls.BackColor = Color.Transparent
            End If

            If TypeOf cntrls Is RadioButton Then
                cntrls.TabIndex = 0
            End If

            If TypeOf cntrls Is Button Then
                cntrls.Cursor = Cursors.Default
            End If

        Next
    End Sub

    ''' <summary>
    ''' This routine maintains the form navigation array
    ''' </summary>
    Public Shared Sub formNavigation(ByRef formName As String)

        ' Loading the same form again does not add an entry. A new name advances the pointer and
        ' is stored there.
        If g_navArray(g_navPointer) <> formName Then
            g_navPointer += 1
            g_navArray(g_navPointer) = formName
        End If
    End Sub

    ''' <summary>
    ''' Change the date format to a culture specific one.
    ''' </summary>
    Public Shared Function cultureSpecificDateFormat(ByVal dateCultureName As String)

        ' Any acronym other than "ROAR", including Nothing, gets en-US. Only the current thread is
        ' changed.
        Select Case dateCultureName
            Case "ROAR"
                System.Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-AU")
                System.Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-AU")
            Case Else
                System.Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                System.Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US")
        End Select

    End Function

    ''' <summary>
    ''' Change the date picker's format to a culture specific one.
    ''' </summary>
    Public Shared Sub dateTimePickerDateConversion(ByRef dtpObj As DateTimePicker)

        ' This makes the same acronym choice as cultureSpecificDateFormat, so pickers and
        ' formatted dates show the same field order.
        Select Case g_rescueAcronym
            Case "ROAR"
                dtpObj.Format = DateTimePickerFormat.Custom
                dtpObj.CustomFormat = "dd/MM/yyyy"
            Case Else
                dtpObj.Format = DateTimePickerFormat.Custom
                dtpObj.CustomFormat = "MM/dd/yyyy"
        End Select

    End Sub
#End Region

    Public Shared Sub WriteErrorLog(strErrorText As String)

        Try

            ' The name comes from the current time in the thread's culture. Colons and slashes are
            ' replaced because they are not allowed in file names, so each second of logging gets
            ' its own file.
            Dim strfile As String = "ErrorLog_" & System.DateTime.Now & ".txt"
            strfile = IIf(strfile.Contains(":"), strfile.Replace(":", "_"), strfile)
            strfile = IIf(strfile.Contains("/"), strfile.Replace("/", "_"), strfile)
            Dim sLogpath As String = "C:\\TYRDB\\"
            Dim sLogFormat As [String] = "==========================================================================================="

            System.IO.File.AppendAllText(sLogpath & (Convert.ToString("\") + strfile), sLogFormat & System.Environment.NewLine + strErrorText + Convert.ToString(" - ") & System.DateTime.Now.ToString() & ControlChars.CrLf & System.Environment.NewLine & System.Environment.NewLine)
        Catch ex As Exception

            ' The prefix limits recursion to one retry. If logging the failure also fails, its
            ' text already starts with the prefix, so nothing more is attempted.
            If Not strErrorText.StartsWith("Error in WriteErrorLog: ") Then
                WriteErrorLog("Error in WriteErrorLog: " & ex.Message)
            End If

        End Try

    End Sub ' End Sub WriteErrorLog

End Class
