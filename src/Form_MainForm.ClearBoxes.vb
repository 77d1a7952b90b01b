' Loads the two destination and fourteen source path text boxes from the first entry of
' OpenCloseDB.RS, passing each value through CheckDBNull and RemoveSlash, and offers two reset
' helpers: one blanks the sixteen matching date labels and repaints them, the other empties text
' boxes on the form. The load reads shared state in OpenCloseDB, so RS must already hold at least
' one record with the named fields before OutSlashesAll is called.
Imports System.Data.OleDb
Imports System.io
Imports System.Runtime.InteropServices
Imports ADODB


Partial Public Class Form_MainForm
    Inherits System.Windows.Forms.Form

#Region " Global Variables and Objects "
#End Region

#Region " Database Access Routines "

    Private Sub OutSlashesAll()
        Try
            ' Every assignment reads index 0 of RS, so only the first record is ever shown.
            TextBox_Destination1.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Destination1").Value, enumObjectType.StrType))
            TextBox_Destination2.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Destination2").Value, enumObjectType.StrType))
            ' The log box is not read from the record; its own current text is run through
            ' RemoveSlash again.
            TextBox_Log.Text = RemoveSlash(TextBox_Log.Text)

            ' Source boxes map to database fields named Location1 to Location14, not Source.
            TextBox_Source1.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location1").Value, enumObjectType.StrType))
            TextBox_Source2.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location2").Value, enumObjectType.StrType))
            TextBox_Source3.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location3").Value, enumObjectType.StrType))
            TextBox_Source4.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location4").Value, enumObjectType.StrType))
            TextBox_Source5.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location5").Value, enumObjectType.StrType))
            TextBox_Source6.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location6").Value, enumObjectType.StrType))
            TextBox_Source7.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location7").Value, enumObjectType.StrType))
            TextBox_Source8.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location8").Value, enumObjectType.StrType))
            TextBox_Source9.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location9").Value, enumObjectType.StrType))
            TextBox_Source10.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location10").Value, enumObjectType.StrType))
            TextBox_Source11.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location11").Value, enumObjectType.StrType))
            TextBox_Source12.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location12").Value, enumObjectType.StrType))
            TextBox_Source13.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location13").Value, enumObjectType.StrType))
            TextBox_Source14.Text = RemoveSlash(CheckDBNull(OpenCloseDB.RS(0).Fields("Location14").Value, enumObjectType.StrType))
        Catch ex As Exception
            ' Any failing field read or conversion lands here and skips the rest, so boxes
            ' assigned before the failure keep their new values and later ones keep their old
            ' values.
            MessageBox.Show("Slash Error!", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
    End Sub

#End Region

#Region " Clear Boxes Routines "

    Private Sub ClearDates()
        ' Date labels get a single space rather than an empty string.
        Label_Destination1Date.Text = " "
        Label_Destination2Date.Text = " "
        Label_Source1Date.Text = " "
        Label_Source2Date.Text = " "
        Label_Source3Date.Text = " "
        Label_Source4Date.Text = " "
        Label_Source5Date.Text = " "
        Label_Source6Date.Text = " "
        Label_Source7Date.Text = " "
        Label_Source8Date.Text = " "
        Label_Source9Date.Text = " "
        Label_Source10Date.Text = " "
        Label_Source11Date.Text = " "
        Label_Source12Date.Text = " "
        Label_Source13Date.Text = " "
        Label_Source14Date.Text = " "

        ' Refresh repaints each label at once, so the blanked dates show even if the calling code
        ' keeps the UI thread busy afterwards.
        Label_Destination1Date.Refresh()
        Label_Destination2Date.Refresh()
        Label_Source1Date.Refresh()
        Label_Source2Date.Refresh()
        Label_Source3Date.Refresh()
        Label_Source4Date.Refresh()
        Label_Source5Date.Refresh()
        Label_Source6Date.Refresh()
        Label_Source7Date.Refresh()
        Label_Source8Date.Refresh()
        Label_Source9Date.Refresh()
        Label_Source10Date.Refresh()
        Label_Source11Date.Refresh()
        Label_Source12Date.Refresh()
        Label_Source13Date.Refresh()
        Label_Source14Date.Refresh()
    End Sub

    ' *****************************************************
    ' ***** Used to clear ALL TextBoxes in form       *****
    ' *****************************************************
    Private Sub ClearAllBoxes()
        ' Me.Controls holds only the form's direct children and there is no recursion, so text
        ' boxes placed inside panels, group boxes or tab pages are left untouched.
        For Each mycontrol As Control In Me.Controls
            If TypeOf mycontrol Is TextBox Then
                mycontrol.Text = ""
            End If
        Next
    End Sub

#End Region

End Class
