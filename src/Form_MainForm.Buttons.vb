' Administrator tools and the main button handlers for a backup form that keeps destination and
' source paths in a shared log database and registry values. Admin actions pass the same password
' gate: a wrong entry raises the shared PasswordCount, and a count above three closes the program.
' The load, save and backup handlers bracket each database access with OpenDBX and CloseDBX.
' ReadBoxes refills the text boxes from the database, and DataChangeFlag records edits not yet
' saved. Backup disables every selection check box before it runs; BackOnAferFail enables them
' again within the limits set by Licence.
Imports System.Data
Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.VisualBasic

Partial Public Class Form_MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Re-enables the selection check boxes that Button_Backup_Click disables. With Licence above
    ''' zero all sixteen return; with zero only the first destination and first source do, matching
    ''' the boxes Licence 0 leaves in use.
    ''' </summary>
    Private Sub BackOnAferFail()
        If Licence > 0 Then
            CheckBox_Destination1ON.Enabled = True
            CheckBox_Destination2ON.Enabled = True
            CheckBox_Source1ON.Enabled = True
            CheckBox_Source2ON.Enabled = True
            CheckBox_Source3ON.Enabled = True
            CheckBox_Source4ON.Enabled = True
            CheckBox_Source5ON.Enabled = True
            CheckBox_Source6ON.Enabled = True
            CheckBox_Source7ON.Enabled = True
            CheckBox_Source8ON.Enabled = True
            CheckBox_Source9ON.Enabled = True
            CheckBox_Source10ON.Enabled = True
            CheckBox_Source11ON.Enabled = True
            CheckBox_Source12ON.Enabled = True
            CheckBox_Source13ON.Enabled = True
            CheckBox_Source14ON.Enabled = True
        Else
            CheckBox_Destination1ON.Enabled = True
            CheckBox_Source1ON.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Creates the log database on a shared folder, then ends the application. Answering No to the
    ''' first question skips creation and goes straight to the closing message.
    ''' </summary>
    Private Sub Button_ReinstallServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ReinstallServer.Click
        ' The count only rises on a wrong password, so four wrong entries are allowed and the next
        ' click closes the program.
        If PasswordCount > 3 Then
            Xxint = Message2("Too Many Password Attemps", "You Must Restart The Program!")
            CloseProgram()
            Exit Sub
        End If
        TempStr = GetPaswordBox()
        ' A blank entry is treated as a cancel and does not count as a failed attempt.
        If TempStr.Trim.Length = 0 Then
            ResultMessage("No Action Taken - Ready For User Input", 1, 5)
            Exit Sub
        End If
        ' Input is trimmed and upper-cased before comparison, so AdminPassword must hold
        ' upper-case text to ever match.
        If TempStr.Trim.ToUpper <> AdminPassword Then
            Xxint = Message2("Administrator Password Error", "Administrator Password Error, Please Try Again")
            PasswordCount += 1
            ResultMessage("No Action Taken - Ready For User Input", 1, 5)
            Exit Sub
        End If
        PasswordCount = 0
        ' Message1 returns a DialogResult, and comparing it with vbYes works because
        ' DialogResult.Yes and MsgBoxResult.Yes share the same numeric value.
        If Message1("First Install on Server?", "Click YES if you are installing Log File from any PC to the Server, (the PC that all other PCs can see on the network). Click NO if the Log File has previously been created") = vbYes Then
            If Message1("Please Confirm?", "You must only install the Log File to the Server once, Press YES to install on Server, NO to EXIT") <> vbYes Then
                ResultMessage("No Action Taken - Ready For User Input", 1, 5)
                Exit Sub
            End If
            FolderBrowserDialog1.Description = "Select location on Server where 'Logbackup' folder should be located; this MUST be seen by EVERY PC on the network! "
            FolderBrowserDialog1.ShowNewFolderButton = False
            FolderBrowserDialog1.ShowDialog()
            TempStr = FolderBrowserDialog1.SelectedPath
            ' Cancelling the folder dialog leaves SelectedPath empty, so the handler exits without
            ' any message.
            If TempStr = "" Then Exit Sub
            TempStr = AddSlash(TempStr)
            If FileExists(TempStr & "CalvaLin.dat") Then
                ' Declining the overwrite still points the registry at the existing file, so this
                ' PC uses the database already there.
                If Message1("Log file already present", "The Log file is already on the Server at this location, Press YES to overwrite or NO to Exit") <> vbYes Then
                    UpdateAllKeys(TempStr)
                    ResultMessage("No Action Taken - Ready For User Input", 1, 5)
                    Exit Sub
                End If
            End If
            Makedb(TempStr)
            UpdateAllKeys(TempStr)
            ' ReadCurrentDirectory returns the DataBase registry value just written by
            ' UpdateAllKeys, so TempStr becomes the chosen folder again, read back from the
            ' registry.
            TempStr = ReadCurrentDirectory()
            TempStr = AddSlash(TempStr)
            TextBox_Log.Text = TempStr
            OpenCloseDB.AddPasword(TempStr & "CalvaLin.dat")
            OpenCloseDB.DBOpenFlag = False : OpenCloseDB.RSOpenFlag = False
            OpenCloseDB.OpenDB(TempStr & "CalvaLin.dat")
            OpenCloseDB.OpenRS(0)
            OpenCloseDB.RS(0).AddNew()
            ' This server record, ref 0 named "CalvaLin Server", is the one
            ' Button_ServerAdmin_Click leaves out when it lists PCs.
            OpenCloseDB.RS(0).Fields("ref").Value = 0
            OpenCloseDB.RS(0).Fields("name").Value = "CalvaLin Server"
            OpenCloseDB.RS(0).Fields("destination1").Value = " "
            OpenCloseDB.RS(0).Fields("destination2").Value = " "
            OpenCloseDB.RS(0).Fields("server").Value = " "
            OpenCloseDB.RS(0).Fields("Location1").Value = " "
            OpenCloseDB.RS(0).Fields("Location2").Value = " "
            OpenCloseDB.RS(0).Fields("Location3").Value = " "
            OpenCloseDB.RS(0).Fields("Location4").Value = " "
            OpenCloseDB.RS(0).Fields("Location5").Value = " "
            OpenCloseDB.RS(0).Fields("Location6").Value = " "
            OpenCloseDB.RS(0).Fields("Location7").Value = " "
            OpenCloseDB.RS(0).Fields("Location8").Value = " "
            OpenCloseDB.RS(0).Fields("Location9").Value = " "
            OpenCloseDB.RS(0).Fields("Location10").Value = " "
            OpenCloseDB.RS(0).Fields("Location11").Value = " "
            OpenCloseDB.RS(0).Fields("Location12").Value = " "
            OpenCloseDB.RS(0).Fields("Location13").Value = " "
            OpenCloseDB.RS(0).Fields("Location14").Value = " "
            OpenCloseDB.RS(0).Update()
            OpenCloseDB.CloseRS(0)
            OpenCloseDB.CloseDB()
        End If
        ' After this message the End statement terminates the whole application, so the form is
        ' never used after an install.
        Xxint = Message2("Server Now Ready", "The Server Is Now Ready, Now Setup The Backup Program On Each PC")
        End
    End Sub

    ''' <summary>
    ''' Shows an overlay list of every PC record so the administrator can remove one by
    ''' double-clicking. A wrong password here raises the count but shows no status message.
    ''' </summary>
    Private Sub Button_ServerAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ServerAdmin.Click
        If PasswordCount > 3 Then
            Xxint = Message2("Too Many Password Attemps", "You Must Restart The Program!")
            CloseProgram()
            Exit Sub
        End If
        Dim TypedPassword As String = GetPaswordBox()
        If TypedPassword.Trim.Length = 0 Then
            ResultMessage("No Action Taken - Ready For User Input", 1, 5)
            Exit Sub
        End If
        If TypedPassword.Trim.ToUpper <> AdminPassword Then
            Xxint = Message2("Administrator Password Error", "Administrator Password Error, Please Try Again")
            PasswordCount += 1
            Exit Sub
        End If
        PasswordCount = 0
        ' Label_Users is brought forward but never shown here, so it only matters if other code
        ' has already made it visible.
        ListBox1.Items.Clear()
        ListBox1.Show()
        Button_CloseBox.Show()
        Label_RemoveBackupList.Show()
        Label_Blocking.Show()
        Label_Blocking.BringToFront()
        Label_Users.BringToFront()
        Label_RemoveBackupList.BringToFront()
        Button_CloseBox.BringToFront()
        ListBox1.BringToFront()
        OpenDBX()
        OpenCloseDB.RS(0).Seek("=", PCName.Trim)
        ' MoveFirst repositions to the first record, so the loop visits every record whatever Seek
        ' found.
        OpenCloseDB.RS(0).MoveFirst()
        While OpenCloseDB.RS(0).EOF = False
            If OpenCloseDB.RS(0).Fields("name").Value <> "CalvaLin Server" Then
                ListBox1.Items.Add(OpenCloseDB.RS(0).Fields("name").Value)
            End If
            OpenCloseDB.RS(0).MoveNext()
        End While
        CloseDBX()
    End Sub

    ''' <summary>
    ''' Deletes the double-clicked PC record after confirmation. CStr turns a missing selection into
    ''' an empty string, which Seek then looks up like any other name.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim SelectT As String = CStr(ListBox1.SelectedItem)
        If Message1("Remove This PC?", "Do You Want To DELETE " & SelectT & " PC? - Press YES to DELETE or NO to Exit") = vbYes Then
            OpenDBX()
            ' The index is set explicitly so Seek matches on the name column.
            OpenCloseDB.RS(0).Index = "NameIndex"
            OpenCloseDB.RS(0).Seek("=", Trim(SelectT))
            ' Only a successful match deletes and closes the program; an unknown name just closes
            ' the database again.
            If OpenCloseDB.RS(0).NoMatch = False Then
                OpenCloseDB.RS(0).Delete()
                Xxint = Message2("PC User Removed", "PC User Removed You MUST Restart The Backup Program!")
                CloseProgram()
            End If
            CloseDBX()
        End If
    End Sub

    ''' <summary>
    ''' Hides the admin overlay and reloads the boxes from the database, so the form shows data
    ''' current after any removal.
    ''' </summary>
    Private Sub Button_CloseBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CloseBox.Click
        ListBox1.Hide()
        Label_RemoveBackupList.Hide()
        Button_CloseBox.Hide()
        Label_Blocking.Hide()
        OpenDBX()
        ReadBoxes()
        CloseDBX()
        ResultMessage("No Action Taken - Ready For User Input", 1, 5)
    End Sub

    ''' <summary>
    ''' Tells whether a file exists or can be opened, retrying while a network connection limit
    ''' blocks access. FileInfo.Exists returning true ends the check at once. Otherwise a
    ''' StreamReader open is attempted; success returns True. Any error message that does not start
    ''' with "No more" returns False, so a missing file returns False rather than looping.
    ''' </summary>
    Private Function FileExists(ByVal FileFullPath As String) As Boolean
        ' Paths shorter than two characters after trimming are rejected before any file access.
        If FileFullPath.Trim.Length < 2 Then Return False
        Dim Chk As Long = 0
        Dim Message As String = ""
        Dim Exists As Boolean
        Dim Tip As String = vbLf & vbLf & "If this message appears frequently then you have reached the limit for the number of PCs that can connect to your server." & vbLf & _
        "If the server has XP HOME the limit is 5, if it has XP PROFESSIONAL the limit is 10." & vbLf & _
        "This is a limit imposed by Microsoft and will always generate an error for any program where the connection limit is exceeded!" & vbLf & _
        vbLf & "Please see the Evnenix README file to EASILY OVERCOME THIS PROBLEM." & vbLf
        ' StopK is cleared on entry, so only code that runs during the DoEvents pump below can set
        ' it and stop the retries.
        StopK = False
        While 1 = 1
            Label_LoadError.Hide()
            Message = ""
            Try
                Dim info As New System.IO.FileInfo(FileFullPath)
                If info.Exists Then
                    Return True
                End If
                Dim FileH As New StreamReader(FileFullPath)
                Label_LoadError.Hide()
                Label_LoadError.Refresh()
                Exists = True : Exit While
            Catch e As FileLoadException
                Message = e.Message
            Catch e As Exception
                Message = e.Message
            End Try
            If StopK Then Label_LoadError.Hide() : Return False
            ' Only errors whose message begins "No more" are retried; every other failure hides
            ' the label and returns False immediately.
            If Not Message.StartsWith("No more") Then Label_LoadError.Hide() : Label_LoadError.Refresh() : Return False
            Label_LoadError.BringToFront()
            Label_LoadError.Show()
            Me.Refresh()
            Me.Show()
            Chk += 1
            ' The label shows the error, the advice text and a running attempt count; after three
            ' failed tries it reads "Connection attempts = 3".
            Label_LoadError.Text = Message & "     " & Tip & "     " & vbLf & "Connection attempts = " & CStr(Chk)
            ' DoEvents lets the form repaint and handle clicks between attempts, including any
            ' handler that sets StopK.
            Application.DoEvents()
        End While
        Return Exists
    End Function

    Private Function FolderExists(ByVal FolderPath As String) As Boolean
        Try
            Dim info As New System.IO.DirectoryInfo(FolderPath)
            Return info.Exists
        Catch e As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' For a timestamp from today this returns only its time of day, parsed back through CDate from
    ''' the TimeSpan text. For an earlier or later day it returns the date at midnight. A timestamp
    ''' from today at 14:30 yields a value holding 14:30; one from yesterday yields yesterday's
    ''' date.
    ''' </summary>
    Private Function GetTimeDate(ByVal XDate As DateTime) As DateTime
        If XDate.Date = DateTime.Now.Date Then
            Dim Ts As TimeSpan = XDate.TimeOfDay()
            Return CDate(Ts.ToString)
        Else
            Return XDate.Date
        End If
    End Function

    ''' <summary>
    ''' Returns the last path segment by scanning backward for a backslash. "D:\Data\Work" gives
    ''' "Work". A string without a backslash leaves X at -1, so the whole string comes back.
    ''' </summary>
    Private Function FindOnlyFolder(ByVal Fold As String)
        RemoveSlash(Fold)
        Dim X As Short = Fold.Length - 1
        While X >= 0
            If Fold.Substring(X, 1) = "\" Then Exit While
            X -= 1
        End While
        Return Fold.Substring(X + 1)
    End Function

    ''' <summary>
    ''' Yes/No question with No as the default button, so pressing Enter declines. The status line
    ''' is blanked after the box closes.
    ''' </summary>
    Private Function Message1(ByVal Title As String, ByVal Details As String)
        Dim MyBox As Object
        MyBox = MessageBox.Show(Details, Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        ResultMessage(" ", 1, 4)
        Application.DoEvents()
        Return MyBox
    End Function

    ''' <summary>
    ''' OK-only notice; callers store the result in Xxint but never branch on it.
    ''' </summary>
    Private Function Message2(ByVal Title As String, ByVal Details As String)
        Dim MyBox As Object
        MyBox = MessageBox.Show(Details, Title, MessageBoxButtons.OK)
        ResultMessage(" ", 1, 4)
        Application.DoEvents()
        Return MyBox
    End Function

    ''' <summary>
    ''' Yes/No/Cancel question; Button_Backup_Click aborts on Cancel and carries on without saving
    ''' on No.
    ''' </summary>
    Private Function Message3(ByVal Title As String, ByVal Details As String)
        Dim MyBox As Object
        MyBox = MessageBox.Show(Details, Title, MessageBoxButtons.YesNoCancel)
        ResultMessage(" ", 1, 4)
        Application.DoEvents()
        Return MyBox
    End Function

    ''' <summary>
    ''' Creates the "Windows XP" subkey under HKLM\SOFTWARE that the other registry helpers open.
    ''' Write access to HKLM is required, and no exception is caught here.
    ''' </summary>
    Private Sub AddKey()
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        RegKey.CreateSubKey("Windows XP")
        RegKey.Close()
    End Sub

    ''' <summary>
    ''' Records the working directory, machine name and database folder, and sets Count to 1.
    ''' Returns 1 on success. If the key is absent, OpenSubKey gives Nothing and the resulting
    ''' exception leaves the return value as Nothing.
    ''' </summary>
    Private Function UpdateAllKeys(ByVal DatabaseLoc As String)
        Dim RegKey As Microsoft.Win32.RegistryKey
        Try
            RegKey = Registry.LocalMachine.OpenSubKey("Software\Windows XP", True)
            RegKey.SetValue("InstLocation", Environment.CurrentDirectory)
            RegKey.SetValue("Machine", Environment.MachineName)
            RegKey.SetValue("DataBase", DatabaseLoc)
            RegKey.SetValue("Count", 1)
            UpdateAllKeys = 1
            RegKey.Close()
        Catch
            RegKey?.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the stored DataBase folder, not the process's current directory. A missing value
    ''' falls back to 0, which comes back as the string "0". An exception returns Nothing.
    ''' </summary>
    Private Function ReadCurrentDirectory() As String
        Dim Temp As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        Try
            RegKey = Registry.LocalMachine.OpenSubKey("Software\Windows XP", True)
            Temp = RegKey.GetValue("DataBase", 0)
            RegKey.Close()
            Return Temp
        Catch
            RegKey?.Close()
        End Try
    End Function

    ''' <summary>
    ''' Removes the application's registry subkey; any failure, including a missing key, shows "Not
    ''' Found".
    ''' </summary>
    Private Sub DeleteKey()
        Dim RegKey As Microsoft.Win32.RegistryKey
        Try
            RegKey = Registry.LocalMachine.OpenSubKey("Software", True)
            RegKey.DeleteSubKey("Windows XP", True)
            RegKey.Close()
        Catch
            RegKey?.Close()
            MsgBox("Not Found")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the default identity id from the current user's identities key, returning an empty
    ''' string if the key or value cannot be read.
    ''' </summary>
    Private Function OutlookKey()
        Dim RegKey As Microsoft.Win32.RegistryKey
        Try
            RegKey = Registry.CurrentUser.OpenSubKey("identities\", False)
            Dim Temp As String = RegKey.GetValue("default user id")
            RegKey.Close()
            Return Temp
        Catch
            RegKey?.Close()
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Writes the fixed decimal in Rnumber as the Version value; the function itself returns
    ''' nothing.
    ''' </summary>
    Private Function Register()
        Dim Rnumber As Decimal = 10.888D
        Dim RegKey As Microsoft.Win32.RegistryKey
        Try
            RegKey = Registry.LocalMachine.OpenSubKey("Software\Windows XP", True)
            RegKey.SetValue("Version", Rnumber)
            RegKey.Close()
        Catch
            RegKey.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads a VolumeSerialNumber value from the current user's hive and returns its absolute
    ''' value, or 0 when the value is missing or the read fails.
    ''' </summary>
    Private Function ReadHDSerial()
        Dim RegKey As Microsoft.Win32.RegistryKey
        Try
            RegKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows Media\WMSDK\General", True)
            Dim Value As Integer = RegKey.GetValue("VolumeSerialNumber", 0)
            RegKey.Close()
            Return Math.Abs(Value)
        Catch
            RegKey.Close()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the stored Shell value divided by two. The division produces a Double, so 7 gives
    ''' 3.5. Once SpeedCH has stored "test", the Integer conversion throws and the result is 0.
    ''' </summary>
    Private Function Speed()
        Dim RegKey As Microsoft.Win32.RegistryKey
        Try
            RegKey = Registry.LocalMachine.OpenSubKey("Software\Windows XP", True)
            Dim Temp As Integer = RegKey.GetValue("Shell", 0)
            RegKey.Close()
            Return Temp / 2
        Catch
            RegKey.Close()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Overwrites Shell with text, which makes later Speed calls return 0.
    ''' </summary>
    Private Sub SpeedCH()
        Dim RegKey As Microsoft.Win32.RegistryKey
        Try
            RegKey = Registry.LocalMachine.OpenSubKey("Software\Windows XP", True)
            RegKey.SetValue("Shell", "test")
            RegKey.Close()
        Catch
            RegKey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads saved paths into the boxes and their display labels, then checks the folders.
    ''' DataChangeFlag is cleared because the boxes now match the database.
    ''' </summary>
    Private Sub Button_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Load.Click
        OpenDBX()
        BackOnAferFail()
        ClearSource()
        ReadBoxes()
        Label_LogT.Text = TextBox_Log.Text
        Label_Destination1T.Text = TextBox_Destination1.Text
        Label_Destination2T.Text = TextBox_Destination2.Text
        ' Source labels go through CutString while destination and log labels are copied
        ' unchanged.
        Label_Source1T.Text = CutString(TextBox_Source1.Text)
        Label_Source2T.Text = CutString(TextBox_Source2.Text)
        Label_Source3T.Text = CutString(TextBox_Source3.Text)
        Label_Source4T.Text = CutString(TextBox_Source4.Text)
        Label_Source5T.Text = CutString(TextBox_Source5.Text)
        Label_Source6T.Text = CutString(TextBox_Source6.Text)
        Label_Source7T.Text = CutString(TextBox_Source7.Text)
        Label_Source8T.Text = CutString(TextBox_Source8.Text)
        Label_Source9T.Text = CutString(TextBox_Source9.Text)
        Label_Source10T.Text = CutString(TextBox_Source10.Text)
        Label_Source11T.Text = CutString(TextBox_Source11.Text)
        Label_Source12T.Text = CutString(TextBox_Source12.Text)
        Label_Source13T.Text = CutString(TextBox_Source13.Text)
        Label_Source14T.Text = CutString(TextBox_Source14.Text)
        TestFolders()
        ' The success message appears only when at least one destination is set; otherwise
        ' TestFolders' own output stands.
        If TextBox_Destination1.Text.Trim.Length > 0 Or TextBox_Destination2.Text.Trim.Length > 0 Then
            ResultMessage("Paths Loaded OK", 1, 1)
        End If
        DataChangeFlag = False
        CloseDBX()
    End Sub

    ''' <summary>
    ''' Saves the boxes, then clears and rereads them so the form shows exactly what the database
    ''' now holds.
    ''' </summary>
    Private Sub Button_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Save.Click
        Xxint = Message1("Save Destination & Source Locations", "Do You Want To Save Destination & Source Locations? - Click YES To Begin?")
        ' Only an explicit No cancels; Message1 offers just Yes and No.
        If Xxint = vbNo Then
            ResultMessage("No Action Taken - Ready For User Input", 1, 5)
            Exit Sub
        End If
        OpenDBX()
        SaveBoxes()
        ClearSource()
        ReadBoxes()
        ResultMessage("Changes Saved OK", 1, 1)
        DataChangeFlag = False
        CloseDBX()
    End Sub

    Private Sub Button_Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Test.Click
        TestFolders()
    End Sub

    Private Sub Button_ResetSpecial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ResetSpecial.Click
        Xxint = Message1("Reset Special Folders?", "This Will Restore My Docs, Favourites, Etc To Defaults - Click YES To Begin?")
        If Xxint = vbNo Then
            ResultMessage("No Action Taken - Ready For User Input", 1, 5)
            Exit Sub
        End If
        Reset5Folders()
    End Sub

    ''' <summary>
    ''' Validates destinations, resolves unsaved edits, disables selections, reloads paths from the
    ''' database and runs Backup. It can then force a system shutdown.
    ''' </summary>
    Private Sub Button_Backup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Backup.Click
        CheckBox_lock.Checked = False
        CheckBox_lock.Refresh()
        ' At least one destination check box must be ticked.
        If CheckBox_Destination1ON.Checked = False And CheckBox_Destination2ON.Checked = False Then
            ResultMessage("Destination NOT Selected, No Action Taken - Ready For User Input", 1, 2)
            Exit Sub
        End If
        If TextBox_Destination1.Text.Trim.Length > 0 Then
            ' The first character of the trimmed, upper-cased path is tested, so "c:\backup" and
            ' "C:\Data" are both refused, while a UNC path such as "\\server\share" passes.
            If TextBox_Destination1.Text.Trim.ToUpper.Substring(0, 1) = "C" Then
                Xxint = Message2("Cannot Save To C Drive", "The Destination MUST NOT Be Set To The C Drive!!")
                Exit Sub
            End If
        End If
        If TextBox_Destination2.Text.Trim.Length > 0 Then
            If TextBox_Destination2.Text.Trim.ToUpper.Substring(0, 1) = "C" Then
                Xxint = Message2("Cannot Save To C Drive", "The Destination MUST NOT Be Set To The C Drive!!")
                Exit Sub
            End If
        End If
        If DataChangeFlag = True Then
            Xxint = Message3("Data Changed & Not Saved", "The data in one or more destination or source boxes has changed - Click YES To Save Changes?")
            ' Cancel aborts. No carries on without saving; the ReadBoxes call further down reloads
            ' the stored paths, so the unsaved edits are not used.
            If Xxint = vbCancel Then Exit Sub
            DataChangeFlag = False
            If Xxint = vbYes Then
                OpenDBX()
                SaveBoxes()
                CloseDBX()
            End If
        Else
            Xxint = Message1("Backup Now?", "Are You Ready To Backup Data? - Click YES To Begin?")
            If Xxint = vbNo Then
                ResultMessage("No Action Taken - Ready For User Input", 1, 5)
                Exit Sub
            End If
        End If
        ' Without a licence only destination 1 and source 1 stay selected for the backup.
        If Licence = 0 Then
            CheckBox_Destination2ON.Checked = False
            CheckBox_Source2ON.Checked = False
            CheckBox_Source3ON.Checked = False
            CheckBox_Source4ON.Checked = False
            CheckBox_Source5ON.Checked = False
            CheckBox_Source6ON.Checked = False
            CheckBox_Source7ON.Checked = False
            CheckBox_Source8ON.Checked = False
            CheckBox_Source9ON.Checked = False
            CheckBox_Source10ON.Checked = False
            CheckBox_Source11ON.Checked = False
            CheckBox_Source12ON.Checked = False
            CheckBox_Source13ON.Checked = False
            CheckBox_Source14ON.Checked = False
        End If
        ' All selections are locked while the backup runs; BackOnAferFail is what unlocks them.
        CheckBox_Destination1ON.Enabled = False
        CheckBox_Destination2ON.Enabled = False
        CheckBox_Source1ON.Enabled = False
        CheckBox_Source2ON.Enabled = False
        CheckBox_Source3ON.Enabled = False
        CheckBox_Source4ON.Enabled = False
        CheckBox_Source5ON.Enabled = False
        CheckBox_Source6ON.Enabled = False
        CheckBox_Source7ON.Enabled = False
        CheckBox_Source8ON.Enabled = False
        CheckBox_Source9ON.Enabled = False
        CheckBox_Source10ON.Enabled = False
        CheckBox_Source11ON.Enabled = False
        CheckBox_Source12ON.Enabled = False
        CheckBox_Source13ON.Enabled = False
        CheckBox_Source14ON.Enabled = False
        OpenDBX()
        ' The boxes are refilled from the database just before backing up, so the run uses saved
        ' paths only.
        ReadBoxes()
        OutSlashesAll()
        CloseDBX()
        TestFolders2()
        ClearDates()
        Backup()
        If CheckBox_ShutDown.Checked = True Then
            ' Runs the Windows shutdown command with -s (shut down) and -f (force running
            ' applications to close) once Backup returns.
            Process.Start("ShutDown", "-s -f")
        End If
    End Sub

End Class
