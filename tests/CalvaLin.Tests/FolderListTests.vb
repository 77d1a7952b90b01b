''' <summary>
''' Finding the log elsewhere, editing, saving, loading, testing and resetting the
''' folder list.
''' </summary>
Public Class FolderListTests

    <Fact>
    Sub LogInAnotherFolderIsUsedFromTheNextStartAndAMissingOneIsNotFound()
        ' Other already holds this PC's row; the second NewLog points the registry elsewhere, so
        ' the first start uses that log instead.
        Dim Other As String = NewLog(2, Environment.MachineName)
        NewLog(2)
        Using Form = Started()
            ' A fresh folder holds no CalvaLin.dat, so the double-click must report NOT FOUND and
            ' leave the path boxes, Source10 included, empty.
            Form.TextBox_Log.Text = NewFolder()
            Run(Form, "TextBox_Log_DoubleClick", Form.TextBox_Log, EventArgs.Empty)
            Assert.Equal("NOT FOUND!!", Form.TextBox_Log.Text)
            Assert.Equal("", Form.TextBox_Source10.Text)
            ' The trailing backslash matches the form Register passes; the next start shows the
            ' folder without it.
            Run(Form, "UpdateAllKeys", Other & "\")
        End Using
        Using Form = Started()
            Assert.Equal(Other, Form.TextBox_Log.Text)
            ' Counts 1 because Other's only PC row is this PC's.
            Assert.Equal("Total Users = 1", Form.Label_Users.Text)
        End Using
    End Sub

    <Fact>
    Sub LockShowsPathsCutAt54AndUnlockFreesTheLogBox()
        NewLog(2)
        Using Form = Started()
            Form.CheckBox_lock.Checked = True
            Assert.True(Form.CheckBox_UnlockLog.Enabled)
            Form.CheckBox_UnlockLog.Checked = True
            Assert.True(Form.TextBox_Log.Enabled)
            ' After unlocking, a path longer than 54 characters shows as its first 54 plus "~": 60
            ' a's become 54 a's and "~", while 53 b's are shown whole.
            Form.TextBox_Source1.Text = New String("a"c, 60)
            Form.TextBox_Source2.Text = New String("b"c, 53)
            Form.CheckBox_lock.Checked = False
            Assert.False(Form.CheckBox_UnlockLog.Enabled)
            Assert.Equal(New String("a"c, 54) & "~", Form.Label_Source1T.Text)
            Assert.Equal(New String("b"c, 53), Form.Label_Source2T.Text)
        End Using
    End Sub

    <Fact>
    Sub TypingAnyPathMarksTheDataChanged()
        NewLog(2)
        Using Form = Started()
            For Each Box In {Form.TextBox_Destination1, Form.TextBox_Destination2, Form.TextBox_Source14}
                ' The flag is cleared before each box so each assertion checks that box's change
                ' alone; Box.Name tells which box failed.
                SetField(Form, "DataChangeFlag", False)
                Box.Text = "typed"
                Assert.True(CBool(Field(Form, "DataChangeFlag")), Box.Name)
            Next
        End Using
    End Sub

    <Fact>
    Sub SaveStoresTrimmedPathsSwitchesAndShutDownForTheNextStart()
        NewLog(2)
        Dim Dest As String = NewFolder()
        Using Form = Started()
            ' The spaces and trailing backslash must be dropped, so Destination1 is stored as
            ' plain Dest.
            Form.TextBox_Destination1.Text = "  " & Dest & "\  "
            Form.TextBox_Source1.Text = Dest & "\src"
            Form.CheckBox_Destination1ON.Checked = True
            Form.CheckBox_Source1ON.Checked = True
            Form.CheckBox_ShutDown.Checked = True
            Save(Form)
            Assert.Equal(Dest, Row(Form, "Destination1"))
        End Using
        Using Form = Started()
            Assert.Equal(Dest, Form.TextBox_Destination1.Text)
            Assert.Equal(Dest & "\src", Form.TextBox_Source1.Text)
            Assert.True(Form.CheckBox_Destination1ON.Checked)
            Assert.True(Form.CheckBox_Source1ON.Checked)
            ' Source2ON was never ticked, so it must stay off after the reload.
            Assert.False(Form.CheckBox_Source2ON.Checked)
            Assert.True(Form.CheckBox_ShutDown.Checked)
        End Using
    End Sub

    <Fact>
    Sub PathsTypedWhileThisPCHasNoRowAreSavedInItsNewRow()
        NewLog(2)
        Using Form = Started()
            ' Repoints the registry, after the form has started, at a fresh log with only the
            ' server row; Save is then expected to create this PC's row holding the typed paths.
            NewLog(2)
            Form.TextBox_Destination1.Text = "D:\Backup"
            Form.TextBox_Source1.Text = "S:\Work"
            Save(Form)
            Assert.Equal("D:\Backup", Row(Form, "Destination1"))
            Assert.Equal("S:\Work", Row(Form, "Location1"))
        End Using
    End Sub

    <Fact>
    Sub SavingAChangedPathClearsOnlyItsDate()
        NewLog(2)
        Using Form = Started()
            Form.TextBox_Source1.Text = "one"
            Form.TextBox_Source2.Text = "two"
            Save(Form)
            Run(Form, "OpenDBX")
            ' Both dates are set directly in the log so the later Save can be checked against
            ' them.
            With Db(Form).RS(0)
                .Seek("=", Environment.MachineName)
                .Edit()
                .Fields("Location1Date").Value = Date.Now
                .Fields("Location2Date").Value = Date.Now
                .Update()
            End With
            Run(Form, "CloseDBX")
            Form.TextBox_Source1.Text = "moved"
            ' Only Source1 changed, so only Location1Date must be cleared, while Location2Date
            ' keeps its date.
            Save(Form)
            Assert.Equal(DBNull.Value, Row(Form, "Location1Date"))
            Assert.IsType(Of Date)(Row(Form, "Location2Date"))
        End Using
    End Sub

    <Fact>
    Sub LoadTicksTheFoldersThatExistAndTestOnlyTicks()
        NewLog(2)
        Dim Here As String = NewFolder()
        Using Form = Started()
            Form.TextBox_Destination1.Text = Here
            Form.TextBox_Source1.Text = Here
            Form.TextBox_Source2.Text = Path.Combine(Here, "missing")
            Save(Form)
            ' Clearing the box shows that Load reads the path back from the log rather than
            ' keeping the box's text.
            Form.TextBox_Source1.Text = ""
            Run(Form, "Button_Load_Click", Form.Button_Load, EventArgs.Empty)
            Assert.Equal("Paths Loaded OK", Form.Label_Big.Text)
            Assert.Equal(Here, Form.TextBox_Source1.Text)
            ' Load ticks the plain checkboxes, not the ON switches, for each saved folder that
            ' exists: Here exists, Here\missing does not yet.
            Assert.True(Form.CheckBox_Destination1.Checked)
            Assert.True(Form.CheckBox_Source1.Checked)
            Assert.False(Form.CheckBox_Source2.Checked)
            Directory.CreateDirectory(Path.Combine(Here, "missing"))
            Form.TextBox_Source3.Text = Path.Combine(Here, "unsaved")
            ' Test re-checks the folders after "missing" is made: Source2 is now ticked, Source3
            ' is not because "unsaved" does not exist, and its unsaved text is kept.
            Run(Form, "Button_Test_Click", Form.Button_Test, EventArgs.Empty)
            Assert.True(Form.CheckBox_Source2.Checked)
            Assert.False(Form.CheckBox_Source3.Checked)
            Assert.Equal(Path.Combine(Here, "unsaved"), Form.TextBox_Source3.Text)
        End Using
    End Sub

    <Fact>
    Sub ResetSpecialFoldersFillsSources10To14FromTheUserProfile()
        NewLog(2)
        Dim Profile As String = Environment.GetEnvironmentVariable("userprofile")
        ' The real userprofile is put back in Finally so later tests see it even if an assertion
        ' fails.
        Environment.SetEnvironmentVariable("userprofile", "P:\Users\Me")
        Try
            Using Form = Started()
                SetField(Form, "DataChangeFlag", False)
                Run(Form, "Reset5Folders")
                Assert.Equal("P:\Users\Me\My Documents", Form.TextBox_Source10.Text)
                Assert.Equal("P:\Users\Me\Favorites", Form.TextBox_Source11.Text)
                Assert.Equal("P:\Users\Me\Local Settings\Application Data\Microsoft\Outlook", Form.TextBox_Source12.Text)
                ' Source13 keeps its trailing backslash, unlike the other four.
                Assert.Equal("P:\Users\Me\Local Settings\Application Data\Identities\", Form.TextBox_Source13.Text)
                Assert.Equal("P:\Users\Me\Application Data\Microsoft\Address Book", Form.TextBox_Source14.Text)
                ' The flag was cleared before the reset, so Reset5Folders alone must have set it.
                Assert.True(CBool(Field(Form, "DataChangeFlag")))
            End Using
        Finally
            Environment.SetEnvironmentVariable("userprofile", Profile)
        End Try
    End Sub
End Class
