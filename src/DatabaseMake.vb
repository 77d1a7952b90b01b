' Creates an encrypted DAO database file holding one table, User00, with an index on Name, then
' runs a JRO compaction that writes the final file and deletes the source. Makedb builds the
' schema through the default DAO workspace, closes it, and calls CompactDB, which only forwards to
' CompactDBNew. Both methods share module-level path strings, so CompactDBNew works in the folder
' given to the most recent Makedb call. CorrectLength stands apart: it left-pads a short string
' with zeros to four characters.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports DAO

''' <summary>
''' Builds the settings database as ToCompress.dat and compacts it into CalvaLin.dat. PathLoc, set
''' by Makedb, is shared with CompactDBNew, so compacting depends on Makedb having run first.
''' </summary>
Module DatabaseMake
    ''' <summary>
    ''' Module-level DAO handles persist between calls. Ff also serves as the loop variable of the
    ''' AllowZeroLength pass in Makedb.
    ''' </summary>
    Dim Ws As DAO.Workspace
    Dim DB As DAO.Database
    Dim Tb As DAO.TableDef
    Dim Ix As DAO.Index
    Dim Ff As DAO.Field
    Dim Ww As Integer
    Dim Xx As Integer
    Dim Yy As Integer
    Dim Zz As Integer
    ''' <summary>
    ''' These are scratch path strings shared by both methods. CompactDBNew overwrites XxStr, which
    ''' Makedb left holding the full ToCompress.dat path.
    ''' </summary>
    Dim XxStr As String
    Dim YyStr As String
    Dim ZzStr As String
    ''' <summary>
    ''' Holds the target folder, with or without a trailing backslash; each method adds one when it
    ''' is missing. For example, "Settings" becomes "Settings\ToCompress.dat".
    ''' </summary>
    Dim PathLoc As String
    Dim XxLogic As Boolean
    Dim YyLogic As Boolean
    Dim ZzLogic As Boolean
    ''' <summary>
    ''' A single engine instance serves every Makedb call. Workspaces(0) is its default workspace.
    ''' </summary>
    Dim DAODBEngine_definst As New DAO.DBEngine
    Dim MainF As New Form_MainForm

    Public Sub Makedb(ByVal Location As String)
        PathLoc = Location
        Ws = DAODBEngine_definst.Workspaces(0)
        XxStr = PathLoc
        If Not XxStr.EndsWith("\") Then
            XxStr = XxStr & "\"
        End If
        XxStr = XxStr & "ToCompress.dat"
        ' Dir returns an empty string when nothing matches, so a leftover file is deleted only if
        ' present. CreateDatabase raises an error when the file already exists.
        If Dir(XxStr) <> "" Then
            Kill(XxStr)
        End If
        ' The dbEncrypt option creates the file encrypted.
        DB = Ws.CreateDatabase(XxStr, ";LANGID=0x0409;CP=1252;COUNTRY=0", DAO.DatabaseTypeEnum.dbEncrypt)
        ' Builds 85 fields in all: Ref, Name, two destination groups (text, flag, date), Server,
        ' fifteen location groups of five fields each, and ShutDown. Every text field holds up to
        ' 200 characters.
        Tb = DB.CreateTableDef("User00")

        With Tb
            .Fields.Append(.CreateField("Ref", DAO.DataTypeEnum.dbDouble))
            .Fields.Append(.CreateField("Name", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Destination1", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Destination1ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Destination1Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Destination2", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Destination2ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Destination2Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Server", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location1", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location1Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location1Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location1SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location1ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location2", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location2Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location2Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location2SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location2ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location3", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location3Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location3Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location3SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location3ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location4", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location4Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location4Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location4SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location4ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location5", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location5Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location5Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location5SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location5ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location6", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location6Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location6Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location6SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location6ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location7", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location7Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location7Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location7SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location7ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location8", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location8Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location8Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location8SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location8ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location9", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location9Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location9Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location9SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location9ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location10", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location10Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location10Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location10SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location10ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location11", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location11Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location11Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location11SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location11ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location12", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location12Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location12Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location12SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location12ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location13", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location13Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location13Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location13SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location13ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location14", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location14Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location14Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location14SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location14ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location15", DAO.DataTypeEnum.dbText, 200))
            .Fields.Append(.CreateField("Location15Date", DAO.DataTypeEnum.dbDate))
            .Fields.Append(.CreateField("Location15Sync", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location15SyncON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("Location15ON", DAO.DataTypeEnum.dbBoolean))
            .Fields.Append(.CreateField("ShutDown", DAO.DataTypeEnum.dbBoolean))
        End With
        ' Lets text fields hold an empty string instead of requiring Null. Only text fields take
        ' this property; DAO refuses it on the number, date and Yes/No fields.
        For Each Ff In Tb.Fields
            If Ff.Type = DAO.DataTypeEnum.dbText Then Ff.AllowZeroLength = True
        Next Ff
        ' The index covers Name and is neither unique nor primary, so several rows may share a
        ' name. It references the Name field, so it must be built after that field is appended.
        Ix = Tb.CreateIndex()
        With Ix
            .Name = "NameIndex"
            .Fields.Append(Ix.CreateField("Name"))
            .Unique = False
            .Primary = False
        End With

        Tb.Indexes.Append(Ix)
        DB.TableDefs.Append(Tb)
        ' Closing the database and workspace releases the file, so the compaction can open
        ' ToCompress.dat as its source.
        DB.Close()
        Ws.Close()
        ' Compacting removes ToCompress.dat, leaving only CalvaLin.dat.
        Call CompactDB()
    End Sub
    ''' <summary>
    ''' Each branch adds one zero and feeds the next test, so short inputs climb to four characters.
    ''' For example, "7" becomes "07", then "007", then "0007". "45" becomes "045", then "0045". An
    ''' empty string matches no branch and returns empty, and strings of four or more characters are
    ''' returned unchanged. With no As clause, the result is typed Object.
    ''' </summary>
    Public Function CorrectLength(ByVal TimeStr As String)
        If TimeStr.Length = 1 Then
            TimeStr = "0" & TimeStr
        End If
        If TimeStr.Length = 2 Then
            TimeStr = "0" & TimeStr
        End If
        If TimeStr.Length = 3 Then
            TimeStr = "0" & TimeStr
        End If
        Return TimeStr
    End Function
    ''' <summary>
    ''' This passes straight through to CompactDBNew, the path Makedb uses.
    ''' </summary>
    Public Sub CompactDB()
        Call CompactDBNew()
    End Sub
    ''' <summary>
    ''' Precondition: PathLoc must already be set by Makedb. Called alone, this compacts the
    ''' existing CalvaLin.dat in place: it renames that file to ToCompress.dat, compacts it back,
    ''' and deletes the renamed copy. After Makedb, ToCompress.dat exists, so any old CalvaLin.dat
    ''' is deleted and replaced by the fresh empty schema. At least one of the two files must exist,
    ''' or Rename raises an error.
    ''' </summary>
    Public Sub CompactDBNew()
        Dim Engine As New JRO.JetEngine
        Dim SourceConnection As String
        Dim TargetConnection As String

        XxStr = PathLoc
        If Not XxStr.EndsWith("\") Then
            XxStr = XxStr & "\"
        End If
        ' YyStr is the compaction source and ZzStr is the target. Both sit in the same folder.
        YyStr = XxStr & "ToCompress.dat"
        ZzStr = XxStr & "CalvaLin.dat"
 
        If Dir(YyStr) = "" Then ' this is if the backup is running it will be in CalvaLin.dat
            Rename(ZzStr, YyStr)
        End If
        ' The compact target must not exist, so an old CalvaLin.dat is deleted. After the rename
        ' above it is already gone.
        If Dir(ZzStr) <> "" Then
            Kill(ZzStr)
        End If
        SourceConnection = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & YyStr
        ' Only the target string sets the Jet OLE DB engine type.
        TargetConnection = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & ZzStr & ";Jet OLEDB:Engine Type=5"
        ' If compaction raises an error, the Kill below is skipped and ToCompress.dat remains. The
        ' next call then finds it and compacts it without renaming CalvaLin.dat.
        Engine.CompactDatabase(SourceConnection, TargetConnection)
        ' Deleting the source is what leaves CalvaLin.dat as the only file after a successful run.
        Kill(YyStr)
        ' This drops the module's reference to the COM engine once compaction is finished.
        Engine = Nothing
    End Sub
End Module
