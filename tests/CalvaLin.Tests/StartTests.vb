''' <summary>
''' The first start, installing the log on a server, and a start with a log.
''' </summary>
Public Class StartTests

    <Fact>
    Sub FirstStartWithoutLogOffersOnlyExitReinstallAndBrowse()
        ' The registry points at an empty folder, so there is no CalvaLin.dat.
        Register(NewFolder())
        Using Form = Started()
            Assert.Equal("Log File Missing(CalvaLin.dat)-either New Setup or Server Offline?", Form.Label_Big.Text)
            ' Names are sorted so the comparison does not depend on the order of the form's
            ' controls.
            Dim Enabled = Form.Controls.OfType(Of Button)().Where(Function(B) B.Enabled).Select(Function(B) B.Name).OrderBy(Function(N) N)
            Assert.Equal({"Button_Exit", "Button_Log", "Button_ReinstallServer"}, Enabled)
        End Using
    End Sub

    <Fact>
    Sub InstallBuildsCalvaLinDatWithPasswordAndServerRow()
        ' Licence 0 and no PC names give a log with only the server row; no ToCompress.dat may be
        ' left behind.
        Dim Folder As String = NewLog(0)
        Assert.True(File.Exists(Path.Combine(Folder, "CalvaLin.dat")))
        Assert.False(File.Exists(Path.Combine(Folder, "ToCompress.dat")))
        Dim Log As New OpenCloseDB
        Log.OpenDB(Folder & "\CalvaLin.dat")
        Log.OpenRS(0)
        Assert.Equal(1, Log.RS(0).RecordCount)
        Assert.Equal("CalvaLin Server", Log.RS(0).Fields("Name").Value)
        Log.CloseRS(0)
        Log.CloseDB()
    End Sub

    <Fact>
    Sub ReinstallOverAnOldLogStartsAnEmptyOne()
        Dim Folder As String = NewLog(5, "OLD-PC")
        ' Makedb over a log holding two rows must leave none, and AddPasword is run again before
        ' opening it.
        Makedb(Folder & "\")
        Dim Log As New OpenCloseDB
        Log.AddPasword(Folder & "\CalvaLin.dat")
        Log.OpenDB(Folder & "\CalvaLin.dat")
        Log.OpenRS(0)
        Assert.Equal(0, Log.RS(0).RecordCount)
        Log.CloseRS(0)
        Log.CloseDB()
    End Sub

    <Fact>
    Sub StartWithLogCountsLicenceAndUsersAndMakesThisPCsRow()
        NewLog(2, "OTHER-PC")
        Using Form = Started()
            Assert.Equal("User License = 2", Form.Label_Licence.Text)
            ' The first start counts 1, since this PC's row is added during it; the second start
            ' counts 2, filling the licence of 2 with Backup still enabled.
            Assert.Equal("Total Users = 1", Form.Label_Users.Text)
            Assert.Equal("Ready For User Input", Form.Label_Big.Text)
            Assert.Equal("", Row(Form, "Destination1"))
        End Using
        Using Form = Started()
            Assert.Equal("Total Users = 2", Form.Label_Users.Text)
            Assert.True(Form.Button_Backup.Enabled)
        End Using
    End Sub

    <Fact>
    Sub SettingsWrittenOrReadBeforeTheirKeyExistsFailQuietly()
        Using Form = NewForm()
            Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("Software\Windows XP", False)
            ' Invoke gives Nothing for a Sub, so a null result with no exception shows both calls
            ' return quietly after the key tree is deleted.
            Assert.Null(Run(Form, "UpdateAllKeys", "S:\Log\"))
            Assert.Null(Run(Form, "ReadCurrentDirectory"))
        End Using
    End Sub

    <Fact>
    Sub MorePCsThanLicenceLocksTheButtonsButServerAdmin()
        ' Two PC rows against a licence of 1 exceed it, so every button but ServerAdmin is locked.
        NewLog(1, "OTHER-PC", Environment.MachineName)
        Using Form = Started()
            Assert.Equal("License?", Form.Label_DemoMode.Text)
            Assert.StartsWith("TOO MANY PCs", Form.Label_Big.Text)
            Assert.False(Form.Button_Backup.Enabled)
            Assert.False(Form.Button_Save.Enabled)
            Assert.True(Form.Button_ServerAdmin.Enabled)
        End Using
    End Sub
End Class
