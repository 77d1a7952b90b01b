' Applies a fixed look to the main form's controls: two blue tones, transparent backgrounds,
' sunken borders, centred check glyphs and button images read from JPEG files. The controls form
' repeated rows named Log, Destination1 to Destination2 and Source1 to Source14, plus standalone
' buttons and status labels, and each row group gets the same settings. Every image path is built
' from the shared SysPath field and stored in the shared ImagePath field. SysPath therefore has to
' name the folder holding those image files before this runs. Any call overwrites whatever colour,
' border or image those controls had, so it can restore this look after other code changes it.
Option Strict Off
Option Explicit On

Imports ADODB
Imports DAO
Partial Public Class Form_MainForm
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Sets properties in a fixed top-to-bottom order: text box colours, date labels, button
    ''' images, name labels, status labels, the two check box sets, then the T labels. If
    ''' Image.FromFile throws partway through, the controls handled earlier keep their new look and
    ''' the later ones keep their old one.
    ''' </summary>
    Private Sub ClearSource()
        Dim MyColor As System.Drawing.Color
        Dim MyColor2 As System.Drawing.Color
        Dim MyColor3 As System.Drawing.Color
        ' Color.FromArgb with three arguments gives an opaque colour (alpha 255). Here MyColor is
        ' the lighter blue (187, 222, 254), and the next two are the deeper blue (129, 194, 254).
        MyColor = System.Drawing.Color.FromArgb(187, 222, 254)
        MyColor2 = System.Drawing.Color.FromArgb(129, 194, 254)
        ' MyColor3 has the same components as MyColor2 and is read once below, for
        ' Label_RemoveBackupList.
        MyColor3 = System.Drawing.Color.FromArgb(129, 194, 254)
        ' The lighter blue goes to the in/out box, the blocking label and the 17 row text boxes
        ' (Log, 2 destinations, 14 sources). These controls keep an opaque background rather than
        ' showing the form behind them.
        NewInOutBox.BackColor = MyColor
        Label_Blocking.BackColor = MyColor
        TextBox_Log.BackColor = MyColor
        TextBox_Destination1.BackColor = MyColor
        TextBox_Destination2.BackColor = MyColor
        TextBox_Source1.BackColor = MyColor
        TextBox_Source2.BackColor = MyColor
        TextBox_Source3.BackColor = MyColor
        TextBox_Source4.BackColor = MyColor
        TextBox_Source5.BackColor = MyColor
        TextBox_Source6.BackColor = MyColor
        TextBox_Source7.BackColor = MyColor
        TextBox_Source8.BackColor = MyColor
        TextBox_Source9.BackColor = MyColor
        TextBox_Source10.BackColor = MyColor
        TextBox_Source11.BackColor = MyColor
        TextBox_Source12.BackColor = MyColor
        TextBox_Source13.BackColor = MyColor
        TextBox_Source14.BackColor = MyColor


        ' The date labels cover 16 rows, the destinations and sources but not Log. Transparent
        ' works on a Label because WinForms paints the parent's background behind it, so whatever
        ' the parent draws shows through.
        Label_Destination1Date.BackColor = System.Drawing.Color.Transparent
        Label_Destination2Date.BackColor = System.Drawing.Color.Transparent
        Label_Source1Date.BackColor = System.Drawing.Color.Transparent
        Label_Source2Date.BackColor = System.Drawing.Color.Transparent
        Label_Source3Date.BackColor = System.Drawing.Color.Transparent
        Label_Source4Date.BackColor = System.Drawing.Color.Transparent
        Label_Source5Date.BackColor = System.Drawing.Color.Transparent
        Label_Source6Date.BackColor = System.Drawing.Color.Transparent
        Label_Source7Date.BackColor = System.Drawing.Color.Transparent
        Label_Source8Date.BackColor = System.Drawing.Color.Transparent
        Label_Source9Date.BackColor = System.Drawing.Color.Transparent
        Label_Source10Date.BackColor = System.Drawing.Color.Transparent
        Label_Source11Date.BackColor = System.Drawing.Color.Transparent
        Label_Source12Date.BackColor = System.Drawing.Color.Transparent
        Label_Source13Date.BackColor = System.Drawing.Color.Transparent
        Label_Source14Date.BackColor = System.Drawing.Color.Transparent
        ' Fixed3D gives each date label a sunken border. It draws the cell outline that the
        ' transparent background no longer supplies.
        Label_Destination1Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Destination2Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source1Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source2Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source3Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source4Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source5Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source6Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source7Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source8Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source9Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source10Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source11Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source12Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source13Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source14Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

        ' ImagePath is not declared in this method, so it is shared with the rest of the class. After
        ' this method returns it holds the last path assigned here, the red label image. Path.Combine
        ' adds the separator only where SysPath lacks one.
        ImagePath = System.IO.Path.Combine(SysPath, "button24-22blue.jpg")
        ' Each Image.FromFile call decodes the file again and returns a separate Image, so these
        ' 17 buttons hold 17 bitmaps. GDI+ keeps the file open while an Image loaded this way
        ' exists. A missing file raises FileNotFoundException, and a file that is not a valid
        ' image raises OutOfMemoryException.
        Button_Log.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Destination1.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Destination2.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source1.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source2.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source3.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source4.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source5.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source6.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source7.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source8.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source9.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source10.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source11.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source12.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source13.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Source14.Image = System.Drawing.Image.FromFile(ImagePath)

        ' ImagePath is reassigned before each group, so every group reads only the file named just
        ' above it. Load, Save and Test share one file.
        ImagePath = System.IO.Path.Combine(SysPath, "button128-32yellow.jpg")
        Button_Load.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Save.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_Test.Image = System.Drawing.Image.FromFile(ImagePath)
        ' The reset, reinstall and server admin buttons share a second file.
        ImagePath = System.IO.Path.Combine(SysPath, "button128-32blue.jpg")
        Button_ResetSpecial.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_ReinstallServer.Image = System.Drawing.Image.FromFile(ImagePath)
        Button_ServerAdmin.Image = System.Drawing.Image.FromFile(ImagePath)
        ImagePath = System.IO.Path.Combine(SysPath, "button128-32red.jpg")
        Button_Licences.Image = System.Drawing.Image.FromFile(ImagePath)
        ImagePath = System.IO.Path.Combine(SysPath, "button128-64red.jpg")
        Button_Exit.Image = System.Drawing.Image.FromFile(ImagePath)
        ' CheckBox.Image is drawn on the check box face, so the three option check boxes get
        ' button artwork like the push buttons.
        ImagePath = System.IO.Path.Combine(SysPath, "button128-32purple.jpg")
        CheckBox_ShutDown.Image = System.Drawing.Image.FromFile(ImagePath)
        CheckBox_lock.Image = System.Drawing.Image.FromFile(ImagePath)
        CheckBox_UnlockLog.Image = System.Drawing.Image.FromFile(ImagePath)
        ImagePath = System.IO.Path.Combine(SysPath, "button128-96green.jpg")
        Button_Backup.Image = System.Drawing.Image.FromFile(ImagePath)
        ImagePath = System.IO.Path.Combine(SysPath, "button576-32label.jpg")
        ' Label_Heading is the only control that gets this file. A label's Image is painted over
        ' its BackColor, which this method leaves unchanged for the heading.
        Label_Heading.Image = System.Drawing.Image.FromFile(ImagePath)

        ' These name labels cover all 17 rows, the Log row included, and get the same
        ' transparent-plus-sunken treatment as the date labels above.
        Label_Log.BackColor = System.Drawing.Color.Transparent
        Label_Destination1.BackColor = System.Drawing.Color.Transparent
        Label_Destination2.BackColor = System.Drawing.Color.Transparent
        Label_Source1.BackColor = System.Drawing.Color.Transparent
        Label_Source2.BackColor = System.Drawing.Color.Transparent
        Label_Source3.BackColor = System.Drawing.Color.Transparent
        Label_Source4.BackColor = System.Drawing.Color.Transparent
        Label_Source5.BackColor = System.Drawing.Color.Transparent
        Label_Source6.BackColor = System.Drawing.Color.Transparent
        Label_Source7.BackColor = System.Drawing.Color.Transparent
        Label_Source8.BackColor = System.Drawing.Color.Transparent
        Label_Source9.BackColor = System.Drawing.Color.Transparent
        Label_Source10.BackColor = System.Drawing.Color.Transparent
        Label_Source11.BackColor = System.Drawing.Color.Transparent
        Label_Source12.BackColor = System.Drawing.Color.Transparent
        Label_Source13.BackColor = System.Drawing.Color.Transparent
        Label_Source14.BackColor = System.Drawing.Color.Transparent
        Label_Log.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Destination1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Destination2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

        ' The last-backup label matches the row labels: a transparent background with a sunken
        ' border.
        Label_LastBackup.BackColor = System.Drawing.Color.Transparent
        Label_LastBackup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        ' Label_RemoveBackupList is the only control given the deeper blue, and it is opaque,
        ' unlike its transparent neighbours.
        Label_RemoveBackupList.BackColor = MyColor3
        Label_Licence.BackColor = System.Drawing.Color.Transparent
        Label_Users.BackColor = System.Drawing.Color.Transparent
        Label_DemoMode.BackColor = System.Drawing.Color.Transparent
        ' Licence, Users and DemoMode get a border here and an image just below, so each shows its
        ' picture inside a sunken frame.
        Label_Licence.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Users.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_DemoMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        ' Licence and Users share one file, but each still gets its own decoded Image.
        ImagePath = System.IO.Path.Combine(SysPath, "button128-32label.jpg")
        Label_Licence.Image = System.Drawing.Image.FromFile(ImagePath)
        Label_Users.Image = System.Drawing.Image.FromFile(ImagePath)
        ' DemoMode gets a different file from Licence and Users, and this is the final value left
        ' in ImagePath.
        ImagePath = System.IO.Path.Combine(SysPath, "button128-32labelred.jpg")
        Label_DemoMode.Image = System.Drawing.Image.FromFile(ImagePath)

        ' The ON check boxes cover 16 rows with no Log entry, matching the date labels rather than
        ' the name labels.
        CheckBox_Destination1ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Destination2ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source1ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source2ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source3ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source4ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source5ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source6ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source7ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source8ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source9ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source10ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source11ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source12ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source13ON.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source14ON.BackColor = System.Drawing.Color.Transparent
        ' CheckAlign MiddleCenter places the check glyph at the centre of each control's bounds,
        ' so the box sits in the middle of its cell whatever the control's width.
        CheckBox_Destination1ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Destination2ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source1ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source2ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source3ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source4ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source5ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source6ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source7ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source8ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source9ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source10ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source11ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source12ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source13ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source14ON.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter

        ' The second check box set gets exactly the same two settings as the ON set, again for 16
        ' rows without a Log entry.
        CheckBox_Destination1.BackColor = System.Drawing.Color.Transparent
        CheckBox_Destination2.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source1.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source2.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source3.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source4.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source5.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source6.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source7.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source8.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source9.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source10.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source11.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source12.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source13.BackColor = System.Drawing.Color.Transparent
        CheckBox_Source14.BackColor = System.Drawing.Color.Transparent
        CheckBox_Destination1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Destination2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source7.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source8.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source9.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source10.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source11.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source12.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source13.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckBox_Source14.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter

        ' The T labels return to the full 17-row set, Log included, like the name labels.
        Label_LogT.BackColor = System.Drawing.Color.Transparent
        Label_Destination1T.BackColor = System.Drawing.Color.Transparent
        Label_Destination2T.BackColor = System.Drawing.Color.Transparent
        Label_Source1T.BackColor = System.Drawing.Color.Transparent
        Label_Source2T.BackColor = System.Drawing.Color.Transparent
        Label_Source3T.BackColor = System.Drawing.Color.Transparent
        Label_Source4T.BackColor = System.Drawing.Color.Transparent
        Label_Source5T.BackColor = System.Drawing.Color.Transparent
        Label_Source6T.BackColor = System.Drawing.Color.Transparent
        Label_Source7T.BackColor = System.Drawing.Color.Transparent
        Label_Source8T.BackColor = System.Drawing.Color.Transparent
        Label_Source9T.BackColor = System.Drawing.Color.Transparent
        Label_Source10T.BackColor = System.Drawing.Color.Transparent
        Label_Source11T.BackColor = System.Drawing.Color.Transparent
        Label_Source12T.BackColor = System.Drawing.Color.Transparent
        Label_Source13T.BackColor = System.Drawing.Color.Transparent
        Label_Source14T.BackColor = System.Drawing.Color.Transparent
        ' This border loop is the last step. By the time it runs, every image has loaded without
        ' error, so a row of T labels with no border points to an exception raised earlier in the
        ' method.
        Label_LogT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Destination1T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Destination2T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source1T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source2T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source3T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source4T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source5T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source6T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source7T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source8T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source9T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source10T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source11T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source12T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source13T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label_Source14T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

    End Sub
End Class
