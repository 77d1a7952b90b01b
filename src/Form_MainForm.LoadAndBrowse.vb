' Handles the main form's startup and its folder-picking buttons. On load it hides the follow-up
' controls and reads the stored directory. If CalvaLin.dat is there, it opens the record set,
' counts its records against the licence value in the first record, calls ReadBoxes, and then
' limits or locks the form by licence state. If the file is absent, only the log browse button is
' left active. The log browse and double-click handlers open a chosen CalvaLin.dat, pass its
' folder to UpdateAllKeys and close the program, while the destination and source buttons copy a
' chosen folder into their box and set DataChangeFlag, which Load clears after filling the boxes.
Partial Public Class Form_MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a DBNull into an empty value of the requested kind: "" for StrType (the default), 0
    ''' for IntType and 0.0 for DblType. A value that is not DBNull comes back unchanged, as does a
    ''' DBNull paired with any other enum value. With no As clause the result is Object, so a null
    ''' IntType field yields an Integer 0 and any real field value passes straight through.
    ''' </summary>
    Private Function CheckDBNull(ByVal obj As Object, Optional ByVal ObjectType As enumObjectType = enumObjectType.StrType)
        Dim objReturn = obj
        If ObjectType = enumObjectType.StrType And IsDBNull(obj) Then
            objReturn = ""
        ElseIf ObjectType = enumObjectType.IntType And IsDBNull(obj) Then
            objReturn = 0
        ElseIf ObjectType = enumObjectType.DblType And IsDBNull(obj) Then
            objReturn = 0.0
        End If
        CheckDBNull = objReturn
    End Function
    ''' <summary>
    ''' Controls are hidden and ClearSource runs before anything is read, so the form opens empty.
    ''' StartSub runs before ReadCurrentDirectory is read into TempStr, so any reset it makes for an
    ''' empty or "0" directory has already happened by the time TempStr is set.
    ''' </summary>
    Private Sub Form_MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HideSyncBoxes()

        ' "Follow Up Boxes"
        Label_Blocking.Hide()
        ListBox1.Hide()
        Label_RemoveBackupList.Hide()
        Button_CloseBox.Hide()
        Label_DemoMode.Hide()

        BackColor = Color.FromArgb(219, 237, 254)

        SpecialFlag = False

        ' The log path box starts read-only, and only the missing-file branch below enables it
        ' again.
        TextBox_Log.Enabled = False
        ClearSource()

        StartSub()

        TempStr = ReadCurrentDirectory()
        ' AddSlash makes the directory end in a separator, so "CalvaLin.dat" can be appended
        ' directly to form the full file path.
        TempStr = AddSlash(TempStr)

        If FileExists(TempStr + "CalvaLin.dat") Then
            ' The box shows the folder without its trailing separator, and the Button_Log and
            ' double-click handlers add the separator back before use.
            TextBox_Log.Text = RemoveSlash(TempStr)
            OpenDBX()

            ' Ref is read from the current record only when the record set reports a match.
            ' Otherwise Licence and Users keep their earlier values, the labels are not updated,
            ' and the licence checks further down run on those earlier values.
            If Not (OpenCloseDB.RS(0).NoMatch) Then
                Licence = OpenCloseDB.RS(0).Fields("Ref").Value

                ' MoveFirst rewinds so the loop visits every record. Starting at -1 makes Users
                ' one less than the record count, so 6 records give Users = 5.
                OpenCloseDB.RS(0).MoveFirst()
                Users = -1
                While Not OpenCloseDB.RS(0).EOF
                    Users = Users + 1
                    OpenCloseDB.RS(0).MoveNext()
                End While

                Label_Licence.Text = "User License = " & Licence
                Label_Users.Text = "Total Users = " & Users

                ' Worked example: Licence 10 with 12 records gives Users 11 and FreeUsers -1,
                ' which shows "License?". A Licence of 0 shows "DEMO MODE" whatever the count,
                ' because that test comes first.
                FreeUsers = Licence - Users

                If Licence = 0 Then
                    Label_DemoMode.Show()
                    Label_DemoMode.Text = "DEMO MODE"
                ElseIf FreeUsers < 0 Then
                    Label_DemoMode.Show()
                    Label_DemoMode.Text = "License?"
                End If
            End If

            ReadBoxes()

            ' The ready message appears only when at least one destination box holds non-blank
            ' text after trimming.
            If (TextBox_Destination1.Text.Trim.Length > 0 Or TextBox_Destination2.Text.Trim.Length > 0) Then ResultMessage("Paths Loaded OK - Program Ready For Backup", 1, 1)
        Else
            ' Log File Missing - Either New Installation OR Server Not On-Line
            ClearSource()
            ' With no log file, the log path is unlocked and made editable so a new location can
            ' be entered, and the user is shown why.
            CheckBox_UnlockLog.Checked = True
            CheckBox_lock.Checked = True
            UnLockTextBoxes()
            TextBox_Log.Text = "Only Alter if New Installation or New Server Path!!"
            TextBox_Log.Enabled = True
            ' Tell User Any Errors
            ResultMessage("Log File Missing(CalvaLin.dat)-either New Setup or Server Offline?", 0, 2)
            'Disable User Inputs
            DisableButtons()
            Label_LastBackup.Text = "<-Browse Path"
            Label_LastBackup.ForeColor = Color.Tomato
            Label_LastBackup.TextAlign = ContentAlignment.MiddleLeft
            'Disable User Inputs
            CheckBox_lock.Enabled = False
            CheckBox_ShutDown.Enabled = False
            CheckBox_UnlockLog.Enabled = False
            Button_Log.Enabled = True
            Button_Log.BringToFront()
            ' Exit Sub skips the locking, the DataChangeFlag reset and all licence handling below.
            ' The form stays in this browse-only state until Button_Log or a double-click on the
            ' log box loads a log.
            Exit Sub
        End If

        LockTextBoxes()

        ' The flag is cleared after ReadBoxes, so values loaded from the log do not count as user
        ' edits. Every browse button below sets it back to True.
        DataChangeFlag = False

        ' In demo mode every destination and source switch except Destination1 and Source1 is
        ' unchecked and disabled, so only one pair can be used.
        If Licence = 0 Then
            ResultMessage("DEMO MODE, You Can Only Select 1 Folder To 1 Destination - Register For All Functions", 0, 2)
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
            CheckBox_Destination2ON.Enabled = False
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
            Message2("Workstation to Server Backup DEMO MODE - Please Register", "The Demo Mode is exactly the same as the full version except you can only backup 1 folder to 1 destination and has a time limit of 60 days. Activation is quick and easy, just enter the activation code on 1 PC and all uses will become fully registered. Please register NOW for full operation - WWW.BACKUPVENDOR.EXAMPLE")
            CloseDBX()
        ElseIf FreeUsers < 0 Then
            ResultMessage("TOO MANY PCs, License Exceeded - Either Remove A PC OR Purchase An Extended License", 0, 2)
            DisableButtons()
            Button_Backup.Enabled = False
            CheckBox_lock.Enabled = False
            CheckBox_ShutDown.Enabled = False
            Button_ServerAdmin.Enabled = True
            Button_CloseBox.Enabled = True
        Else
            ' This is the normal licensed path: the database is closed and the load-error label is
            ' hidden. Refresh repaints the label immediately rather than waiting for the next
            ' paint cycle.
            LockTextBoxes()
            CloseDBX()
            ResultMessage("Ready For User Input", 1, 1)

            Label_LoadError.Hide()
            Label_LoadError.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' AddKey is called first, then the stored directory is copied into RegDatabase. A value of ""
    ''' or "0" makes it call UpdateAllKeys with an empty path.
    ''' </summary>
    Private Sub StartSub()
        AddKey()
        TempStr = ReadCurrentDirectory()
        RegDatabase = TempStr
        If TempStr = "0" Or TempStr = "" Then UpdateAllKeys("")
    End Sub
    '********************************************************************************************************************
    '********************************************************************************************************************
    '                                                     Log Files & Source Boxes

    Private Sub Button_Log_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Log.Click
        ' The Try block covers the whole retry loop, so any failure while opening or reading the
        ' log ends with the same single message box.
        Try
            FolderBrowserDialog1.SelectedPath = TextBox_Log.Text
            FolderBrowserDialog1.Description = "Browse to folder where your Log File (CalvaLin.Dat) is located on server"
            FolderBrowserDialog1.ShowNewFolderButton = False

' GoTo returns here whenever the chosen folder lacks CalvaLin.dat. The loop ends only when the
' user cancels the dialog or picks a folder that contains the file.
LabelTryAgain:
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                TextBox_Log.Text = FolderBrowserDialog1.SelectedPath

                TempStr = AddSlash(TextBox_Log.Text)

                If FileExists(TempStr + "CalvaLin.dat") Then
                    ' On success the database and record set 0 are opened, UpdateAllKeys gets the
                    ' separator-terminated folder, and ReadBoxes runs. The program then closes
                    ' after the restart notice, so the new location is picked up by the next Load.
                    OpenCloseDB.OpenDB(TempStr + "CalvaLin.dat")
                    OpenCloseDB.OpenRS(0)
                    UpdateAllKeys(TempStr)
                    ReadBoxes()
                    Xxint = Message2("Log Location Altered", "Log File Location Altered You MUST Restart The Backup Program!")
                    CloseProgram()
                Else
                    ' On a miss, the boxes are cleared, the path box reads "NOT FOUND!!", and the
                    ' dialog prompt is changed before it reopens.
                    ClearAllBoxes()
                    TextBox_Log.Text = "NOT FOUND!!"
                    FolderBrowserDialog1.Description = " TRY AGAIN or CANCEL - Browse to folder where your Log File (CalvaLin.Dat) is located"
                    GoTo LabelTryAgain
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Cannot open Log File (CalvaLin.dat", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' This does the same job as Button_Log but uses whatever path is typed in the box. There is no
    ''' dialog and no retry, so a missing file just clears the boxes and shows "NOT FOUND!!".
    ''' </summary>
    Private Sub TextBox_Log_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Log.DoubleClick
        TempStr = AddSlash(TextBox_Log.Text)
        ' The wait message is shown before the file check, so it stays visible while a slow server
        ' path is opened.
        ResultMessage("Please Wait - This May Take SEVERAL MINUITES! - Please Wait", 0, 5)
        Try
            If FileExists(TempStr + "CalvaLin.dat") Then
                OpenCloseDB.OpenDB(TempStr + "CalvaLin.dat")
                OpenCloseDB.OpenRS(0)
                UpdateAllKeys(TempStr)
                ReadBoxes()
                Xxint = Message2("Log Location Altered", "Log File Location Altered You MUST Restart The Backup Program!")
                CloseProgram()
            Else
                ClearAllBoxes()
                TextBox_Log.Text = "NOT FOUND!!"
            End If
        Catch ex As Exception
            MessageBox.Show("Cannot open Log File (CalvaLin.dat", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    '********************************************************************************************************************
    '                                                     Destinations
    Private Sub Button_Destination1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Destination1.Click
        ' The dialog is preset to the current text, and ShowDialog's result is not checked. Cancel
        ' therefore leaves SelectedPath at the preset, so the box keeps its text, yet
        ' DataChangeFlag is still set.
        FolderBrowserDialog1.SelectedPath = TextBox_Destination1.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Destination1.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    ''' <summary>
    ''' Destination2 follows the same pattern. In demo mode its switch is unchecked and disabled on
    ''' load, but the browse button itself is not touched here.
    ''' </summary>
    Private Sub Button_Destination2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Destination2.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Destination2.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Destination2.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub
    '********************************************************************************************************************
    '********************************************************************************************************************
    '********************************************************************************************************************
    '                                                     Sources
    Private Sub Button_Source1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source1.Click
        ' Each source button from 1 to 14 repeats this pattern with its own text box. Each sets
        ' DataChangeFlag even when the dialog is cancelled.
        FolderBrowserDialog1.SelectedPath = TextBox_Source1.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source1.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    ''' <summary>
    ''' This is Source2's counterpart to the Source1 handler, and the first of the sources whose
    ''' switch demo mode turns off.
    ''' </summary>
    Private Sub Button_Source2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source2.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source2.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source2.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    Private Sub Button_Source3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source3.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source3.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source3.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    Private Sub Button_Source4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source4.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source4.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source4.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    Private Sub Button_Source5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source5.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source5.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source5.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    Private Sub Button_Source6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source6.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source6.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source6.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    Private Sub Button_Source7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source7.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source7.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source7.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    Private Sub Button_Source8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source8.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source8.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source8.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    Private Sub Button_Source9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source9.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source9.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source9.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    Private Sub Button_Source10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source10.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source10.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source10.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    Private Sub Button_Source11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source11.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source11.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source11.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    Private Sub Button_Source12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source12.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source12.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source12.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    Private Sub Button_Source13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source13.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source13.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source13.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

    ''' <summary>
    ''' Source14 is the last source box, and its switch is the last one unchecked and disabled by
    ''' the demo-mode branch in Load.
    ''' </summary>
    Private Sub Button_Source14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Source14.Click
        FolderBrowserDialog1.SelectedPath = TextBox_Source14.Text
        FolderBrowserDialog1.Description = "Browse to folder where your backup should go"
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        TextBox_Source14.Text = FolderBrowserDialog1.SelectedPath
        DataChangeFlag = True
    End Sub

End Class
