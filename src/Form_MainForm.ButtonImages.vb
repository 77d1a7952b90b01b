' Swaps the images of the main form's buttons and check boxes as the pointer hovers over or leaves
' them, loading each image file from the SysPath folder on every event. Closing the window is
' redirected to Button_Exit_Click. OpenDBX and CloseDBX use OpenCloseDB to open and close the
' CalvaLin.dat database. OpenDBX also opens its first user table and seeks the "CalvaLin Server"
' row, and CloseDBX closes them in reverse order. The file also declares three enums and the
' SHFILEOPSTRUCT structure.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.ComponentModel


Partial Public Class Form_MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Images are reloaded from SysPath on every mouse event. Path.Combine joins the folder and
    ''' the file name with the separator of the system. Bitmap.FromFile throws if the file is
    ''' missing.
    ''' </summary>
    Private Sub Button_Licences_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Licences.MouseLeave
        ' Each call yields a new Bitmap object, so controls showing the same file never share one
        ' Image instance, and replacing one control's image leaves the others untouched.
        Button_Licences.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button128-32red.jpg"))
    End Sub

    ''' <summary>
    ''' Hover shows the name ending in B and leave shows the plain name. The check boxes ShutDown,
    ''' lock and UnlockLog all use this purple pair, so renaming either file means changing all six
    ''' handlers.
    ''' </summary>
    Private Sub CheckBox_ShutDown_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_ShutDown.MouseHover
        CheckBox_ShutDown.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button128-32purpleB.jpg"))
    End Sub

    ''' <summary>
    ''' MouseHover fires only after the pointer rests on the control, so a quick pass may skip it,
    ''' while MouseLeave still fires and just reloads the plain image already shown.
    ''' </summary>
    Private Sub CheckBox_ShutDown_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_ShutDown.MouseLeave
        CheckBox_ShutDown.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button128-32purple.jpg"))
    End Sub

    ''' <summary>
    ''' Exit has its own red pair, separate from the red file Button_Licences returns to on leave.
    ''' </summary>
    Private Sub Button_Exit_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Exit.MouseHover
        Button_Exit.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button128-64redB.jpg"))
    End Sub

    Private Sub Button_Exit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Exit.MouseLeave
        Button_Exit.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button128-64red.jpg"))
    End Sub

    ''' <summary>
    ''' The method name says CheckBox_Lock but the Handles clause names CheckBox_lock. Visual Basic
    ''' identifiers ignore case, so both mean the same control, and the Handles clause, not the
    ''' method name, decides which event runs this.
    ''' </summary>
    Private Sub CheckBox_Lock_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_lock.MouseHover
        CheckBox_lock.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button128-32purpleB.jpg"))
    End Sub

    Private Sub CheckBox_Lock_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_lock.MouseLeave
        CheckBox_lock.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button128-32purple.jpg"))
    End Sub

    ''' <summary>
    ''' UnlockLog shares the purple pair with ShutDown and lock.
    ''' </summary>
    Private Sub CheckBox_UnlockLog_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_UnlockLog.MouseHover
        CheckBox_UnlockLog.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button128-32purpleB.jpg"))
    End Sub

    Private Sub CheckBox_UnlockLog_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_UnlockLog.MouseLeave
        CheckBox_UnlockLog.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button128-32purple.jpg"))
    End Sub

    ''' <summary>
    ''' Button_Log, both Destination buttons and all fourteen Source buttons use the blue pair
    ''' button24-22blueB.jpg and button24-22blue.jpg, so the handlers from here to Button_Backup
    ''' repeat one hover/leave pattern.
    ''' </summary>
    Private Sub Button_Log_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Log.MouseHover
        Button_Log.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_Log_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Log.MouseLeave
        Button_Log.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    ''' <summary>
    ''' The Destination buttons get the same blue hover image as Button_Log.
    ''' </summary>
    Private Sub Button_Destination1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Destination1.MouseHover
        Button_Destination1.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_Destination1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Destination1.MouseLeave
        Button_Destination1.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    ''' <summary>
    ''' Same pair again, bound to Button_Destination2 by its own Handles clause.
    ''' </summary>
    Private Sub Button_Destination2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Destination2.MouseHover
        Button_Destination2.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_Destination2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Destination2.MouseLeave
        Button_Destination2.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    ''' <summary>
    ''' Source buttons run from 1 to 14, each with a hover and a leave method. Another Source button
    ''' would need both methods, with its own Handles clauses, to get the same effect.
    ''' </summary>
    Private Sub Button_Source1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source1.MouseHover
        Button_Source1.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_Source1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source1.MouseLeave
        Button_Source1.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    ''' <summary>
    ''' Lower-case "source" in the method name is immaterial, since Handles Button_Source2 does the
    ''' binding.
    ''' </summary>
    Private Sub Button_source2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source2.MouseHover
        Button_Source2.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source2.MouseLeave
        Button_Source2.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    Private Sub Button_source3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source3.MouseHover
        Button_Source3.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source3.MouseLeave
        Button_Source3.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    ''' <summary>
    ''' If a file is missing, FromFile throws inside the handler before the assignment, so the image
    ''' already shown stays in place.
    ''' </summary>
    Private Sub Button_source4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source4.MouseHover
        Button_Source4.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source4.MouseLeave
        Button_Source4.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    Private Sub Button_source5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source5.MouseHover
        Button_Source5.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source5.MouseLeave
        Button_Source5.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    Private Sub Button_source6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source6.MouseHover
        Button_Source6.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source6.MouseLeave
        Button_Source6.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    Private Sub Button_source7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source7.MouseHover
        Button_Source7.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source7.MouseLeave
        Button_Source7.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    Private Sub Button_source8_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source8.MouseHover
        Button_Source8.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source8_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source8.MouseLeave
        Button_Source8.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    Private Sub Button_source9_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source9.MouseHover
        Button_Source9.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source9_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source9.MouseLeave
        Button_Source9.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    ''' <summary>
    ''' Two-digit numbers follow the same pattern: Button_Source10 to Button_Source14 are each bound
    ''' by their own Handles clause, not by any loop or index.
    ''' </summary>
    Private Sub Button_source10_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source10.MouseHover
        Button_Source10.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source10_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source10.MouseLeave
        Button_Source10.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    Private Sub Button_source11_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source11.MouseHover
        Button_Source11.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source11_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source11.MouseLeave
        Button_Source11.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    Private Sub Button_source12_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source12.MouseHover
        Button_Source12.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source12_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source12.MouseLeave
        Button_Source12.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    Private Sub Button_source13_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source13.MouseHover
        Button_Source13.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source13_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source13.MouseLeave
        Button_Source13.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    Private Sub Button_source14_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source14.MouseHover
        Button_Source14.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blueB.jpg"))
    End Sub

    Private Sub Button_source14_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Source14.MouseLeave
        Button_Source14.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button24-22blue.jpg"))
    End Sub

    ''' <summary>
    ''' Backup uses its own green pair, and no other control in this file loads it.
    ''' </summary>
    Private Sub Button_Backup_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Backup.MouseHover
        Button_Backup.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button128-96greenB.jpg"))
    End Sub

    Private Sub Button_Backup_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Backup.MouseLeave
        Button_Backup.Image = System.Drawing.Bitmap.FromFile(System.IO.Path.Combine(SysPath, "button128-96green.jpg"))
    End Sub

    ''' <summary>
    ''' Setting Cancel to True stops this close, so every attempt to close the window, including the
    ''' title-bar button, goes through Button_Exit_Click, and whether the window then closes depends
    ''' on that method. The CancelEventArgs is passed on as its EventArgs.
    ''' </summary>
    Private Sub Form_MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        e.Cancel = True
        Button_Exit_Click(sender, e)
    End Sub

