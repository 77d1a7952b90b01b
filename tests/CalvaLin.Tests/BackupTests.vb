''' <summary>
''' The backup of each ticked source into each ticked destination.
''' </summary>
Public Class BackupTests

    ''' <summary>
    ''' Ticks the paths ON and does what Button_Backup_Click does once YES saves the changes.
    ''' </summary>
    Private Sub SaveAndBackup(ByVal Form As Form_MainForm, ByVal Destinations() As String, ByVal Sources() As String)
        ' Only two destination boxes exist, so more than two destinations would index past Boxes
        ' and throw.
        Dim Boxes = {Form.TextBox_Destination1, Form.TextBox_Destination2}
        For I As Integer = 0 To Destinations.Length - 1
            Boxes(I).Text = Destinations(I)
        Next
        Dim Ons = {Form.CheckBox_Destination1ON, Form.CheckBox_Destination2ON}
        For I As Integer = 0 To Destinations.Length - 1
            Ons(I).Checked = True
        Next
        For I As Integer = 0 To Sources.Length - 1
            ' Sources are found by control name on the form, so TextBox_SourceN and
            ' CheckBox_SourceNON must be direct children of it; a name not found gives Nothing and
            ' the .Text access throws.
            CType(Form.Controls("TextBox_Source" & (I + 1)), TextBox).Text = Sources(I)
            CType(Form.Controls("CheckBox_Source" & (I + 1) & "ON"), CheckBox).Checked = True
        Next
        ' Save writes the ticked paths to this PC's row first; ReadBoxes and OutSlashesAll then
        ' run inside one OpenDBX/CloseDBX pair, and TestFolders2, ClearDates and Backup run after
        ' it, in that order.
        Save(Form)
        Run(Form, "OpenDBX")
        Run(Form, "ReadBoxes")
        Run(Form, "OutSlashesAll")
        Run(Form, "CloseDBX")
        Run(Form, "TestFolders2")
        Run(Form, "ClearDates")
        Run(Form, "Backup")
    End Sub

    Private Function Source(ByVal Name As String) As String
        ' Inside the function its name is the return variable, so the new folder's path is reused
        ' to place file.txt holding Name and sub\deep.txt holding "deep " & Name, letting each
        ' copy be checked by content.
        Source = NewFolder(Name)
        File.WriteAllText(Path.Combine(Source, "file.txt"), Name)
        Directory.CreateDirectory(Path.Combine(Source, "sub"))
        File.WriteAllText(Path.Combine(Source, "sub", "deep.txt"), "deep " & Name)
    End Function

    <Fact>
    Sub BackupCopiesEachSourceIntoEachDestinationAndLogsTheDates()
        NewLog(2)
        Dim One As String = Source("one"), Two As String = Source("two")
        Dim Dest1 As String = NewFolder(), Dest2 As String = NewFolder()
        ' Dest1 already holds one\file.txt with "old"; the loop below expects it overwritten with
        ' "one".
        Directory.CreateDirectory(Path.Combine(Dest1, "one"))
        File.WriteAllText(Path.Combine(Dest1, "one", "file.txt"), "old")
        Using Form = Started()
            SaveAndBackup(Form, {Dest1, Dest2}, {One, Two})
            Assert.Equal("Backup Now Complete - No Errors Were Detected", Form.Label_Big.Text)
            For Each Dest In {Dest1, Dest2}
                For Each Name In {"one", "two"}
                    Assert.Equal(Name, File.ReadAllText(Path.Combine(Dest, Name, "file.txt")))
                    Assert.Equal("deep " & Name, File.ReadAllText(Path.Combine(Dest, Name, "sub", "deep.txt")))
                Next
            Next
            ' Both ticked destinations and both ticked sources get a date in the log, while
            ' Location3, which has no source, stays DBNull.
            Assert.Equal("OK", Form.Label_Source2Date.Text)
            Assert.Equal("OK", Form.Label_Destination2Date.Text)
            For Each Name In {"Destination1Date", "Destination2Date", "Location1Date", "Location2Date"}
                Assert.IsType(Of Date)(Row(Form, Name))
            Next
            Assert.Equal(DBNull.Value, Row(Form, "Location3Date"))
        End Using
    End Sub

    <Fact>
    Sub AMissingSourceIsASourceErrorAndTheOthersAreStillCopied()
        NewLog(2)
        ' The "gone" folder is never created, so source 1 fails the folder test while source 2
        ' still copies.
        Dim One As String = Source("one"), Gone As String = Path.Combine(NewFolder(), "gone")
        Dim Dest As String = NewFolder()
        Using Form = Started()
            SaveAndBackup(Form, {Dest}, {Gone, One})
            Assert.Equal("SOURCE ERROR", Form.Label_Source1Date.Text)
            Assert.Equal("OK", Form.Label_Source2Date.Text)
            Assert.Equal("OK", Form.Label_Destination1Date.Text)
            Assert.Equal("Backup NOT Complete - There Were Errors!!", Form.Label_Big.Text)
            Assert.True(File.Exists(Path.Combine(Dest, "one", "file.txt")))
            ' Only the failed source misses its date; the destination still gets "OK" because
            ' source 2 reached it.
            Assert.Equal(DBNull.Value, Row(Form, "Location1Date"))
            Assert.IsType(Of Date)(Row(Form, "Location2Date"))
        End Using
    End Sub

    <Fact>
    Sub AFailedCopyMarksTheDestinationErrorWithoutItsDate()
        NewLog(2)
        Dim One As String = Source("one"), Two As String = Source("two")
        Dim Dest As String = NewFolder()
        ' A file named "one" sits where source one's folder must be made, so that copy fails while
        ' source two, copied next, still lands in Dest.
        File.WriteAllText(Path.Combine(Dest, "one"), "a file where the folder should go")
        Using Form = Started()
            SaveAndBackup(Form, {Dest}, {One, Two})
            Assert.Equal("Backup ERROR", Form.Label_Source1Date.Text)
            Assert.Equal("OK", Form.Label_Source2Date.Text)
            Assert.Equal("ERROR", Form.Label_Destination1Date.Text)
            Assert.Equal("Backup NOT Complete - There Were Errors!!", Form.Label_Big.Text)
            Assert.True(File.Exists(Path.Combine(Dest, "two", "sub", "deep.txt")))
            ' The failed copy leaves Destination1Date DBNull even though the other source reached
            ' that destination.
            Assert.Equal(DBNull.Value, Row(Form, "Destination1Date"))
        End Using
    End Sub

    <Fact>
    Sub ALogThatCannotTakeTheDatesEndsTheRunWithAnErrorAndFreesTheSwitches()
        Dim Log As String = Path.Combine(NewLog(2), "CalvaLin.dat")
        Dim One As String = Source("one"), Dest As String = NewFolder()
        Using Form = Started()
            ' Done after Started, so the start reads the original log; the Replace retypes
            ' Location1Date as xs:int in the stored schema, so writing a date there later fails.
            File.WriteAllText(Log, File.ReadAllText(Log).Replace("""Location1Date"" type=""xs:dateTime""", """Location1Date"" type=""xs:int"""))
            ' Disabled beforehand so the final check shows the run turns the switch back on even
            ' when it ends on the log error.
            Form.CheckBox_Source1ON.Enabled = False
            SaveAndBackup(Form, {Dest}, {One})
            ' The file copy itself succeeds; only recording its date fails.
            Assert.True(File.Exists(Path.Combine(Dest, "one", "file.txt")))
            Assert.StartsWith("Backup NOT Complete - There Were Errors!!", Form.Label_Big.Text)
            Assert.True(Form.CheckBox_Source1ON.Enabled)
        End Using
    End Sub

    <Fact>
    Sub BackupWithNoDestinationOnTakesNoAction()
        NewLog(2)
        Using Form = Started()
            ' With no destination ticked the click handler only reports this message and takes no
            ' action.
            Run(Form, "Button_Backup_Click", Form.Button_Backup, EventArgs.Empty)
            Assert.Equal("Destination NOT Selected, No Action Taken - Ready For User Input", Form.Label_Big.Text)
        End Using
    End Sub
End Class
