' Holds one DAO database and its recordsets for the form. OpenDB opens the database file, OpenRS
' opens one "User" table into RS(0), and CloseRS and CloseDB release them. DBOpenFlag and
' RSOpenFlag record what is open, so a repeated OpenDB returns early and a close with nothing open
' does nothing. The database must be opened before a recordset. Failures show a message box and
' can end the program.
Imports System.ComponentModel
Imports DAO
Imports ADODB
Imports JRO  'compectact DB to be used with .mdb only.

Public Class OpenCloseDB
    Inherits System.ComponentModel.Component

    Private DAODBEngine_definst As New DAO.DBEngine     ' Set an instance of the DBEngine object.
    Private Ws As DAO.Workspace                ' Create a DAO Workspace object.
    Private DB As DAO.Database                 ' Create a DAO database object.
    Private Tb As DAO.TableDef             ' Create a DAO Table definition.
    ''' <summary>
    ''' RS(20) has 21 slots, 0 to 20, but the methods of this class use only RS(0).
    ''' </summary>
    Public RS(20) As DAO.Recordset         ' Create a DAO recordset object.
    ''' <summary>
    ''' With no As clause, the field is typed Object.
    ''' </summary>
    Public TotalUsers = 20
    Dim Xx As Integer
    Dim Yy As Integer
    Dim Zz As Integer
    Dim XxStr As String
    Dim YyStr As String
    Dim ZzStr As String
    Dim XxLogic As Boolean
    Dim YyLogic As Boolean
    Dim ZzLogic As Boolean
    Public DBOpenFlag As Boolean
    Public RSOpenFlag As Boolean
    Public RSOpenNumber As Integer
    Public PathSt As String

    Public Sub AddPasword(ByVal DatabaseName As String)
        XxStr = DatabaseName
        Try
            If XxStr.EndsWith("\") = False Then
                XxStr = XxStr + "\"
            End If
            XxStr = DatabaseName
            ' Opens the database exclusively and read-write, sets a new password and closes it.
            ' Any failure ends the program whichever button is pressed.
            DB = DAODBEngine_definst.OpenDatabase(XxStr, True, False, ";pwd=")
            DB.NewPassword("", "DB_PASSWORD_PLACEHOLDER")              ' add a password if one exists already needs tomake new database

            DB.Close()
            DB = Nothing

        Catch ex As Exception
            Xx = MessageBox.Show("Logfile cannot open ErrorX1  " + XxStr, "CalvaLin.dat file cannot be found or opened, OK to try again", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
            End
        End Try
    End Sub

    Public Sub OpenDB(ByVal DatabaseName As String)
Top1:   Try
            If DBOpenFlag Then Exit Sub
            XxStr = DatabaseName
            If XxStr.EndsWith("\") = False Then
                XxStr = XxStr + "\"
            End If
            XxStr = DatabaseName
            DB = DAODBEngine_definst.OpenDatabase(XxStr, False, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
            DBOpenFlag = True

        Catch ex As Exception
            Xx = MessageBox.Show("Logfile cannot open Error X2  " + XxStr, "CalvaLin.dat file cannot be found or opened, OK to try again", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
            If Xx = DialogResult.Cancel Then
                End
            Else
                ' OK retries from Top1, so the loop repeats until the open succeeds or Cancel ends
                ' the program.
                GoTo Top1
            End If
        End Try
    End Sub

    Public Sub OpenRS(ByVal WhichOne As Integer)
        Try
            If RSOpenFlag Then                   ' if already open close it
                CloseRS(WhichOne)
            End If
            ' Numbers below 10 get a leading zero: 3 opens User03, 12 opens User12.
            If WhichOne > 9 Then
                XxStr = CStr(WhichOne)
            Else
                XxStr = "0" & CStr(WhichOne)
            End If
            ' Whatever WhichOne is, the recordset goes to RS(0), tracked by the single RSOpenFlag.
            RS(0) = DB.OpenRecordset("User" + XxStr, RecordsetTypeEnum.dbOpenTable)
            RSOpenFlag = True

        Catch ex As Exception
            Xx = MessageBox.Show("Logfile cannot open Error X3  " + XxStr, "CalvaLin.dat file cannot be found or opened, OK to try again", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
            If Xx = DialogResult.Cancel Then
                End
            Else
                ' OK returns with RSOpenFlag still False.
                Exit Sub
            End If
        End Try
    End Sub

    Public Sub CloseRS(ByVal WhichOne As Integer)
        If Not RSOpenFlag Then Exit Sub
        RS(0).Close()                  ' close recordsets
        RS(0) = Nothing
        RSOpenFlag = False
    End Sub

    Public Sub CloseDB()                                        ' close Data base, make sure all are closed

        If Not DBOpenFlag Then Exit Sub
        DB.Close()
        DB = Nothing

        DBOpenFlag = False
    End Sub

End Class
