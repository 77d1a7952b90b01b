' Loads this computer's saved backup settings into the form. It seeks the record for the machine
' name in the first recordset held by OpenCloseDB, then copies that record's on/off flags into the
' checkboxes for two destinations, fourteen sources and the shutdown option. It also shows each
' stored date in its label, formatted by GetTimeDate. When no record matches, SaveBoxes is called
' with the form as it stands and the method then reads again. Any exception along the way ends the
' load and shows a single warning dialog.
Imports System.IO

Partial Public Class Form_MainForm
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

#Region " Definitions "
    ''' <summary>
    ''' Fills the form's controls from the record whose name matches this machine, or creates that
    ''' record first if none is found.
    ''' </summary>
    Private Sub ReadBoxes()
        Try
            ' The machine name is stored in PCName before the seek, so the field holds the current
            ' name whichever branch runs below.
            PCName = Environment.MachineName
            ' Seek searches through the recordset's current index, so NameIndex must be chosen
            ' before the call. The "=" argument asks for an exact match on the trimmed machine
            ' name.
            OpenCloseDB.RS(0).Index = "NameIndex"
            OpenCloseDB.RS(0).Seek("=", PCName.Trim)
            ' NoMatch is True after a failed Seek, so this branch runs only when a record for this
            ' machine exists and is now current.
            If OpenCloseDB.RS(0).NoMatch <> True Then

                ' The progress message is shown before any control is changed.
                Call ResultMessage("Loading Backup Folders List - Please Wait", 1, 5)
                ' OutSlashesAll runs before any field is copied into a control.
                Call OutSlashesAll()

                ' Each flag is assigned straight to Checked without a null check. A Null field
                ' cannot convert to Boolean, so it throws, jumps to the Catch and leaves the later
                ' checkboxes and labels unchanged.
                CheckBox_Destination1ON.Checked = OpenCloseDB.RS(0).Fields("Destination1ON").Value
                CheckBox_Destination2ON.Checked = OpenCloseDB.RS(0).Fields("Destination2ON").Value
                CheckBox_Source1ON.Checked = OpenCloseDB.RS(0).Fields("Location1ON").Value
                CheckBox_Source2ON.Checked = OpenCloseDB.RS(0).Fields("Location2ON").Value
                CheckBox_Source3ON.Checked = OpenCloseDB.RS(0).Fields("Location3ON").Value
                CheckBox_Source4ON.Checked = OpenCloseDB.RS(0).Fields("Location4ON").Value
                CheckBox_Source5ON.Checked = OpenCloseDB.RS(0).Fields("Location5ON").Value
                CheckBox_Source6ON.Checked = OpenCloseDB.RS(0).Fields("Location6ON").Value
                CheckBox_Source7ON.Checked = OpenCloseDB.RS(0).Fields("Location7ON").Value
                CheckBox_Source8ON.Checked = OpenCloseDB.RS(0).Fields("Location8ON").Value
                CheckBox_Source9ON.Checked = OpenCloseDB.RS(0).Fields("Location9ON").Value
                CheckBox_Source10ON.Checked = OpenCloseDB.RS(0).Fields("Location10ON").Value
                CheckBox_Source11ON.Checked = OpenCloseDB.RS(0).Fields("Location11ON").Value
                CheckBox_Source12ON.Checked = OpenCloseDB.RS(0).Fields("Location12ON").Value
                CheckBox_Source13ON.Checked = OpenCloseDB.RS(0).Fields("Location13ON").Value
                CheckBox_Source14ON.Checked = OpenCloseDB.RS(0).Fields("Location14ON").Value

                CheckBox_ShutDown.Checked = OpenCloseDB.RS(0).Fields("ShutDown").Value

                ' Only fields that are not Null are written here. A Null date leaves its label's
                ' current text in place for this pass.
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Destination1Date").Value) Then Label_Destination1Date.Text = OpenCloseDB.RS(0).Fields("Destination1Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Destination2Date").Value) Then Label_Destination2Date.Text = OpenCloseDB.RS(0).Fields("Destination2Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location1Date").Value) Then Label_Source1Date.Text = OpenCloseDB.RS(0).Fields("Location1Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location2Date").Value) Then Label_Source2Date.Text = OpenCloseDB.RS(0).Fields("Location2Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location3Date").Value) Then Label_Source3Date.Text = OpenCloseDB.RS(0).Fields("Location3Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location4Date").Value) Then Label_Source4Date.Text = OpenCloseDB.RS(0).Fields("Location4Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location5Date").Value) Then Label_Source5Date.Text = OpenCloseDB.RS(0).Fields("Location5Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location6Date").Value) Then Label_Source6Date.Text = OpenCloseDB.RS(0).Fields("Location6Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location7Date").Value) Then Label_Source7Date.Text = OpenCloseDB.RS(0).Fields("Location7Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location8Date").Value) Then Label_Source8Date.Text = OpenCloseDB.RS(0).Fields("Location8Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location9Date").Value) Then Label_Source9Date.Text = OpenCloseDB.RS(0).Fields("Location9Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location10Date").Value) Then Label_Source10Date.Text = OpenCloseDB.RS(0).Fields("Location10Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location11Date").Value) Then Label_Source11Date.Text = OpenCloseDB.RS(0).Fields("Location11Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location12Date").Value) Then Label_Source12Date.Text = OpenCloseDB.RS(0).Fields("Location12Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location13Date").Value) Then Label_Source13Date.Text = OpenCloseDB.RS(0).Fields("Location13Date").Value
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location14Date").Value) Then Label_Source14Date.Text = OpenCloseDB.RS(0).Fields("Location14Date").Value

                ' Each date label is set again, this time as the CDate value formatted by
                ' GetTimeDate. A Null date sets a single space, so the label is cleared rather
                ' than left with older text. If a stored value cannot be converted by CDate, the
                ' call throws and control goes to the Catch.
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Destination1Date").Value) Then Label_Destination1Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Destination1Date").Value)) Else Label_Destination1Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Destination2Date").Value) Then Label_Destination2Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Destination2Date").Value)) Else Label_Destination2Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location1Date").Value) Then Label_Source1Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location1Date").Value)) Else Label_Source1Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location2Date").Value) Then Label_Source2Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location2Date").Value)) Else Label_Source2Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location3Date").Value) Then Label_Source3Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location3Date").Value)) Else Label_Source3Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location4Date").Value) Then Label_Source4Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location4Date").Value)) Else Label_Source4Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location5Date").Value) Then Label_Source5Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location5Date").Value)) Else Label_Source5Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location6Date").Value) Then Label_Source6Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location6Date").Value)) Else Label_Source6Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location7Date").Value) Then Label_Source7Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location7Date").Value)) Else Label_Source7Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location8Date").Value) Then Label_Source8Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location8Date").Value)) Else Label_Source8Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location9Date").Value) Then Label_Source9Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location9Date").Value)) Else Label_Source9Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location10Date").Value) Then Label_Source10Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location10Date").Value)) Else Label_Source10Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location11Date").Value) Then Label_Source11Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location11Date").Value)) Else Label_Source11Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location12Date").Value) Then Label_Source12Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location12Date").Value)) Else Label_Source12Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location13Date").Value) Then Label_Source13Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location13Date").Value)) Else Label_Source13Date.Text = " "
                If Not IsDBNull(OpenCloseDB.RS(0).Fields("Location14Date").Value) Then Label_Source14Date.Text = GetTimeDate(CDate(OpenCloseDB.RS(0).Fields("Location14Date").Value)) Else Label_Source14Date.Text = " "

            Else
                ' When no record matches this machine, the user is told that loading failed before
                ' a record is created.
                Call ResultMessage("Cannot Load FoldersList - If You Have NOT Setup Yet Press SAVE Then Enter Data", 0, 2)
                ' SaveBoxes is called with whatever the form currently shows. The recursive
                ' ReadBoxes call that follows then loads the controls from the record just
                ' written.
                Call SaveBoxes()
                Call ReadBoxes()
                ' This message appears only after the nested ReadBoxes call returns, so it follows
                ' that call's own loading message.
                Call ResultMessage("New PC Created On The Server - You May Now Setup Folders To Backup", 0, 1)
            End If
        Catch ex As Exception
            ' Every exception from the seek, the field reads, the conversions or the nested save
            ' and read shows this same warning. The exception's details are not displayed, and the
            ' controls keep whatever values were set before the failure.
            MessageBox.Show("Cannot open Log File (CalvaLin.dat)", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region

End Class
