Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System.Drawing.Image
Imports System.IO
Imports JRO
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb


Partial Public Class Form_MainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies each selected source folder to destination 1, then to destination 2, on the calling
    ''' thread, and colours each control by progress and result. It then flags items switched ON but
    ''' not usable, stamps dates in this computer's log row, shows a summary and re-enables the
    ''' option boxes by licence level. The log row must exist before any copying starts.
    ''' </summary>
    Private Sub Backup()
        ' strOldString holds the current source path after RemoveSlash. Each source block
        ' overwrites it before building pFrom, so no source path carries over from one copy call
        ' to the next.
        Dim strOldString As String
        ' lngMode and lngFlags are set once and copied into the structure before each of up to 28
        ' copy calls (14 sources times 2 destinations). lngResult keeps only the return code of
        ' the latest call, so the result of a whole pass has to come from the error flags, not
        ' from this variable.
        Dim lngMode, lngFlags, lngResult As Integer
        ' One structure value serves every copy call in both passes. Any field this method never
        ' assigns keeps the same value for all 28 possible calls.
        Dim SHFileOp As SHFILEOPSTRUCT
        ' Colours used below: Khaki for work in progress, LightGreen for a finished source or
        ' destination, LightPink for a failed source, and Salmon for a destination with errors and
        ' for items switched ON but unusable.
        Dim lngBackColorError, lngBackColorSourceError, lngBackColorDestinationOK, lngBackColorProgress As Color
        ' Busy destinations and busy sources share Khaki. Only the label text tells them apart:
        ' "BACKING UP" on a destination, "BACKING UP(1)" or "BACKING UP(2)" on a source.
        Dim lngBackColorDestinationProgress As Color = Color.Khaki
        ' The green for a finished source is the same LightGreen as lngBackColorDestinationOK, so
        ' a run with no failures paints every copied item and every copied destination alike.
        Dim lngBackColorSourceOK As Color = Color.LightGreen
        ' LightPink is kept for a source whose copy call failed. It differs from the Salmon used
        ' for a failed destination and for items switched ON but left unticked.
        lngBackColorSourceError = Color.LightPink
        lngBackColorProgress = Color.Khaki
        lngBackColorDestinationOK = Color.LightGreen
        ' Each variable belongs to one pass. The first pass fills strNewDrive1 only from
        ' TextBox_Destination1, and the second fills strNewDrive2 only from TextBox_Destination2.
        Dim strNewDrive1, strNewDrive2 As String
        ' blnErrors1 and blnErrors2 record copy failures for each destination.
        ' blnDisplayErrorMessage records items switched ON but not ticked. All three decide the
        ' final summary, and the first two also gate the destination dates in the log row.
        Dim blnErrors1, blnErrors2, blnDisplayErrorMessage As Boolean

        ' Salmon marks both a destination whose copies failed and any item switched ON but
        ' unticked. The label text, "ERROR" as against "DEST. ERROR" or "SOURCE ERROR", is what
        ' separates the cases.
        lngBackColorError = Color.Salmon
        ' Folders are copied, and the source is left in place.
        lngMode = FO_COPY

        ' The shell answers Yes to All for any prompt, so files already in the destination are
        ' overwritten without asking.
        lngFlags = FOF_NOCONFIRMATION 'check overwrite

        ' Any exception ends the run where it occurs. The remaining copies and the log write are
        ' then skipped; the Catch shows the failure and enables the check boxes again, and
        ' CloseDBX after the Try still runs.
        Try
            ' ClearDates runs before the log lookup, so it has already run even when a missing log
            ' row makes the method leave early.
            ClearDates()
            ' The machine name is the key of this computer's row in the log, so each computer
            ' keeps its own dates.
            PCName = System.Environment.MachineName


            ' OpenDBX has to run before RS(0) is used below.
            OpenDBX()

            ' RS(0) is the first recordset that OpenDBX makes available. The index chosen here
            ' decides which key the Seek below compares with PCName.Trim.
            Me.OpenCloseDB.RS(0).Index = "NameIndex"
            ' Seek needs Index set first. It looks for an exact match of the trimmed machine name,
            ' and if this computer has no row, nothing is copied.
            Me.OpenCloseDB.RS(0).Seek("=", PCName.Trim)
            ' NoMatch is read straight after the Seek. When it is True there is no current row to
            ' edit, so the method must leave before the Edit and field writes further down.
            If Me.OpenCloseDB.RS(0).NoMatch Then
                ' This path runs before the progress message and before either copy pass changes
                ' any label or colour.
                Message2("Log File Error", "Cannot find Log file, Backup Aborted!!")
                ' Exit Sub leaves before the CloseDBX that follows End Try, so on this path the
                ' database has to be closed here.
                CloseDBX()
                ' On this path nothing is copied, no date is written, and the licence block near
                ' the end is not reached, so this method does not enable any ON box.
                Exit Sub
            End If

            ' Shown before the first copy. The summary at the end replaces this text.
            ResultMessage("Backing Up Folders - Please Wait", MessageLength.Progress, MessageType.Progress)
            ' ClearSource runs only after the log row has been found and before the first copy. It
            ' is therefore skipped on the early exit above.
            ClearSource()

            ' Nothing in this method sets these three flags back to False once they turn True. A
            ' single failure anywhere in a pass therefore holds its flag True until the end of the
            ' run.
            blnErrors1 = False
            blnErrors2 = False
            blnDisplayErrorMessage = False

            ' All destination 1 copies finish before any destination 2 copy starts. A folder is
            ' copied only when both its ON box and its own box are ticked.
            If CheckBox_Destination1ON.Checked And CheckBox_Destination1.Checked Then

                ' Shown before any source of this destination is copied.
                Label_Destination1Date.Text = "BACKING UP"
                ' Unlike the second pass, no Refresh follows these colour changes. The busy
                ' colours of destination 1 appear only when the form next repaints.
                Label_Destination1Date.BackColor = lngBackColorDestinationProgress
                ' The text box gets the same Khaki as its label, so the destination path and its
                ' status read as one item.
                TextBox_Destination1.BackColor = lngBackColorDestinationProgress
                ' A source with its ON box clear is skipped here with no mark. A source with ON
                ' set but its own box clear is also skipped here, and it is flagged only after
                ' both passes.
                If CheckBox_Source1ON.Checked And CheckBox_Source1.Checked Then
                    ' Paths are read from the text boxes for each copy and passed through
                    ' RemoveSlash before the terminators are added.
                    strOldString = RemoveSlash(TextBox_Source1.Text)
                    ' Each source block of this pass reads TextBox_Destination1 afresh and passes
                    ' it through RemoveSlash again, instead of keeping one value for the whole
                    ' pass.
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    ' SHFileOp is reused for every call. Each block sets wFunc, pFrom, pTo and
                    ' fFlags again, so no call depends on values left by an earlier block.
                    SHFileOp.wFunc = lngMode
                    ' The shell reads pFrom and pTo as lists that end with an extra null
                    ' character. The two appended vbNullChar supply that end marker, so the call
                    ' stops at the end of the path.
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    ' Example: if RemoveSlash returns D:\Backup, pTo becomes D:\Backup followed by
                    ' two null characters, 11 characters in all. The shell reads up to the double
                    ' null as a list of one path.
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    ' Only FOF_NOCONFIRMATION is passed, so the shell can still show its own
                    ' progress window and error dialogs while the call blocks.
                    SHFileOp.fFlags = lngFlags
                    ' "(1)" shows which destination pass is running. The text is replaced by the
                    ' result as soon as the call returns.
                    Label_Source1Date.Text = "BACKING UP(1)"
                    ' The text and colour are set before the copy call. If an exception comes out
                    ' of that call, this source still shows "BACKING UP(1)" when the Catch runs.
                    Label_Source1Date.BackColor = lngBackColorProgress
                    ' The source text box stays Khaki only until the call returns, when one of the
                    ' two branches below recolours it.
                    TextBox_Source1.BackColor = lngBackColorProgress
                    ' The call blocks until the copy ends. A result of 0 means success, and any
                    ' other value counts as a failure of this source.
                    lngResult = SHFileOperation(SHFileOp)
                    ' Every nonzero code takes the error branch. The code makes no distinction
                    ' between one failure code and another.
                    If lngResult = 0 Then
                        TextBox_Source1.BackColor = lngBackColorSourceOK
                        Label_Source1Date.BackColor = lngBackColorSourceOK
                        ' "OK" is the exact text the log step compares after Trim. Setting it here
                        ' lets Location1Date be written, unless the second pass later replaces
                        ' this text.
                        Label_Source1Date.Text = "OK"
                    Else
                        ' The failed source gets LightPink, while its destination is only coloured
                        ' Salmon after the whole pass has finished.
                        TextBox_Source1.BackColor = lngBackColorSourceError
                        Label_Source1Date.BackColor = lngBackColorSourceError
                        ' One failed source marks the whole destination as ERROR, but the
                        ' remaining sources are still copied to it.
                        blnErrors1 = True
                        ' Example: sources 1 and 2 are ticked, source 1 returns nonzero and source
                        ' 2 returns 0. blnErrors1 is True, so destination 1 ends as "ERROR" and
                        ' Destination1Date is not written, while source 2 still shows "OK".
                        Label_Source1Date.Text = "Backup ERROR"

                    End If
                End If
                ' Each remaining source block repeats the steps of source 1 with its own controls,
                ' and all of them set blnErrors1 on failure.
                If CheckBox_Source2ON.Checked And CheckBox_Source2.Checked Then
                    ' Source 2 uses the same destination text as source 1. Its own result decides
                    ' Location2Date in the log step.
                    strOldString = RemoveSlash(TextBox_Source2.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source2Date.Text = "BACKING UP(1)"
                    Label_Source2Date.BackColor = lngBackColorProgress
                    TextBox_Source2.BackColor = lngBackColorProgress
                    ' Like every copy call here, this blocks the UI thread until the shell
                    ' returns. The form cannot respond to its own controls in the meantime.
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source2.BackColor = lngBackColorSourceOK
                        Label_Source2Date.BackColor = lngBackColorSourceOK
                        Label_Source2Date.Text = "OK"
                    Else
                        TextBox_Source2.BackColor = lngBackColorSourceError
                        Label_Source2Date.BackColor = lngBackColorSourceError
                        ' A second failure in the same pass changes nothing, because blnErrors1
                        ' only needs to become True once.
                        blnErrors1 = True
                        Label_Source2Date.Text = "Backup ERROR"
                    End If
                End If
                ' Sources 3 to 14 are checked in fixed number order. The copy order follows the
                ' box numbers and not the order in which the boxes were ticked.
                If CheckBox_Source3ON.Checked And CheckBox_Source3.Checked Then
                    strOldString = RemoveSlash(TextBox_Source3.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source3Date.Text = "BACKING UP(1)"
                    Label_Source3Date.BackColor = lngBackColorProgress
                    TextBox_Source3.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source3.BackColor = lngBackColorSourceOK
                        Label_Source3Date.BackColor = lngBackColorSourceOK
                        Label_Source3Date.Text = "OK"
                    Else
                        TextBox_Source3.BackColor = lngBackColorSourceError
                        Label_Source3Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source3Date.Text = "Backup ERROR"
                    End If
                End If
                ' Source 4 is copied into the same destination folder as the earlier sources of
                ' this pass.
                If CheckBox_Source4ON.Checked And CheckBox_Source4.Checked Then
                    strOldString = RemoveSlash(TextBox_Source4.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source4Date.Text = "BACKING UP(1)"
                    Label_Source4Date.BackColor = lngBackColorProgress
                    TextBox_Source4.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source4.BackColor = lngBackColorSourceOK
                        Label_Source4Date.BackColor = lngBackColorSourceOK
                        Label_Source4Date.Text = "OK"
                    Else
                        TextBox_Source4.BackColor = lngBackColorSourceError
                        Label_Source4Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source4Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source5ON.Checked And CheckBox_Source5.Checked Then
                    strOldString = RemoveSlash(TextBox_Source5.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source5Date.Text = "BACKING UP(1)"
                    Label_Source5Date.BackColor = lngBackColorProgress
                    TextBox_Source5.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source5.BackColor = lngBackColorSourceOK
                        Label_Source5Date.BackColor = lngBackColorSourceOK
                        Label_Source5Date.Text = "OK"
                    Else
                        TextBox_Source5.BackColor = lngBackColorSourceError
                        Label_Source5Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source5Date.Text = "Backup ERROR"
                    End If
                End If
                ' A failure at source 6 does not stop sources 7 to 14 from being copied to
                ' destination 1.
                If CheckBox_Source6ON.Checked And CheckBox_Source6.Checked Then
                    strOldString = RemoveSlash(TextBox_Source6.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source6Date.Text = "BACKING UP(1)"
                    Label_Source6Date.BackColor = lngBackColorProgress
                    TextBox_Source6.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source6.BackColor = lngBackColorSourceOK
                        Label_Source6Date.BackColor = lngBackColorSourceOK
                        Label_Source6Date.Text = "OK"
                    Else
                        TextBox_Source6.BackColor = lngBackColorSourceError
                        Label_Source6Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source6Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source7ON.Checked And CheckBox_Source7.Checked Then
                    strOldString = RemoveSlash(TextBox_Source7.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source7Date.Text = "BACKING UP(1)"
                    Label_Source7Date.BackColor = lngBackColorProgress
                    TextBox_Source7.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source7.BackColor = lngBackColorSourceOK
                        Label_Source7Date.BackColor = lngBackColorSourceOK
                        Label_Source7Date.Text = "OK"
                    Else
                        TextBox_Source7.BackColor = lngBackColorSourceError
                        Label_Source7Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source7Date.Text = "Backup ERROR"
                    End If
                End If
                ' Each block again resets wFunc and fFlags even though their values never change
                ' during the run.
                If CheckBox_Source8ON.Checked And CheckBox_Source8.Checked Then
                    strOldString = RemoveSlash(TextBox_Source8.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source8Date.Text = "BACKING UP(1)"
                    Label_Source8Date.BackColor = lngBackColorProgress
                    TextBox_Source8.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source8.BackColor = lngBackColorSourceOK
                        Label_Source8Date.BackColor = lngBackColorSourceOK
                        Label_Source8Date.Text = "OK"
                    Else
                        TextBox_Source8.BackColor = lngBackColorSourceError
                        Label_Source8Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source8Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source9ON.Checked And CheckBox_Source9.Checked Then
                    strOldString = RemoveSlash(TextBox_Source9.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source9Date.Text = "BACKING UP(1)"
                    Label_Source9Date.BackColor = lngBackColorProgress
                    TextBox_Source9.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source9.BackColor = lngBackColorSourceOK
                        Label_Source9Date.BackColor = lngBackColorSourceOK
                        Label_Source9Date.Text = "OK"
                    Else
                        TextBox_Source9.BackColor = lngBackColorSourceError
                        Label_Source9Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source9Date.Text = "Backup ERROR"
                    End If
                End If
                ' Sources 10 to 14 follow the same rule: a copy runs only when both the ON box and
                ' the item box are ticked.
                If CheckBox_Source10ON.Checked And CheckBox_Source10.Checked Then
                    strOldString = RemoveSlash(TextBox_Source10.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source10Date.Text = "BACKING UP(1)"
                    Label_Source10Date.BackColor = lngBackColorProgress
                    TextBox_Source10.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source10.BackColor = lngBackColorSourceOK
                        Label_Source10Date.BackColor = lngBackColorSourceOK
                        Label_Source10Date.Text = "OK"
                    Else
                        TextBox_Source10.BackColor = lngBackColorSourceError
                        Label_Source10Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source10Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source11ON.Checked And CheckBox_Source11.Checked Then
                    strOldString = RemoveSlash(TextBox_Source11.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source11Date.Text = "BACKING UP(1)"
                    Label_Source11Date.BackColor = lngBackColorProgress
                    TextBox_Source11.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source11.BackColor = lngBackColorSourceOK
                        Label_Source11Date.BackColor = lngBackColorSourceOK
                        Label_Source11Date.Text = "OK"
                    Else
                        TextBox_Source11.BackColor = lngBackColorSourceError
                        Label_Source11Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source11Date.Text = "Backup ERROR"
                    End If
                End If
                ' Source 12 maps to Location12Date in the log step. The number in the control
                ' names and the number in the field name must stay in step.
                If CheckBox_Source12ON.Checked And CheckBox_Source12.Checked Then
                    strOldString = RemoveSlash(TextBox_Source12.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source12Date.Text = "BACKING UP(1)"
                    Label_Source12Date.BackColor = lngBackColorProgress
                    TextBox_Source12.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source12.BackColor = lngBackColorSourceOK
                        Label_Source12Date.BackColor = lngBackColorSourceOK
                        Label_Source12Date.Text = "OK"
                    Else
                        TextBox_Source12.BackColor = lngBackColorSourceError
                        Label_Source12Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source12Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source13ON.Checked And CheckBox_Source13.Checked Then
                    strOldString = RemoveSlash(TextBox_Source13.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source13Date.Text = "BACKING UP(1)"
                    Label_Source13Date.BackColor = lngBackColorProgress
                    TextBox_Source13.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source13.BackColor = lngBackColorSourceOK
                        Label_Source13Date.BackColor = lngBackColorSourceOK
                        Label_Source13Date.Text = "OK"
                    Else
                        TextBox_Source13.BackColor = lngBackColorSourceError
                        Label_Source13Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source13Date.Text = "Backup ERROR"
                    End If
                End If
                ' Source 14 is the last block of this pass. After it, the destination 1 result is
                ' decided from blnErrors1 alone.
                If CheckBox_Source14ON.Checked And CheckBox_Source14.Checked Then
                    strOldString = RemoveSlash(TextBox_Source14.Text)
                    strNewDrive1 = RemoveSlash(TextBox_Destination1.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive1 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source14Date.Text = "BACKING UP(1)"
                    Label_Source14Date.BackColor = lngBackColorProgress
                    TextBox_Source14.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source14.BackColor = lngBackColorSourceOK
                        Label_Source14Date.BackColor = lngBackColorSourceOK
                        Label_Source14Date.Text = "OK"
                    Else
                        TextBox_Source14.BackColor = lngBackColorSourceError
                        Label_Source14Date.BackColor = lngBackColorSourceError
                        blnErrors1 = True
                        Label_Source14Date.Text = "Backup ERROR"
                    End If
                End If
                ' blnErrors1 stays False when no source was ticked, so a destination with zero
                ' copies still shows "OK" and gets its date logged.
                If blnErrors1 = False Then

                    ' This green uses lngBackColorDestinationOK. The "OK" text set here is what
                    ' the log step checks before writing Destination1Date.
                    Label_Destination1Date.BackColor = lngBackColorDestinationOK
                    TextBox_Destination1.BackColor = lngBackColorDestinationOK
                    Label_Destination1Date.Text = "OK"
                Else

                    ' On this branch the label reads "ERROR", so the Destination1Date condition
                    ' fails on the label check as well as on blnErrors1.
                    Label_Destination1Date.BackColor = lngBackColorError
                    TextBox_Destination1.BackColor = lngBackColorError
                    Label_Destination1Date.Text = "ERROR"

                End If
                ' The copies run on the UI thread, so Refresh repaints the results before the next
                ' pass starts.
                Me.Refresh()
            End If
            ' This pass runs whatever happened with destination 1, including when destination 1
            ' was skipped or had errors.
            If CheckBox_Destination2ON.Checked And CheckBox_Destination2.Checked Then

                ' The destination label shows plain "BACKING UP", while each source label in this
                ' pass shows "BACKING UP(2)".
                Label_Destination2Date.Text = "BACKING UP"
                Label_Destination2Date.BackColor = lngBackColorDestinationProgress
                ' Repainted at once so the destination shows as busy before the first long copy
                ' call.
                Label_Destination2Date.Refresh()
                TextBox_Destination2.BackColor = lngBackColorDestinationProgress
                ' Both the label and the text box are refreshed one by one before the first long
                ' copy call of this pass.
                TextBox_Destination2.Refresh()
                ' Same steps as the destination 1 pass, but against TextBox_Destination2 and
                ' blnErrors2.
                If CheckBox_Source1ON.Checked And CheckBox_Source1.Checked Then
                    strOldString = RemoveSlash(TextBox_Source1.Text)
                    ' strNewDrive2 is read afresh from TextBox_Destination2 in each block, the
                    ' same way the first pass reads destination 1.
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    ' "(2)" overwrites whatever result the first pass left on this label. From
                    ' here on, the label reflects the second pass only.
                    Label_Source1Date.Text = "BACKING UP(2)"
                    Label_Source1Date.BackColor = lngBackColorProgress
                    TextBox_Source1.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    ' This replaces the destination 1 result on the source label, so a source that
                    ' failed for destination 1 but copied to destination 2 ends as "OK" and gets
                    ' its log date written below.
                    If lngResult = 0 Then
                        TextBox_Source1.BackColor = lngBackColorSourceOK
                        Label_Source1Date.BackColor = lngBackColorSourceOK
                        Label_Source1Date.Text = "OK"
                    Else
                        TextBox_Source1.BackColor = lngBackColorSourceError
                        Label_Source1Date.BackColor = lngBackColorSourceError
                        ' Failures in this pass set only blnErrors2, so the status and date of
                        ' destination 1 are unaffected.
                        blnErrors2 = True
                        ' Example: source 1 copies to destination 1 and its label reads "OK", but
                        ' the copy here fails. The label ends as "Backup ERROR", so Location1Date
                        ' is not written this run.
                        Label_Source1Date.Text = "Backup ERROR"
                    End If
                End If
                ' Source 2 repeats the steps of source 1 for destination 2. Its final label text
                ' again comes only from this pass.
                If CheckBox_Source2ON.Checked And CheckBox_Source2.Checked Then
                    strOldString = RemoveSlash(TextBox_Source2.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source2Date.Text = "BACKING UP(2)"
                    Label_Source2Date.BackColor = lngBackColorProgress
                    TextBox_Source2.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source2.BackColor = lngBackColorSourceOK
                        Label_Source2Date.BackColor = lngBackColorSourceOK
                        Label_Source2Date.Text = "OK"
                    Else
                        TextBox_Source2.BackColor = lngBackColorSourceError
                        Label_Source2Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source2Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source3ON.Checked And CheckBox_Source3.Checked Then
                    strOldString = RemoveSlash(TextBox_Source3.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source3Date.Text = "BACKING UP(2)"
                    Label_Source3Date.BackColor = lngBackColorProgress
                    TextBox_Source3.BackColor = lngBackColorProgress
                    ' lngResult is overwritten by each call. The result for destination 2 as a
                    ' whole comes only from blnErrors2.
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source3.BackColor = lngBackColorSourceOK
                        Label_Source3Date.BackColor = lngBackColorSourceOK
                        Label_Source3Date.Text = "OK"
                    Else
                        TextBox_Source3.BackColor = lngBackColorSourceError
                        Label_Source3Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source3Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source4ON.Checked And CheckBox_Source4.Checked Then
                    strOldString = RemoveSlash(TextBox_Source4.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source4Date.Text = "BACKING UP(2)"
                    Label_Source4Date.BackColor = lngBackColorProgress
                    TextBox_Source4.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source4.BackColor = lngBackColorSourceOK
                        Label_Source4Date.BackColor = lngBackColorSourceOK
                        Label_Source4Date.Text = "OK"
                    Else
                        TextBox_Source4.BackColor = lngBackColorSourceError
                        Label_Source4Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source4Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source5ON.Checked And CheckBox_Source5.Checked Then
                    strOldString = RemoveSlash(TextBox_Source5.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source5Date.Text = "BACKING UP(2)"
                    Label_Source5Date.BackColor = lngBackColorProgress
                    TextBox_Source5.BackColor = lngBackColorProgress
                    ' Sources ticked for the first pass are ticked for this pass too, because both
                    ' passes test the same pair of boxes for each source.
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source5.BackColor = lngBackColorSourceOK
                        Label_Source5Date.BackColor = lngBackColorSourceOK
                        Label_Source5Date.Text = "OK"
                    Else
                        TextBox_Source5.BackColor = lngBackColorSourceError
                        Label_Source5Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source5Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source6ON.Checked And CheckBox_Source6.Checked Then
                    strOldString = RemoveSlash(TextBox_Source6.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source6Date.Text = "BACKING UP(2)"
                    Label_Source6Date.BackColor = lngBackColorProgress
                    TextBox_Source6.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source6.BackColor = lngBackColorSourceOK
                        Label_Source6Date.BackColor = lngBackColorSourceOK
                        Label_Source6Date.Text = "OK"
                    Else
                        TextBox_Source6.BackColor = lngBackColorSourceError
                        Label_Source6Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source6Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source7ON.Checked And CheckBox_Source7.Checked Then
                    strOldString = RemoveSlash(TextBox_Source7.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source7Date.Text = "BACKING UP(2)"
                    Label_Source7Date.BackColor = lngBackColorProgress
                    TextBox_Source7.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source7.BackColor = lngBackColorSourceOK
                        Label_Source7Date.BackColor = lngBackColorSourceOK
                        Label_Source7Date.Text = "OK"
                    Else
                        TextBox_Source7.BackColor = lngBackColorSourceError
                        Label_Source7Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source7Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source8ON.Checked And CheckBox_Source8.Checked Then
                    strOldString = RemoveSlash(TextBox_Source8.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source8Date.Text = "BACKING UP(2)"
                    Label_Source8Date.BackColor = lngBackColorProgress
                    TextBox_Source8.BackColor = lngBackColorProgress
                    ' A source that was not ticked keeps whatever text its label had before this
                    ' pass, since neither branch runs for it.
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source8.BackColor = lngBackColorSourceOK
                        Label_Source8Date.BackColor = lngBackColorSourceOK
                        Label_Source8Date.Text = "OK"
                    Else
                        TextBox_Source8.BackColor = lngBackColorSourceError
                        Label_Source8Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source8Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source9ON.Checked And CheckBox_Source9.Checked Then
                    strOldString = RemoveSlash(TextBox_Source9.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source9Date.Text = "BACKING UP(2)"
                    Label_Source9Date.BackColor = lngBackColorProgress
                    TextBox_Source9.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source9.BackColor = lngBackColorSourceOK
                        Label_Source9Date.BackColor = lngBackColorSourceOK
                        Label_Source9Date.Text = "OK"
                    Else
                        TextBox_Source9.BackColor = lngBackColorSourceError
                        Label_Source9Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source9Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source10ON.Checked And CheckBox_Source10.Checked Then
                    strOldString = RemoveSlash(TextBox_Source10.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source10Date.Text = "BACKING UP(2)"
                    Label_Source10Date.BackColor = lngBackColorProgress
                    TextBox_Source10.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source10.BackColor = lngBackColorSourceOK
                        Label_Source10Date.BackColor = lngBackColorSourceOK
                        Label_Source10Date.Text = "OK"
                    Else
                        TextBox_Source10.BackColor = lngBackColorSourceError
                        Label_Source10Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source10Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source11ON.Checked And CheckBox_Source11.Checked Then
                    strOldString = RemoveSlash(TextBox_Source11.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source11Date.Text = "BACKING UP(2)"
                    Label_Source11Date.BackColor = lngBackColorProgress
                    TextBox_Source11.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source11.BackColor = lngBackColorSourceOK
                        Label_Source11Date.BackColor = lngBackColorSourceOK
                        Label_Source11Date.Text = "OK"
                    Else
                        TextBox_Source11.BackColor = lngBackColorSourceError
                        Label_Source11Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source11Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source12ON.Checked And CheckBox_Source12.Checked Then
                    strOldString = RemoveSlash(TextBox_Source12.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source12Date.Text = "BACKING UP(2)"
                    Label_Source12Date.BackColor = lngBackColorProgress
                    TextBox_Source12.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source12.BackColor = lngBackColorSourceOK
                        Label_Source12Date.BackColor = lngBackColorSourceOK
                        Label_Source12Date.Text = "OK"
                    Else
                        TextBox_Source12.BackColor = lngBackColorSourceError
                        Label_Source12Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source12Date.Text = "Backup ERROR"
                    End If
                End If
                If CheckBox_Source13ON.Checked And CheckBox_Source13.Checked Then
                    strOldString = RemoveSlash(TextBox_Source13.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source13Date.Text = "BACKING UP(2)"
                    Label_Source13Date.BackColor = lngBackColorProgress
                    TextBox_Source13.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source13.BackColor = lngBackColorSourceOK
                        Label_Source13Date.BackColor = lngBackColorSourceOK
                        Label_Source13Date.Text = "OK"
                    Else
                        TextBox_Source13.BackColor = lngBackColorSourceError
                        Label_Source13Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source13Date.Text = "Backup ERROR"
                    End If
                End If
                ' Source 14 is the last block of the second pass. After it, blnErrors2 is final
                ' for this run.
                If CheckBox_Source14ON.Checked And CheckBox_Source14.Checked Then
                    strOldString = RemoveSlash(TextBox_Source14.Text)
                    strNewDrive2 = RemoveSlash(TextBox_Destination2.Text)
                    SHFileOp.wFunc = lngMode
                    SHFileOp.pFrom = strOldString & vbNullChar & vbNullChar
                    SHFileOp.pTo = strNewDrive2 & vbNullChar & vbNullChar
                    SHFileOp.fFlags = lngFlags
                    Label_Source14Date.Text = "BACKING UP(2)"
                    Label_Source14Date.BackColor = lngBackColorProgress
                    TextBox_Source14.BackColor = lngBackColorProgress
                    lngResult = SHFileOperation(SHFileOp)
                    If lngResult = 0 Then
                        TextBox_Source14.BackColor = lngBackColorSourceOK
                        Label_Source14Date.BackColor = lngBackColorSourceOK
                        Label_Source14Date.Text = "OK"
                    Else
                        TextBox_Source14.BackColor = lngBackColorSourceError
                        Label_Source14Date.BackColor = lngBackColorSourceError
                        blnErrors2 = True
                        Label_Source14Date.Text = "Backup ERROR"
                    End If
                End If
                ' blnErrors2 is set only in this pass, so the status of destination 2 does not
                ' depend on how destination 1 went.
                If blnErrors2 = False Then
                    Label_Destination2Date.BackColor = lngBackColorDestinationOK
                    TextBox_Destination2.BackColor = lngBackColorDestinationOK
                    Label_Destination2Date.Text = "OK"
                Else
                    Label_Destination2Date.BackColor = lngBackColorError
                    TextBox_Destination2.BackColor = lngBackColorError
                    Label_Destination2Date.Text = "ERROR"
                End If
                ' This Refresh paints the destination 2 result before the checks for unusable
                ' items, which follow below.
                Me.Refresh()
            End If
            'update log file ******************************************************
            If CheckBox_Destination1ON.Checked = True And CheckBox_Destination1.Checked = False Then
                ' An item ticked ON whose own box is clear was skipped by both copy passes. It is
                ' shown as an error here and only switches the summary to the error message. It
                ' does not touch blnErrors1 or blnErrors2, so the other dates are still written.
                Label_Destination1Date.BackColor = lngBackColorError
                ' The text box gets the same Salmon as a destination whose copies failed.
                TextBox_Destination1.BackColor = lngBackColorError
                ' "DEST. ERROR" overwrites no copy result, because a destination pass needs both
                ' boxes ticked and this destination's own box is clear.
                Label_Destination1Date.Text = "DEST. ERROR"
                ' Each flagged label is refreshed at once, since the log write and the summary
                ' message still follow.
                Label_Destination1Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            ' Destination 2 is checked the same way. Either destination on its own is enough to
            ' switch the summary to the error text.
            If CheckBox_Destination2ON.Checked = True And CheckBox_Destination2.Checked = False Then
                Label_Destination2Date.BackColor = lngBackColorError
                TextBox_Destination2.BackColor = lngBackColorError
                Label_Destination2Date.Text = "DEST. ERROR"
                Label_Destination2Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            ' The source checks run after both passes, so any source flagged here was copied to
            ' neither destination in this run.
            If CheckBox_Source1ON.Checked = True And CheckBox_Source1.Checked = False Then
                Label_Source1Date.BackColor = lngBackColorError
                TextBox_Source1.BackColor = lngBackColorError
                ' "SOURCE ERROR" can never match "OK", so Location1Date keeps its old value in the
                ' log row.
                Label_Source1Date.Text = "SOURCE ERROR"
                Label_Source1Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            If CheckBox_Source2ON.Checked = True And CheckBox_Source2.Checked = False Then
                Label_Source2Date.BackColor = lngBackColorError
                TextBox_Source2.BackColor = lngBackColorError
                Label_Source2Date.Text = "SOURCE ERROR"
                Label_Source2Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            ' Source 3 is checked the same way, and each source check sets the same single flag.
            If CheckBox_Source3ON.Checked = True And CheckBox_Source3.Checked = False Then
                Label_Source3Date.BackColor = lngBackColorError
                TextBox_Source3.BackColor = lngBackColorError
                Label_Source3Date.Text = "SOURCE ERROR"
                Label_Source3Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            If CheckBox_Source4ON.Checked = True And CheckBox_Source4.Checked = False Then
                Label_Source4Date.BackColor = lngBackColorError
                TextBox_Source4.BackColor = lngBackColorError
                Label_Source4Date.Text = "SOURCE ERROR"
                Label_Source4Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            If CheckBox_Source5ON.Checked = True And CheckBox_Source5.Checked = False Then
                Label_Source5Date.BackColor = lngBackColorError
                TextBox_Source5.BackColor = lngBackColorError
                Label_Source5Date.Text = "SOURCE ERROR"
                Label_Source5Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            If CheckBox_Source6ON.Checked = True And CheckBox_Source6.Checked = False Then
                Label_Source6Date.BackColor = lngBackColorError
                TextBox_Source6.BackColor = lngBackColorError
                Label_Source6Date.Text = "SOURCE ERROR"
                Label_Source6Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            If CheckBox_Source7ON.Checked = True And CheckBox_Source7.Checked = False Then
                Label_Source7Date.BackColor = lngBackColorError
                TextBox_Source7.BackColor = lngBackColorError
                Label_Source7Date.Text = "SOURCE ERROR"
                Label_Source7Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            If CheckBox_Source8ON.Checked = True And CheckBox_Source8.Checked = False Then
                Label_Source8Date.BackColor = lngBackColorError
                TextBox_Source8.BackColor = lngBackColorError
                Label_Source8Date.Text = "SOURCE ERROR"
                Label_Source8Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            If CheckBox_Source9ON.Checked = True And CheckBox_Source9.Checked = False Then
                Label_Source9Date.BackColor = lngBackColorError
                TextBox_Source9.BackColor = lngBackColorError
                Label_Source9Date.Text = "SOURCE ERROR"
                Label_Source9Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            If CheckBox_Source10ON.Checked = True And CheckBox_Source10.Checked = False Then
                Label_Source10Date.BackColor = lngBackColorError
                TextBox_Source10.BackColor = lngBackColorError
                Label_Source10Date.Text = "SOURCE ERROR"
                Label_Source10Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            If CheckBox_Source11ON.Checked = True And CheckBox_Source11.Checked = False Then
                Label_Source11Date.BackColor = lngBackColorError
                TextBox_Source11.BackColor = lngBackColorError
                Label_Source11Date.Text = "SOURCE ERROR"
                Label_Source11Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            If CheckBox_Source12ON.Checked = True And CheckBox_Source12.Checked = False Then
                Label_Source12Date.BackColor = lngBackColorError
                TextBox_Source12.BackColor = lngBackColorError
                Label_Source12Date.Text = "SOURCE ERROR"
                Label_Source12Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            If CheckBox_Source13ON.Checked = True And CheckBox_Source13.Checked = False Then
                Label_Source13Date.BackColor = lngBackColorError
                TextBox_Source13.BackColor = lngBackColorError
                Label_Source13Date.Text = "SOURCE ERROR"
                Label_Source13Date.Refresh()
                blnDisplayErrorMessage = True
            End If
            ' Source 14 is the last check. After it, blnDisplayErrorMessage is final for the
            ' summary choice.
            If CheckBox_Source14ON.Checked = True And CheckBox_Source14.Checked = False Then
                Label_Source14Date.BackColor = lngBackColorError
                TextBox_Source14.BackColor = lngBackColorError
                Label_Source14Date.Text = "SOURCE ERROR"
                Label_Source14Date.Refresh()
                blnDisplayErrorMessage = True
            End If


            ' Edit must come before the Fields assignments. None of them is saved until Update, so
            ' an exception in between leaves the log row unchanged.
            Me.OpenCloseDB.RS(0).Edit()
            ' Dates are written from the label text, not from the error flags. Only a label
            ' reading exactly "OK" after Trim gets a date, so changing that label text would stop
            ' the log updates.
            If Label_Source1Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location1Date").Value = Date.Now

            ' Each source N writes only to the field LocationNDate, and only when its label reads
            ' "OK" after whichever pass ran last for it.
            If Label_Source2Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location2Date").Value = Date.Now

            If Label_Source3Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location3Date").Value = Date.Now

            If Label_Source4Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location4Date").Value = Date.Now

            If Label_Source5Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location5Date").Value = Date.Now

            If Label_Source6Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location6Date").Value = Date.Now

            If Label_Source7Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location7Date").Value = Date.Now

            If Label_Source8Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location8Date").Value = Date.Now

            ' A source whose label reads "Backup ERROR" or "SOURCE ERROR" leaves its field in the
            ' row unchanged, so the old date stays.
            If Label_Source9Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location9Date").Value = Date.Now

            If Label_Source10Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location10Date").Value = Date.Now

            If Label_Source11Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location11Date").Value = Date.Now

            If Label_Source12Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location12Date").Value = Date.Now


            ' Location13Date and Location14Date follow the same label rule as the first 12 fields.
            If Label_Source13Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location13Date").Value = Date.Now

            If Label_Source14Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Location14Date").Value = Date.Now

            ' A destination date is written only when that destination was copied this run with no
            ' failed source. Its label reads "OK" only after its copy pass ran, and "DEST. ERROR"
            ' does not match.
            If blnErrors2 = False And CheckBox_Destination2ON.Checked = True And Label_Destination2Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Destination2Date").Value = Date.Now

            ' Example: destination 1 ticked, all of its copies return 0, and destination 2 ON but
            ' unticked. Destination1Date gets a new date, Destination2Date keeps its old value,
            ' and the summary still shows the error text.
            If blnErrors1 = False And CheckBox_Destination1ON.Checked = True And Label_Destination1Date.Text.Trim = "OK" Then Me.OpenCloseDB.RS(0).Fields("Destination1Date").Value = Date.Now

            ' Each field got its own Date.Now, so the stamps written together here can differ by a
            ' few milliseconds.
            Me.OpenCloseDB.RS(0).Update()

            ' The success message needs no failed copy on either destination and no ON item left
            ' unusable.
            If blnErrors1 = False And blnErrors2 = False And blnDisplayErrorMessage = False Then
                ' MessageLength.Ok and MessageType.Ok are used only on this branch.
                ResultMessage("Backup Now Complete - No Errors Were Detected", MessageLength.Ok, MessageType.Ok)
            Else
                ' The error summary keeps MessageLength.Progress, the same length as the opening
                ' "Please Wait" message.
                ResultMessage("Backup NOT Complete - There Were Errors!!", MessageLength.Progress, MessageType.Error)
            End If

            'change buttons
            If Licence > 0 Then
                ' With a licence above 0, every ON box is enabled again.
                Me.CheckBox_Destination1ON.Enabled = True
                ' Only the ON boxes are enabled here. The item boxes, such as CheckBox_Source1,
                ' are left as they are.
                Me.CheckBox_Destination2ON.Enabled = True


                ' All 14 source ON boxes are enabled one after another.
                Me.CheckBox_Source1ON.Enabled = True
                Me.CheckBox_Source2ON.Enabled = True
                Me.CheckBox_Source3ON.Enabled = True
                Me.CheckBox_Source4ON.Enabled = True
                Me.CheckBox_Source5ON.Enabled = True
                Me.CheckBox_Source6ON.Enabled = True
                Me.CheckBox_Source7ON.Enabled = True
                Me.CheckBox_Source8ON.Enabled = True
                Me.CheckBox_Source9ON.Enabled = True
                Me.CheckBox_Source10ON.Enabled = True
                Me.CheckBox_Source11ON.Enabled = True
                Me.CheckBox_Source12ON.Enabled = True
                Me.CheckBox_Source13ON.Enabled = True
                Me.CheckBox_Source14ON.Enabled = True
            Else
                ' With a licence of 0 or below, only the first destination and the first source
                ' can be switched on again.
                Me.CheckBox_Destination1ON.Enabled = True
                ' The other ON boxes keep their current Enabled state. With a licence of 0 or
                ' below, destination 2 and sources 2 to 14 therefore stay as they were.
                Me.CheckBox_Source1ON.Enabled = True
            End If


        Catch ex As Exception
            ' ex.Message is added after the fixed words, so the summary shows the exception's own
            ' text. This replaces the progress message, or the copy summary if the exception came
            ' after it.
            ResultMessage("Backup NOT Complete - There Were Errors!! " & ex.Message, MessageLength.Progress, MessageType.Error)
            ' BackOnAferFail runs after the message. The labels and colours keep whatever state
            ' they had reached when the exception was thrown, and the licence block above is
            ' skipped.
            BackOnAferFail()
        End Try
        ' Runs after a normal finish and after a caught exception.
        CloseDBX()
    End Sub

End Class
