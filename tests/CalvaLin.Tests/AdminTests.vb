Imports System.Reflection

''' <summary>
''' Server admin, licences, the status line, hover images and the public calls.
''' </summary>
Public Class AdminTests

    ''' <summary>
    ''' Saves "saved" as Source1 in the log and then types "not saved"; the close handler is
    ''' expected to discard the typed text, reload this PC's paths from the log and put back the
    ''' idle status line.
    ''' </summary>
    <Fact>
    Sub ClosingThePCListReloadsThisPCsFolders()
        ' The log holds only the server row at first; Started is relied on to add this PC's row,
        ' so Save has a row to write into.
        NewLog(2)
        Using Form = Started()
            Form.TextBox_Source1.Text = "saved"
            Save(Form)
            Form.TextBox_Source1.Text = "not saved"
            ' Run passes the sender and arguments straight to the private handler, so the click is
            ' simulated without showing the window.
            Run(Form, "Button_CloseBox_Click", Form.Button_CloseBox, EventArgs.Empty)
            Assert.Equal("saved", Form.TextBox_Source1.Text)
            Assert.Equal("No Action Taken - Ready For User Input", Form.Label_Big.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Deletes a PC's row through the form's own recordset between two starts; only the second
    ''' start's count shows the change.
    ''' </summary>
    <Fact>
    Sub APCRemovedFromTheLogIsNoLongerCounted()
        NewLog(5, "OTHER-PC", Environment.MachineName)
        Using Form = Started()
            ' The log has the server row plus two PC rows and shows 2, so the server row is not
            ' counted as a user.
            Assert.Equal("Total Users = 2", Form.Label_Users.Text)
            Run(Form, "OpenDBX")
            ' The row was stored as "OTHER-PC", and the NoMatch check expects this lower-case seek
            ' to find it, so the seek is taken to match regardless of case.
            Db(Form).RS(0).Seek("=", "other-pc")
            Assert.False(Db(Form).RS(0).NoMatch)
            Db(Form).RS(0).Delete()
            ' CloseDBX runs inside the first Using, so the log is closed before the second start
            ' opens it again.
            Run(Form, "CloseDBX")
        End Using
        Using Form = Started()
            Assert.Equal("Total Users = 1", Form.Label_Users.Text)
        End Using
    End Sub

    <Fact>
    Sub AWrongLicenceKeyGivesNoUsers()
        Using Form = NewForm()
            ' Run returns the method's own result, here the user count; both a wrong key and an
            ' empty key must give 0.
            Assert.Equal(0, Run(Form, "Password", "NOT-A-LICENCE-KEY"))
            Assert.Equal(0, Run(Form, "Password", ""))
        End Using
    End Sub

    <Fact>
    Sub StatusMessagesAreColouredAndHiddenAfterFiveSecondsWhereAsked()
        Using Form = NewForm()
            ' With 0, 2 the text stays and the timer is left off; with 1, 1 the text gets an image
            ' and Timer1 is started at 5000 ms.
            Run(Form, "ResultMessage", "kept", 0, 2)
            Assert.False(Form.Timer1.Enabled)
            Run(Form, "ResultMessage", "hidden later", 1, 1)
            Assert.Equal("hidden later", Form.Label_Big.Text)
            Assert.NotNull(Form.Label_Big.Image)
            Assert.True(Form.Timer1.Enabled)
            Assert.Equal(5000, Form.Timer1.Interval)
        End Using
    End Sub

    <Fact>
    Sub HoverAndLeaveSwapEachButtonsImage()
        Using Form = NewForm()
            ' Every private instance method ending in _MouseHover or _MouseLeave is called with a
            ' Nothing sender, so each must cope without one; an exception would surface as a
            ' TargetInvocationException and fail the test.
            Dim Handlers = GetType(Form_MainForm).GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic).
                Where(Function(M) M.Name.EndsWith("_MouseHover") Or M.Name.EndsWith("_MouseLeave"))
            For Each Handler In Handlers
                Handler.Invoke(Form, {Nothing, EventArgs.Empty})
            Next
            ' The assertion re-runs the lazy query; it guards against the loop passing only
            ' because no handler matched.
            Assert.NotEmpty(Handlers)
            Assert.NotNull(Form.Button_Backup.Image)
            Assert.NotNull(Form.Button_Source14.Image)
        End Using
    End Sub

    <Fact>
    Sub DecryptTextGivesBackWhatEncryptTextHid()
        ' EncryptText and DecryptText are Shared, so no form is needed; the round trip must differ
        ' from the plain text and restore it exactly.
        Dim Hidden As String = Form_MainForm.EncryptText("Backup log 123")
        Assert.NotEqual("Backup log 123", Hidden)
        Assert.Equal("Backup log 123", Form_MainForm.DecryptText(Hidden))
    End Sub

    <Fact>
    Sub CopyDirectoryCopiesTheWholeTree()
        ' The "copy" folder is not created beforehand, so CopyDirectory must create the target
        ' itself, including the nested a\b folders.
        Dim From As String = NewFolder(), Target As String = Path.Combine(NewFolder(), "copy")
        Directory.CreateDirectory(Path.Combine(From, "a", "b"))
        File.WriteAllText(Path.Combine(From, "top.txt"), "top")
        File.WriteAllText(Path.Combine(From, "a", "b", "deep.txt"), "deep")
        Using Form = NewForm()
            Form.CopyDirectory(From, Target)
            ' A file that cannot be copied, here one already there, is reported, not passed over.
            Assert.Throws(Of IOException)(Sub() Form.CopyDirectory(From, Target))
        End Using
        ' The checks come after the Using because the copied files stay on disk once the form is
        ' disposed.
        Assert.Equal("top", File.ReadAllText(Path.Combine(Target, "top.txt")))
        Assert.Equal("deep", File.ReadAllText(Path.Combine(Target, "a", "b", "deep.txt")))
    End Sub
End Class
