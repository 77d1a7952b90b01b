' Saves this machine's folder settings from the form into a database record, and checks which of
' the configured folders exist. SaveBoxes first pads blank path boxes through RemoveNulls. It then
' uses OpenCloseDB.RS(0) to find the record keyed by the machine name, creating one if none is
' found, and copies two destination paths, fourteen source paths, their enable flags, TextBox_Log
' and the shutdown flag into it. RemoveSlash strips a trailing backslash from each path before it
' is compared or stored. TestFolders and TestFolders2 touch no database; they set each path's
' indicator checkbox from FolderExists.
Partial Public Class Form_MainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes every path box, its ON checkbox and the shutdown flag into the record for
    ''' Environment.MachineName, inserting that record first if the seek misses. A stored date is
    ''' cleared for each path whose normalized text differs from the stored value. Any exception
    ''' skips the remaining steps, including the final Update and the "Changes Saved OK" message,
    ''' and shows a message box instead.
    ''' </summary>
    Private Sub SaveBoxes()
        ' Save ALL Folder Text Boxes
        Try
            ResultMessage("Saving Changes To Folder Paths Etc - Please Wait", 1, 5)
            ' Runs before anything is read, so each blank path box holds a single space;
            ' RemoveSlash later trims that space to "", so the field receives an empty string
            ' rather than whitespace.
            RemoveNulls()
            PCName = Environment.MachineName
            ' Is this the First Time we Run ? Does DB have Pathnames ?
            OpenCloseDB.RS(0).Index = "NameIndex"
            OpenCloseDB.RS(0).Seek("=", PCName.Trim())
            ' NoMatch after the seek means this machine has no row yet, so a new one is built and
            ' saved before the shared edit below runs.
            If OpenCloseDB.RS(0).NoMatch Then               ' we need to set up NEW Path Names 
                OpenCloseDB.RS(0).AddNew()
                ' Fills every path field of the new row with a single space before any real value
                ' is set, so fields not overwritten here are not left null when Update runs.
                RemoveAllNulls()
                OpenCloseDB.RS(0).Fields("name").Value = PCName.Trim
                TempStr = Environ("userprofile")
                OpenCloseDB.RS(0).Fields("Server").Value = TextBox_Log.Text
                ' these are not saved in DB - set them to Defaults in Text box then Save to DB 

                Reset5Folders()
                ' Reset5Folders runs before the boxes for sources 10 to 14 are read, so the new
                ' row takes whatever text those five boxes hold after that call, not what they
                ' held on entry.
                TextBox_Source10.Refresh()
                Refresh()

                ' Only Location10 to Location14 get box values here; the other path fields keep
                ' the space from RemoveAllNulls until the Edit block below overwrites them.
                OpenCloseDB.RS(0).Fields("Location10").Value = RemoveSlash(TextBox_Source10.Text.Trim)
                OpenCloseDB.RS(0).Fields("Location11").Value = RemoveSlash(TextBox_Source11.Text.Trim)
                OpenCloseDB.RS(0).Fields("Location12").Value = RemoveSlash(TextBox_Source12.Text.Trim)
                OpenCloseDB.RS(0).Fields("Location13").Value = RemoveSlash(TextBox_Source13.Text.Trim)
                OpenCloseDB.RS(0).Fields("Location14").Value = RemoveSlash(TextBox_Source14.Text.Trim)
                ' Update commits the new row. The Seek that follows puts the recordset back on
                ' that row, so the Edit below changes the record just added.
                OpenCloseDB.RS(0).Update()
                ' The boxes are not reloaded from the blank new record, so the edit below
                ' writes the paths the user typed; every caller reads the boxes back afterwards.
                OpenCloseDB.RS(0).Seek("=", PCName.Trim)
            End If
            ' We need to Update New Path Folder Name
            OpenCloseDB.RS(0).Edit()
            ' The date checks must come before the path fields are assigned further down; once the
            ' new paths are written, every comparison would be equal and no date would ever be
            ' cleared. For example, a stored "C:\Data" with box text "C:\Data\" normalizes to
            ' "C:\Data", which is equal, so Destination1Date is kept; box text "D:\Data" differs,
            ' so the date becomes DBNull.
            If OpenCloseDB.RS(0).Fields("destination1").Value <> RemoveSlash(TextBox_Destination1.Text.Trim) Then OpenCloseDB.RS(0).Fields("Destination1Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("destination2").Value <> RemoveSlash(TextBox_Destination2.Text.Trim) Then OpenCloseDB.RS(0).Fields("Destination2Date").Value = DBNull.Value
            ' The server field is overwritten with the log box text on every save, on top of the
            ' value already set for a new row.
            OpenCloseDB.RS(0).Fields("server").Value = TextBox_Log.Text
            ' If Location changes, reset Date to null
            If OpenCloseDB.RS(0).Fields("Location1").Value <> RemoveSlash(TextBox_Source1.Text.Trim) Then OpenCloseDB.RS(0).Fields("location1Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location2").Value <> RemoveSlash(TextBox_Source2.Text.Trim) Then OpenCloseDB.RS(0).Fields("location2Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location3").Value <> RemoveSlash(TextBox_Source3.Text.Trim) Then OpenCloseDB.RS(0).Fields("location3Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location4").Value <> RemoveSlash(TextBox_Source4.Text.Trim) Then OpenCloseDB.RS(0).Fields("location4Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location5").Value <> RemoveSlash(TextBox_Source5.Text.Trim) Then OpenCloseDB.RS(0).Fields("location5Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location6").Value <> RemoveSlash(TextBox_Source6.Text.Trim) Then OpenCloseDB.RS(0).Fields("location6Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location7").Value <> RemoveSlash(TextBox_Source7.Text.Trim) Then OpenCloseDB.RS(0).Fields("location7Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location8").Value <> RemoveSlash(TextBox_Source8.Text.Trim) Then OpenCloseDB.RS(0).Fields("location8Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location9").Value <> RemoveSlash(TextBox_Source9.Text.Trim) Then OpenCloseDB.RS(0).Fields("location9Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location10").Value <> RemoveSlash(TextBox_Source10.Text.Trim) Then OpenCloseDB.RS(0).Fields("location10Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location11").Value <> RemoveSlash(TextBox_Source11.Text.Trim) Then OpenCloseDB.RS(0).Fields("location11Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location12").Value <> RemoveSlash(TextBox_Source12.Text.Trim) Then OpenCloseDB.RS(0).Fields("location12Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location13").Value <> RemoveSlash(TextBox_Source13.Text.Trim) Then OpenCloseDB.RS(0).Fields("location13Date").Value = DBNull.Value
            If OpenCloseDB.RS(0).Fields("Location14").Value <> RemoveSlash(TextBox_Source14.Text.Trim) Then OpenCloseDB.RS(0).Fields("location14Date").Value = DBNull.Value


            ' The path fields are written only after all date comparisons, each using the same
            ' trimmed, single-backslash-stripped form that was compared.
            OpenCloseDB.RS(0).Fields("Destination1").Value = RemoveSlash(TextBox_Destination1.Text.Trim)
            OpenCloseDB.RS(0).Fields("Destination2").Value = RemoveSlash(TextBox_Destination2.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location1").Value = RemoveSlash(TextBox_Source1.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location2").Value = RemoveSlash(TextBox_Source2.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location3").Value = RemoveSlash(TextBox_Source3.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location4").Value = RemoveSlash(TextBox_Source4.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location5").Value = RemoveSlash(TextBox_Source5.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location6").Value = RemoveSlash(TextBox_Source6.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location7").Value = RemoveSlash(TextBox_Source7.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location8").Value = RemoveSlash(TextBox_Source8.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location9").Value = RemoveSlash(TextBox_Source9.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location10").Value = RemoveSlash(TextBox_Source10.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location11").Value = RemoveSlash(TextBox_Source11.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location12").Value = RemoveSlash(TextBox_Source12.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location13").Value = RemoveSlash(TextBox_Source13.Text.Trim)
            OpenCloseDB.RS(0).Fields("Location14").Value = RemoveSlash(TextBox_Source14.Text.Trim)
            ' Each enable flag is saved as the checkbox's Boolean state, whether or not its path
            ' is empty.
            OpenCloseDB.RS(0).Fields("Destination1ON").Value = CheckBox_Destination1ON.Checked
            OpenCloseDB.RS(0).Fields("Destination2ON").Value = CheckBox_Destination2ON.Checked
            OpenCloseDB.RS(0).Fields("Location1ON").Value = CheckBox_Source1ON.Checked
            OpenCloseDB.RS(0).Fields("Location2ON").Value = CheckBox_Source2ON.Checked
            OpenCloseDB.RS(0).Fields("Location3ON").Value = CheckBox_Source3ON.Checked
            OpenCloseDB.RS(0).Fields("Location4ON").Value = CheckBox_Source4ON.Checked
            OpenCloseDB.RS(0).Fields("Location5ON").Value = CheckBox_Source5ON.Checked
            OpenCloseDB.RS(0).Fields("Location6ON").Value = CheckBox_Source6ON.Checked
            OpenCloseDB.RS(0).Fields("Location7ON").Value = CheckBox_Source7ON.Checked
            OpenCloseDB.RS(0).Fields("Location8ON").Value = CheckBox_Source8ON.Checked
            OpenCloseDB.RS(0).Fields("Location9ON").Value = CheckBox_Source9ON.Checked
            OpenCloseDB.RS(0).Fields("Location10ON").Value = CheckBox_Source10ON.Checked
            OpenCloseDB.RS(0).Fields("Location11ON").Value = CheckBox_Source11ON.Checked
            OpenCloseDB.RS(0).Fields("Location12ON").Value = CheckBox_Source12ON.Checked
            OpenCloseDB.RS(0).Fields("Location13ON").Value = CheckBox_Source13ON.Checked
            OpenCloseDB.RS(0).Fields("Location14ON").Value = CheckBox_Source14ON.Checked
            OpenCloseDB.RS(0).Fields("ShutDown").Value = CheckBox_ShutDown.Checked
            ' A single Update commits every change made since Edit, so an exception on any earlier
            ' line leaves none of these assignments committed by this method.
            OpenCloseDB.RS(0).Update()
            ResultMessage("Changes Saved OK", 1, 2)
        Catch ex As Exception
            ' Any exception from the seek, the field access or either Update ends up here; the
            ' user sees only this fixed message.
            MessageBox.Show("Save Error to Log File (CalvaLin.dat)", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub
    ''' <summary>
    ''' Sets the sixteen path fields of the current record to a single space. It is called only
    ''' between AddNew and the first field assignments in SaveBoxes. It does not call Update; the
    ''' caller commits.
    ''' </summary>
    Private Sub RemoveAllNulls()
        ' use spaces for blank path names. Nulls seem to left over garbage
        Try

            OpenCloseDB.RS(0).Fields("Destination1").Value = " "
            OpenCloseDB.RS(0).Fields("Destination2").Value = " "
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
            Exit Sub
        Catch ex As Exception
            ' The exception is not rethrown, so SaveBoxes goes on to fill and update the record
            ' even if padding failed part way.
            MessageBox.Show("Remove Null Error", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Returns "" for empty or whitespace-only input; otherwise appends one backslash when the text
    ''' does not already end with one. The input is not trimmed, so "C:\a " becomes "C:\a \", while
    ''' "C:\a\" is returned unchanged.
    ''' </summary>
    Private Function AddSlash(ByVal XxZstr As String)
        If XxZstr.Trim.Length = 0 Then Return ""
        If XxZstr.EndsWith("\") = False Then XxZstr = XxZstr & "\"
        Return XxZstr

    End Function
    ''' <summary>
    ''' Returns "" for empty or whitespace-only input; otherwise drops exactly one trailing
    ''' backslash. So "C:\Data\" gives "C:\Data", "C:\" gives "C:" and "D:\x\\" gives "D:\x\". Inner
    ''' whitespace is kept, which is why SaveBoxes trims before calling.
    ''' </summary>
    Private Function RemoveSlash(ByVal XxZstr As String)
        If XxZstr.Trim.Length = 0 Then Return ""
        If XxZstr.EndsWith("\") Then XxZstr = XxZstr.Substring(0, XxZstr.Length - 1)
        Return XxZstr

    End Function
    ''' <summary>
    ''' Replaces the text of any destination or source box that is empty or only whitespace with a
    ''' single space; non-blank text is left as typed. TextBox_Log is not touched.
    ''' </summary>
    Private Sub RemoveNulls()
        If TextBox_Destination1.Text.Trim.Length = 0 Then TextBox_Destination1.Text = " "
        If TextBox_Destination2.Text.Trim.Length = 0 Then TextBox_Destination2.Text = " "
        If TextBox_Source1.Text.Trim.Length = 0 Then TextBox_Source1.Text = " "
        If TextBox_Source2.Text.Trim.Length = 0 Then TextBox_Source2.Text = " "
        If TextBox_Source3.Text.Trim.Length = 0 Then TextBox_Source3.Text = " "
        If TextBox_Source4.Text.Trim.Length = 0 Then TextBox_Source4.Text = " "
        If TextBox_Source5.Text.Trim.Length = 0 Then TextBox_Source5.Text = " "
        If TextBox_Source6.Text.Trim.Length = 0 Then TextBox_Source6.Text = " "
        If TextBox_Source7.Text.Trim.Length = 0 Then TextBox_Source7.Text = " "
        If TextBox_Source8.Text.Trim.Length = 0 Then TextBox_Source8.Text = " "
        If TextBox_Source9.Text.Trim.Length = 0 Then TextBox_Source9.Text = " "
        If TextBox_Source10.Text.Trim.Length = 0 Then TextBox_Source10.Text = " "
        If TextBox_Source11.Text.Trim.Length = 0 Then TextBox_Source11.Text = " "
        If TextBox_Source12.Text.Trim.Length = 0 Then TextBox_Source12.Text = " "
        If TextBox_Source13.Text.Trim.Length = 0 Then TextBox_Source13.Text = " "
        If TextBox_Source14.Text.Trim.Length = 0 Then TextBox_Source14.Text = " "
    End Sub
    ''' <summary>
    ''' Sets the indicator checkbox of all sixteen path rows to the FolderExists result for that
    ''' row's box, regardless of the row's ON flag. It shows a start and an end status message
    ''' around the checks.
    ''' </summary>
    Private Sub TestFolders()


        ResultMessage("Testing Source and Destination Folder Paths - Please Wait", 1, 5)
        ' The box text is passed as-is, without trimming or RemoveSlash, so any leading space or
        ' trailing backslash reaches FolderExists unchanged.
        If FolderExists(TextBox_Destination1.Text) Then CheckBox_Destination1.Checked = True Else CheckBox_Destination1.Checked = False
        If FolderExists(TextBox_Destination2.Text) Then CheckBox_Destination2.Checked = True Else CheckBox_Destination2.Checked = False

        If FolderExists(TextBox_Source1.Text) Then CheckBox_Source1.Checked = True Else CheckBox_Source1.Checked = False
        If FolderExists(TextBox_Source2.Text) Then CheckBox_Source2.Checked = True Else CheckBox_Source2.Checked = False
        If FolderExists(TextBox_Source3.Text) Then CheckBox_Source3.Checked = True Else CheckBox_Source3.Checked = False
        If FolderExists(TextBox_Source4.Text) Then CheckBox_Source4.Checked = True Else CheckBox_Source4.Checked = False
        If FolderExists(TextBox_Source5.Text) Then CheckBox_Source5.Checked = True Else CheckBox_Source5.Checked = False
        If FolderExists(TextBox_Source6.Text) Then CheckBox_Source6.Checked = True Else CheckBox_Source6.Checked = False
        If FolderExists(TextBox_Source7.Text) Then CheckBox_Source7.Checked = True Else CheckBox_Source7.Checked = False
        If FolderExists(TextBox_Source8.Text) Then CheckBox_Source8.Checked = True Else CheckBox_Source8.Checked = False
        If FolderExists(TextBox_Source9.Text) Then CheckBox_Source9.Checked = True Else CheckBox_Source9.Checked = False
        If FolderExists(TextBox_Source10.Text) Then CheckBox_Source10.Checked = True Else CheckBox_Source10.Checked = False
        If FolderExists(TextBox_Source11.Text) Then CheckBox_Source11.Checked = True Else CheckBox_Source11.Checked = False
        If FolderExists(TextBox_Source12.Text) Then CheckBox_Source12.Checked = True Else CheckBox_Source12.Checked = False
        If FolderExists(TextBox_Source13.Text) Then CheckBox_Source13.Checked = True Else CheckBox_Source13.Checked = False
        If FolderExists(TextBox_Source14.Text) Then CheckBox_Source14.Checked = True Else CheckBox_Source14.Checked = False

        ResultMessage("Checking Folder Paths Now Complete", 1, 5)

    End Sub
    ''' <summary>
    ''' Same checks as TestFolders, but only for rows whose ON checkbox is ticked.
    ''' </summary>
    Private Sub TestFolders2()

        ResultMessage("Testing Source and Destination Folder Paths - Please Wait", 1, 5)
        ' A row that is switched off is skipped entirely, so its indicator keeps whatever state it
        ' had before; it is not cleared to False.
        If CheckBox_Destination1ON.Checked Then
            If FolderExists(TextBox_Destination1.Text) Then CheckBox_Destination1.Checked = True Else CheckBox_Destination1.Checked = False
        End If
        If CheckBox_Destination2ON.Checked Then
            If FolderExists(TextBox_Destination2.Text) Then CheckBox_Destination2.Checked = True Else CheckBox_Destination2.Checked = False
        End If
        If CheckBox_Source1ON.Checked Then
            If FolderExists(TextBox_Source1.Text) Then CheckBox_Source1.Checked = True Else CheckBox_Source1.Checked = False
        End If
        If CheckBox_Source2ON.Checked Then
            If FolderExists(TextBox_Source2.Text) Then CheckBox_Source2.Checked = True Else CheckBox_Source2.Checked = False
        End If
        If CheckBox_Source3ON.Checked Then
            If FolderExists(TextBox_Source3.Text) Then CheckBox_Source3.Checked = True Else CheckBox_Source3.Checked = False
        End If
        If CheckBox_Source4ON.Checked Then
            If FolderExists(TextBox_Source4.Text) Then CheckBox_Source4.Checked = True Else CheckBox_Source4.Checked = False
        End If
        If CheckBox_Source5ON.Checked Then
            If FolderExists(TextBox_Source5.Text) Then CheckBox_Source5.Checked = True Else CheckBox_Source5.Checked = False
        End If
        If CheckBox_Source6ON.Checked Then
            If FolderExists(TextBox_Source6.Text) Then CheckBox_Source6.Checked = True Else CheckBox_Source6.Checked = False
        End If
        If CheckBox_Source7ON.Checked Then
            If FolderExists(TextBox_Source7.Text) Then CheckBox_Source7.Checked = True Else CheckBox_Source7.Checked = False
        End If
        If CheckBox_Source8ON.Checked Then
            If FolderExists(TextBox_Source8.Text) Then CheckBox_Source8.Checked = True Else CheckBox_Source8.Checked = False
        End If
        If CheckBox_Source9ON.Checked Then
            If FolderExists(TextBox_Source9.Text) Then CheckBox_Source9.Checked = True Else CheckBox_Source9.Checked = False
        End If
        If CheckBox_Source10ON.Checked Then
            If FolderExists(TextBox_Source10.Text) Then CheckBox_Source10.Checked = True Else CheckBox_Source10.Checked = False
        End If
        If CheckBox_Source11ON.Checked Then
            If FolderExists(TextBox_Source11.Text) Then CheckBox_Source11.Checked = True Else CheckBox_Source11.Checked = False
        End If
        If CheckBox_Source12ON.Checked Then
            If FolderExists(TextBox_Source12.Text) Then CheckBox_Source12.Checked = True Else CheckBox_Source12.Checked = False
        End If
        If CheckBox_Source13ON.Checked Then
            If FolderExists(TextBox_Source13.Text) Then CheckBox_Source13.Checked = True Else CheckBox_Source13.Checked = False
        End If
        If CheckBox_Source14ON.Checked Then
            If FolderExists(TextBox_Source14.Text) Then CheckBox_Source14.Checked = True Else CheckBox_Source14.Checked = False
        End If

        ' This completion message is shown even when every row was skipped because none were
        ' enabled.
        ResultMessage("Checking Folder Paths Now Complete", 1, 5)

    End Sub

End Class
