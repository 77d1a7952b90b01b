Imports DAO
Imports ADODB
Imports System
Imports Microsoft.Win32

Imports System.Security.AccessControl
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.IO.IsolatedStorage
Imports JRO
Imports System.Windows.Forms
Imports System.Diagnostics.FileVersionInfo
Imports Microsoft.VisualBasic

Partial Public Class Form_MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every file of Source into Target, then recurses into each subfolder, so the whole
    ''' tree is rebuilt below Target. Target is created only when Source holds at least one file,
    ''' while each subfolder is created before the recursive call, so empty folders still appear.
    ''' FileInfo.CopyTo without an overwrite flag throws IOException when a file of that name
    ''' already exists, and that ends the whole copy. Example: Source with a.txt and sub\b.txt gives
    ''' Target\a.txt, then Target\sub, then Target\sub\b.txt.
    ''' </summary>
    Public Sub CopyDirectory(ByVal Source As String, ByVal Target As String)

        Dim SourcePath As New DirectoryInfo(Source)
        Dim file As FileInfo
        Dim dir As DirectoryInfo
        Dim SubTarget As String

        For Each file In SourcePath.GetFiles

            If Not System.IO.Directory.Exists(Target) Then
                System.IO.Directory.CreateDirectory(Target)
            End If

            file.CopyTo(System.IO.Path.Combine(Target, file.Name))
            ' Lets the form repaint and handle input between files, so a long copy does not freeze
            ' the window. It also means other event handlers can run in the middle of the copy.
            Application.DoEvents()
        Next file

        For Each dir In SourcePath.GetDirectories
            SubTarget = System.IO.Path.Combine(Target, dir.Name)

            ' Created here, before recursing, because the recursive call creates its Target only
            ' when the subfolder has files.
            System.IO.Directory.CreateDirectory(SubTarget)

            CopyDirectory(dir.FullName, SubTarget)
        Next dir
    End Sub
    ''' <summary>
    ''' Every change to the log path, typed or set in code, shows the new text in the yellow banner
    ''' for five seconds. It also marks the form as changed, so Button_Exit_Click asks before
    ''' discarding it.
    ''' </summary>
    Private Sub TextBox_Log_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Log.TextChanged
        ResultMessage(TextBox_Log.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    ''' <summary>
    ''' A click shows the same text in the blue banner. It also sets DataChangeFlag although nothing
    ''' was edited, so clicking a box is enough to make exit warn about unsaved data.
    ''' </summary>
    Private Sub TextBox_Log_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Log.Click
        ResultMessage(TextBox_Log.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    ''' <summary>
    ''' The destination and source boxes below follow the same pairing: TextChanged passes colour 4,
    ''' Click passes colour 3, and both pass Length 1.
    ''' </summary>
    Private Sub TextBox_Destination1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Destination1.TextChanged
        ResultMessage(TextBox_Destination1.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Destination1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Destination1.Click
        ResultMessage(TextBox_Destination1.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Destination2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Destination2.TextChanged
        ResultMessage(TextBox_Destination2.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Destination2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Destination2.Click
        ResultMessage(TextBox_Destination2.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source1.TextChanged
        ResultMessage(TextBox_Source1.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source1.Click
        ResultMessage(TextBox_Source1.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source2.TextChanged
        ResultMessage(TextBox_Source2.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source2.Click
        ResultMessage(TextBox_Source2.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source3.TextChanged
        ResultMessage(TextBox_Source3.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source3.Click
        ResultMessage(TextBox_Source3.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source4.TextChanged
        ResultMessage(TextBox_Source4.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source4.Click
        ResultMessage(TextBox_Source4.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source5.TextChanged
        ResultMessage(TextBox_Source5.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source5.Click
        ResultMessage(TextBox_Source5.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source6.TextChanged
        ResultMessage(TextBox_Source6.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source6.Click
        ResultMessage(TextBox_Source6.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source7.TextChanged
        ResultMessage(TextBox_Source7.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source7.Click
        ResultMessage(TextBox_Source7.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source8.TextChanged
        ResultMessage(TextBox_Source8.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source8.Click
        ResultMessage(TextBox_Source8.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source9.TextChanged
        ResultMessage(TextBox_Source9.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source9.Click
        ResultMessage(TextBox_Source9.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source10.TextChanged
        ResultMessage(TextBox_Source10.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source10.Click
        ResultMessage(TextBox_Source10.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source11.TextChanged
        ResultMessage(TextBox_Source11.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Source11.Click
        ResultMessage(TextBox_Source11.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source12_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_Source12.TextChanged
        ResultMessage(TextBox_Source12.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source12_Click(sender As System.Object, e As System.EventArgs) Handles TextBox_Source12.Click
        ResultMessage(TextBox_Source12.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source13_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_Source13.TextChanged
        ResultMessage(TextBox_Source13.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source13_Click(sender As System.Object, e As System.EventArgs) Handles TextBox_Source13.Click
        ResultMessage(TextBox_Source13.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source14_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_Source14.TextChanged
        ResultMessage(TextBox_Source14.Text, 1, 4)
        DataChangeFlag = True
    End Sub

    Private Sub TextBox_Source14_Click(sender As System.Object, e As System.EventArgs) Handles TextBox_Source14.Click
        ResultMessage(TextBox_Source14.Text, 1, 3)
        DataChangeFlag = True
    End Sub

    ''' <summary>
    ''' Shows TheMessage in the Label_Big banner, with a background image chosen by Colour: 1 green,
    ''' 2 red, 3 blue, 4 yellow, 5 brown, each loaded from SysPath. Length 1 arms Timer1, so
    ''' Timer1_Tick hides the banner after 5000 ms. Any other Length stops the timer, and the banner
    ''' stays until a later message with Length 1 times out. Example: ResultMessage("Saved", 1, 1)
    ''' shows "Saved" on green and hides it five seconds later.
    ''' </summary>
    Private Sub ResultMessage(ByVal TheMessage As String, ByVal Length As Integer, ByVal Colour As Integer)


        Label_Big.Text = TheMessage
        Label_Big.Show()
        ' The image shown before is let go at once, as a new one is loaded below.
        Label_Big.Image?.Dispose()

        If Colour = 1 Then
            Label_Big.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button753-40green.jpg"))
        End If

        If Colour = 2 Then
            Label_Big.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button753-40red.jpg"))
        End If

        If Colour = 3 Then
            Label_Big.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button753-40blue.jpg"))
        End If

        If Colour = 4 Then
            Label_Big.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button753-40yellow.jpg"))
        End If

        If Colour = 5 Then
            Label_Big.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button753-40brown.jpg"))
        End If


        ' Forces an immediate repaint, so the banner is visible even when the caller goes on with
        ' long work before returning to the message loop.
        Label_Big.Refresh()

        ' Disabling before enabling restarts the countdown, so a new message gets its full five
        ' seconds instead of the time left over from the message before.
        Timer1.Enabled = False
        Timer1.Interval = 5000
        Timer1.Enabled = True

        ' Setting Enabled to True has already started the timer, and Start repeats that. Stop
        ' cancels it, so the banner stays.
        If Length = 1 Then
            Timer1.Start()
        Else
            Timer1.Stop()
        End If

    End Sub

    ''' <summary>
    ''' Stops the timer first so it fires only once per message, then hides the banner.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Timer1.Stop()
        Timer1.Enabled = False
        Label_Big.Hide()

    End Sub

    Private Sub HideSyncBoxes()

    End Sub


    ''' <summary>
    ''' Fills source boxes 10 to 14 with folders under the user profile. IdentityFolder comes from
    ''' OutlookKey. When its trimmed text is longer than two characters a subfolder is appended;
    ''' otherwise it is used as returned, and in both cases it ends the Source13 path. Each
    ''' assignment fires that box's TextChanged handler and its yellow banner, so the green message
    ''' is called last to be the one left on screen.
    ''' </summary>
    Private Sub Reset5Folders()

        Dim IdentityFolder As String
        Dim ProfileFolder As String

        IdentityFolder = OutlookKey()

        If IdentityFolder.Trim.Length > 2 Then
            IdentityFolder = IdentityFolder & "\Microsoft\Outlook Express"
        End If

        ' Environ reads the USERPROFILE environment variable. The paths appended to it are fixed
        ' and are not checked for existence here.
        ProfileFolder = Environ("userprofile")
        TextBox_Source10.Text = ProfileFolder & "\My Documents"

        TextBox_Source11.Text = ProfileFolder & "\Favorites"

        TextBox_Source12.Text = ProfileFolder & "\Local Settings\Application Data\Microsoft\Outlook"

        TextBox_Source13.Text = ProfileFolder & "\Local Settings\Application Data\Identities\" & IdentityFolder

        TextBox_Source14.Text = ProfileFolder & "\Application Data\Microsoft\Address Book"

        ResultMessage("Factory Defaults Loaded Into My Docs, Favourites Etc", 1, 1)
        DataChangeFlag = True

    End Sub

    ''' <summary>
    ''' Closes recordset 0 and the database, then End stops the whole process at once. No statement
    ''' after a call to CloseProgram runs, and the form's closing events are not raised.
    ''' </summary>
    Private Sub CloseProgram()

        OpenCloseDB.CloseRS(0)

        Call OpenCloseDB.CloseDB()


        End

    End Sub

    ''' <summary>
    ''' Stores in TempStr the number of rows in the table behind recordset 0. With the DAO Recordset
    ''' used here, that is the table's row count and not a position.
    ''' </summary>
    Private Sub CountUsers()

        TempStr = OpenCloseDB.RS(0).RecordCount

    End Sub

    ''' <summary>
    ''' When DataChangeFlag is set, a Yes to the first prompt goes straight to CloseProgram, which
    ''' ends the process. The second prompt is therefore asked only when nothing has changed. Any
    ''' answer other than vbNo counts as Yes.
    ''' </summary>
    Private Sub Button_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Exit.Click

        If DataChangeFlag Then
            Xxint = (Message1("Data Changed & Not Saved", "The data in one or more destination or source boxes has changed - Click YES To EXIT & Loose Changes"))

            If Xxint = vbNo Then
                Exit Sub
            End If
            Call CloseProgram()
        End If

        Xxint = (Message1("Do You Want To EXIT Program?", "This Will EXIT The Backup Program - Click YES To EXIT?"))

        If Xxint = vbNo Then
            Exit Sub
        End If
        ' StopK is set to True only on this path, not when CloseProgram is reached through the
        ' unsaved-data prompt above.
        StopK = True

        Call CloseProgram()

    End Sub

    ''' <summary>
    ''' Asks for a licence key and checks it with Password, allowing one retry before the program
    ''' ends. A recognised key gives a user count, which is written into the Ref field of the record
    ''' found through NameIndex, and then the program ends. An empty answer to either input box
    ''' leaves without any change.
    ''' </summary>
    Private Sub Button_Licences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Licences.Click
        Dim Temp As String
        Dim Response As Integer


        Xxint = (Message1("Activate/Change License", "Do You want To Either Activate Or Change License For More Users - Click YES To Make Licence Changes"))

        If Xxint = vbNo Then
            ResultMessage("No Action Taken - Ready For User Input", 1, 5)
            Exit Sub
        End If

        Temp = InputBox("Enter Activation/License Number - can be obtained from www.backupvendor.example", Title:="Activation/License")

        If (Temp.Trim.Length = 0) Then
            Exit Sub
        End If

        ' Input is trimmed and upper-cased before Password compares it, so spaces around the key
        ' and the letter case typed do not matter.
        Temp = Temp.Trim.ToUpper

        Response = Password(Temp)

        If Response = 0 Then
            Xxint = (Message2("Activation ERROR", "Activation ERROR, Please Try Again"))

            ' The second box is pre-filled with the rejected key, so the user can correct it
            ' instead of retyping it.
            Temp = InputBox("Enter Activation/License Number", Title:="Activation/License", DefaultResponse:=Temp)

            If (Temp.Trim.Length = 0) Then
                Exit Sub
            End If

            Temp = Temp.Trim.ToUpper

            Response = Password(Temp)

            If Response = 0 Then
                Xxint = (Message2("Activation ERROR", "Activation ERROR, The Program Will Now End"))

                ' CloseProgram ends the process, so a second rejected key never reaches the
                ' database code below.
                Call CloseProgram()

            End If

        End If

        OpenDBX()

        ' The DAO Recordset maps the index name to the field stored for it in the table's schema.
        ' Seek then compares that field's text without regard to case.
        OpenCloseDB.RS(0).Index = "NameIndex"

        Call OpenCloseDB.RS(0).Seek("=", "CalvaLin Server")

        ' With no matching record, nothing is written and CloseDBX closes the database. On a
        ' match, CloseProgram ends the process before CloseDBX is reached.
        If Not OpenCloseDB.RS(0).NoMatch Then

            OpenCloseDB.RS(0).Edit()
            OpenCloseDB.RS(0).Fields("Ref").Value = Response
            ' Update writes the edited record to the database file at once. The argument 1 is
            ' accepted and not used by the DAO Recordset here.
            OpenCloseDB.RS(0).Update(1)

            Xxint = (Message2("Activation for " & Response & " Users accepted", "Activation for " & Response & " Users accepted - The Program Will Now Resetart"))

            Call CloseProgram()

        End If

        CloseDBX()

    End Sub

    ''' <summary>
    ''' Maps a licence key to a licensed user count of 2, 5, 10, 15, 20, 25, 30 or 50, or to 0 when
    ''' the text matches none. Each comparison is exact and case-sensitive, and
    ''' Button_Licences_Click upper-cases the input first.
    ''' </summary>
    Private Function Password(ByVal Pass As String) As Integer

        Password = 0

        If Pass = "<LICENCE_KEY_2_USERS>" Then Password = 2
        If Pass = "<LICENCE_KEY_5_USERS>" Then Password = 5
        If Pass = "<LICENCE_KEY_10_USERS>" Then Password = 10
        If Pass = "<LICENCE_KEY_15_USERS>" Then Password = 15
        If Pass = "<LICENCE_KEY_20_USERS>" Then Password = 20
        If Pass = "<LICENCE_KEY_25_USERS>" Then Password = 25
        If Pass = "<LICENCE_KEY_30_USERS>" Then Password = 30
        If Pass = "<LICENCE_KEY_50_USERS>" Then Password = 50

    End Function
    ''' <summary>
    ''' Disables every Button directly on the form, then re-enables the exit, reinstall and log
    ''' buttons. Controls lists only the form's direct children, so buttons inside panels or group
    ''' boxes are not reached by the loop.
    ''' </summary>
    Private Sub DisableButtons()

        Dim ctr As Control

        For Each ctr In Controls
            If TypeOf (ctr) Is Button Then

                ctr.Enabled = False

            End If

        Next ctr

        Button_Exit.Enabled = True
        Button_ReinstallServer.Enabled = True
        Button_Log.Enabled = True

    End Sub


    ''' <summary>
    ''' EncryptText and DecryptText are meant to be used as a pair. Both pass the same fixed key, so
    ''' text encrypted by one can be decrypted by the other.
    ''' </summary>
    Public Shared Function EncryptText(ByVal strText As String) As String
        Return Encrypt(strText, "<ENCRYPTION_KEY>")
    End Function

    Public Shared Function DecryptText(ByVal strText As String) As String
        Return Decrypt(strText, "<ENCRYPTION_KEY>")
    End Function

    ''' <summary>
    ''' DES-encrypts the UTF-8 bytes of strText with the first eight characters of the key and a
    ''' fixed IV, and returns Base64. DES works in 8-byte blocks with PKCS7 padding by default. So 5
    ''' bytes of text become 8 bytes of ciphertext and 12 Base64 characters, and 8 bytes become 16
    ''' and 24. Any exception, such as a key shorter than eight characters, is caught and its
    ''' message text is returned in place of the result.
    ''' </summary>
    Private Shared Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H19, &H34, &H56, &H78, &H97, &HAB, &HCD, &HEF}

        Try
            ' DES needs an 8-byte key. Eight characters give eight UTF-8 bytes only when each is
            ' ASCII; otherwise CreateEncryptor throws and the catch returns its message.
            byKey = System.Text.Encoding.UTF8.GetBytes(strEncrKey.Substring(0, 8))
            Dim des As New DESCryptoServiceProvider()
            Dim inputByteArray() As Byte = Encoding.UTF8.GetBytes(strText)
            Dim ms As New MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            ' FlushFinalBlock writes the padded last block into ms; reading ms before this call
            ' would miss those bytes.
            cs.FlushFinalBlock()
            Encrypt = Convert.ToBase64String(ms.ToArray())
        Catch ex As Exception
            Encrypt = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Reverses Encrypt: the text is Base64-decoded, DES-decrypted with the same key and IV,
    ''' stripped of padding at FlushFinalBlock, and read as UTF-8. Text that is not valid Base64, or
    ''' was made with another key, raises an exception that is caught. Its message is returned, so
    ''' the caller gets a string either way.
    ''' </summary>
    Private Shared Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String

        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H19, &H34, &H56, &H78, &H97, &HAB, &HCD, &HEF}
        ' This array is replaced by the decoded bytes below, so its size here does not limit the
        ' input.
        Dim inputByteArray(strText.Length) As Byte
        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(sDecrKey.Substring(0, 8))
            Dim des As New DESCryptoServiceProvider()
            inputByteArray = Convert.FromBase64String(strText)
            Dim ms As New MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateDecryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
            Decrypt = encoding.GetString(ms.ToArray())
        Catch ex As Exception
            Decrypt = ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Shows NewInOutBox modally and returns the text typed into its password box, or an empty
    ''' string when the dialog's FailedInOutBox flag is set. The box is cleared first so a password
    ''' from an earlier call is not shown again. With no As clause, the function returns Object.
    ''' </summary>
    Public Function GetPaswordBox()

        NewInOutBox.TextBox_Pasword.Text = ""

        NewInOutBox.ShowDialog()

        If NewInOutBox.FailedInOutBox = True Then
            GetPaswordBox = ""
        Else
            GetPaswordBox = NewInOutBox.TextBox_Pasword.Text
        End If

    End Function

    ''' <summary>
    ''' The log box is editable, and its browse button visible, only while this box is checked.
    ''' </summary>
    Private Sub CheckBox_UnlockLog_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_UnlockLog.CheckedChanged

        If CheckBox_UnlockLog.Checked = True Then
            TextBox_Log.Enabled = True
            Button_Log.Show()
        Else
            TextBox_Log.Enabled = False
            Button_Log.Hide()
        End If

    End Sub


    ''' <summary>
    ''' An unchecked lock box locks the paths. Refresh runs first so the checkbox shows its new
    ''' state before the many label and button updates run.
    ''' </summary>
    Private Sub CheckBox_lock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_lock.CheckedChanged
        CheckBox_lock.Refresh()

        If CheckBox_lock.Checked = False Then
            Call LockTextBoxes()
        Else
            Call UnLockTextBoxes()
        End If
    End Sub

    ''' <summary>
    ''' Copies each path box into its matching label, shows the labels and hides all browse buttons,
    ''' so the paths can be seen but not changed. Source paths pass through CutString, while log and
    ''' destination paths are copied in full. The log-unlock checkbox is disabled while the paths
    ''' are locked.
    ''' </summary>
    Private Sub LockTextBoxes()

        CheckBox_UnlockLog.Enabled = False

        Label_LogT.Text = TextBox_Log.Text

        Label_Destination1T.Text = TextBox_Destination1.Text
        Label_Destination2T.Text = TextBox_Destination2.Text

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

        Label_LogT.Show()

        Label_Destination1T.Show()
        Label_Destination2T.Show()

        Label_Source1T.Show()
        Label_Source2T.Show()
        Label_Source3T.Show()
        Label_Source4T.Show()
        Label_Source5T.Show()
        Label_Source6T.Show()
        Label_Source7T.Show()
        Label_Source8T.Show()
        Label_Source9T.Show()
        Label_Source10T.Show()
        Label_Source11T.Show()
        Label_Source12T.Show()
        Label_Source13T.Show()
        Label_Source14T.Show()

        Button_Log.Hide()
        Button_Destination1.Hide()
        Button_Destination2.Hide()
        Button_Source1.Hide()
        Button_Source2.Hide()
        Button_Source3.Hide()
        Button_Source4.Hide()
        Button_Source5.Hide()
        Button_Source6.Hide()
        Button_Source7.Hide()
        Button_Source8.Hide()
        Button_Source9.Hide()
        Button_Source10.Hide()
        Button_Source11.Hide()
        Button_Source12.Hide()
        Button_Source13.Hide()
        Button_Source14.Hide()

    End Sub
    ''' <summary>
    ''' Returns texts shorter than 54 characters unchanged; otherwise keeps the first 54 and appends
    ''' "~", giving 55. Example: an 80-character path becomes its first 54 characters plus "~". A
    ''' path of exactly 54 characters also gets the "~".
    ''' </summary>
    Private Function CutString(Cutting As String) As String

        If Cutting.Length < 54 Then
            CutString = Cutting
            Exit Function
        End If

        Cutting = Cutting.Substring(0, 54) & "~"

        CutString = Cutting

    End Function
    ''' <summary>
    ''' Undoes LockTextBoxes: hides the labels, shows the browse buttons and re-enables the
    ''' log-unlock checkbox. The log box then follows that checkbox. Button_Log is shown with the
    ''' others but hidden again when the log is not unlocked, matching
    ''' CheckBox_UnlockLog_CheckedChanged.
    ''' </summary>
    Private Sub UnLockTextBoxes()

        CheckBox_UnlockLog.Enabled = True

        Label_LogT.Hide()
        Label_Destination1T.Hide()
        Label_Destination2T.Hide()
        Label_Source1T.Hide()
        Label_Source2T.Hide()
        Label_Source3T.Hide()
        Label_Source4T.Hide()
        Label_Source5T.Hide()
        Label_Source6T.Hide()
        Label_Source7T.Hide()
        Label_Source8T.Hide()
        Label_Source9T.Hide()
        Label_Source10T.Hide()
        Label_Source11T.Hide()
        Label_Source12T.Hide()
        Label_Source13T.Hide()
        Label_Source14T.Hide()

        Button_Log.Show()
        Button_Destination1.Show()
        Button_Destination2.Show()
        Button_Source1.Show()
        Button_Source2.Show()
        Button_Source3.Show()
        Button_Source4.Show()
        Button_Source5.Show()
        Button_Source6.Show()
        Button_Source7.Show()
        Button_Source8.Show()
        Button_Source9.Show()
        Button_Source10.Show()
        Button_Source11.Show()
        Button_Source12.Show()
        Button_Source13.Show()
        Button_Source14.Show()
        If CheckBox_UnlockLog.Checked = True Then
            TextBox_Log.Enabled = True
            TextBox_Log.Show()
        Else
            TextBox_Log.Enabled = False
            TextBox_Log.Show()
            Button_Log.Hide()
        End If

        ' Puts Button_Source14 above any control that overlaps it in the form's z-order.
        Button_Source14.BringToFront()

    End Sub

    ''' <summary>
    ''' This handler and those below swap a button's image to the "B" variant while the pointer
    ''' rests on it, and MouseLeave puts back the plain one. Each swap loads a new Image from its
    ''' file in SysPath.
    ''' </summary>
    Private Sub Button_Load_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Load.MouseHover

        Button_Load.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32yellowB.jpg"))

    End Sub

    Private Sub Button_Load_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Load.MouseLeave

        Button_Load.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32yellow.jpg"))

    End Sub

    Private Sub Button_Save_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Save.MouseHover

        Button_Save.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32yellowB.jpg"))

    End Sub

    Private Sub Button_Save_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Save.MouseLeave

        Button_Save.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32yellow.jpg"))

    End Sub

    Private Sub Button_Test_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Test.MouseHover

        Button_Test.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32yellowB.jpg"))

    End Sub

    Private Sub Button_Test_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Test.MouseLeave

        Button_Test.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32yellow.jpg"))

    End Sub
    Private Sub Button_ResetSpecial_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ResetSpecial.MouseHover

        Button_ResetSpecial.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32blueB.jpg"))

    End Sub

    Private Sub Button_ResetSpecial_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ResetSpecial.MouseLeave

        Button_ResetSpecial.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32blue.jpg"))

    End Sub

    Private Sub Button_ReinstallServer_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ReinstallServer.MouseHover

        Button_ReinstallServer.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32blueB.jpg"))

    End Sub

    Private Sub Button_ReinstallServer_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ReinstallServer.MouseLeave

        Button_ReinstallServer.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32blue.jpg"))

    End Sub

    Private Sub Button_ServerAdmin_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ServerAdmin.MouseHover

        Button_ServerAdmin.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32blueB.jpg"))

    End Sub

    Private Sub Button_ServerAdmin_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ServerAdmin.MouseLeave

        Button_ServerAdmin.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32blue.jpg"))

    End Sub

    Private Sub Button_Licences_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Licences.MouseHover

        Button_Licences.Image = Image.FromFile(System.IO.Path.Combine(SysPath, "button128-32redB.jpg"))

    End Sub

End Class