#Region " Open Close DB stuff"
    ''' <summary>
    ''' TempStr is set to the log folder the registry names, with its path separator, because
    ''' the file name is appended to it directly.
    ''' </summary>
    Private Sub OpenDBX()                              'locates and opens CalvaLin.dat
        TempStr = AddSlash(ReadCurrentDirectory())

        If FileExists(TempStr + "CalvaLin.dat") Then
        End If

        With OpenCloseDB
            ' OpenDB returns at once when its DBOpenFlag is already set, so a second OpenDBX
            ' reuses the open database even if TempStr now names another folder. On failure OpenDB
            ' keeps offering to retry until it succeeds or the program ends.
            .OpenDB(TempStr + "CalvaLin.dat")
            ' WhichOne 0 is padded to "00", so this opens table User00 as a table-type recordset,
            ' first closing any recordset already open.
            .OpenRS(0)                          'open CalvaLin.dat data base

            ' A table-type DAO recordset needs its Index set before Seek, and NameIndex decides
            ' which field the "CalvaLin Server" value is matched against.
            .RS(0).Index = "NameIndex"
            ' Seek only positions the current record. Whether the "CalvaLin Server" row was found
            ' shows in the recordset's NoMatch, not in an error.
            .RS(0).Seek("=", "CalvaLin Server")
        End With
    End Sub

    Private Sub CloseDBX()
        With OpenCloseDB
            ' Recordset before database, the reverse of OpenDBX. Both calls do nothing while their
            ' open flag is False, so calling CloseDBX twice, or before OpenDBX, has no effect.
            .CloseRS(0)                       ' close CalvaLin.dat
            .CloseDB()
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Members take the default values 0, 1 and 2 in declaration order.
    ''' </summary>
    Public Enum enumObjectType As Integer
        StrType
        IntType
        DblType
    End Enum

    ''' <summary>
    ''' The Length of a ResultMessage: 1 lets Timer1 hide the message after 5 seconds.
    ''' </summary>
    Public Enum MessageLength As Integer
        ''' <summary>
        ''' Progress and Ok both equal 1, so they compare equal and a stored value cannot show which
        ''' one was meant.
        ''' </summary>
        Progress = 1
        Ok = 1
    End Enum

    ''' <summary>
    ''' The Colour of a ResultMessage: 1 green, 2 red, 5 brown.
    ''' </summary>
    Public Enum MessageType As Integer
        Ok = 1
        ''' <summary>
        ''' Error is bracketed because it is a Visual Basic keyword.
        ''' </summary>
        [Error] = 2
        Progress = 5
    End Enum

    ''' <summary>
    ''' A Visual Basic Structure is laid out sequentially by default, so the field order here is the
    ''' order a native call taking this structure would read.
    ''' </summary>
    Private Structure SHFILEOPSTRUCT        'type defination for file functions
        Public hwnd As Integer
        Public wFunc As Integer
        Public pFrom As String
        Public pTo As String
        Public fFlags As Short
        Public fAborted As Boolean
        Public hNameMaps As Integer
        Public sProgress As String
    End Structure
End Class
