' Stand-in for Microsoft's DAO (Data Access Objects) COM library of the Jet database engine, which
' cannot be had here. Only the members CalvaLin calls are here. A database is a System.Data.DataSet
' kept with its schema in the one file its path names, so every PC that opens the file sees the same
' log. Each change is written to the file at once. The password and each table's indexes are kept
' in the schema as extended properties.
Imports System.Security.Cryptography
Imports System.Text

Namespace DAO

    Public Enum DataTypeEnum
        dbBoolean = 1
        dbDouble = 7
        dbDate = 8
        dbText = 10
    End Enum

    Public Enum DatabaseTypeEnum
        dbEncrypt = 2
    End Enum

    Public Enum RecordsetTypeEnum
        dbOpenTable = 1
    End Enum

    Public Class DBEngine
        Public ReadOnly Property Workspaces(ByVal Item As Integer) As Workspace
            Get
                Return New Workspace
            End Get
        End Property

        ''' <summary>
        ''' Connect is ";pwd=password". A password that differs from the stored one is refused.
        ''' </summary>
        Public Function OpenDatabase(ByVal Name As String, ByVal Exclusive As Boolean, ByVal [ReadOnly] As Boolean, ByVal Connect As String) As Database
            Dim Db As New Database(Name)
            Db.Data.ReadXml(Name, XmlReadMode.ReadSchema)
            Db.CheckPassword(Connect.Substring(Connect.ToLower.IndexOf("pwd=") + 4))
            Return Db
        End Function
    End Class

    Public Class Workspace
        ''' <summary>
        ''' Makes a new, empty database file. Locale and Options are accepted and not used.
        ''' </summary>
        Public Function CreateDatabase(ByVal Name As String, ByVal Locale As String, ByVal Options As DatabaseTypeEnum) As Database
            If File.Exists(Name) Then Throw New IOException("Database already exists.")
            Dim Db As New Database(Name)
            Db.Password = ""
            Db.Save()
            Return Db
        End Function

        Public Sub Close()
        End Sub
    End Class

    Public Class Database
        Friend ReadOnly Path As String
        Friend ReadOnly Data As New DataSet("Database")
        Public ReadOnly TableDefs As New TableDefs(Me)

        Friend Sub New(ByVal Path As String)
            Me.Path = Path
        End Sub

        ''' <summary>
        ''' Only a hash of the password is kept in the file.
        ''' </summary>
        Friend WriteOnly Property Password As String
            Set(ByVal Value As String)
                Data.ExtendedProperties("Password") = Hash(Value)
            End Set
        End Property

        Friend Sub CheckPassword(ByVal Given As String)
            If CStr(Data.ExtendedProperties("Password")) <> Hash(Given) Then
                Throw New UnauthorizedAccessException("Not a valid password.")
            End If
        End Sub

        Private Shared Function Hash(ByVal Text As String) As String
            Using Sha As SHA256 = SHA256.Create()
                Return Convert.ToBase64String(Sha.ComputeHash(Encoding.UTF8.GetBytes(Text)))
            End Using
        End Function

        Friend Sub Save()
            Data.AcceptChanges()
            Data.WriteXml(Path, XmlWriteMode.WriteSchema)
        End Sub

        Public Function CreateTableDef(ByVal Name As String) As TableDef
            Return New TableDef(Name)
        End Function

        ''' <summary>
        ''' Changes the password only when OldPassword is the one stored.
        ''' </summary>
        Public Sub NewPassword(ByVal OldPassword As String, ByVal NewPassword As String)
            CheckPassword(OldPassword)
            Password = NewPassword
            Save()
        End Sub

        Public Function OpenRecordset(ByVal Name As String, ByVal Type As RecordsetTypeEnum) As Recordset
            If Not Data.Tables.Contains(Name) Then Throw New ArgumentException("Table not found: " & Name)
            Return New Recordset(Me, Data.Tables(Name))
        End Function

        Public Sub Close()
        End Sub
    End Class

    Public Class TableDefs
        Private ReadOnly Db As Database

        Friend Sub New(ByVal Db As Database)
            Me.Db = Db
        End Sub

        ''' <summary>
        ''' Adds the table to the database file: Yes/No fields default to False, others to Null.
        ''' </summary>
        Public Sub Append(ByVal Def As TableDef)
            Dim Table As New DataTable(Def.Name)
            For Each F As Field In Def.Fields
                Dim Column As DataColumn
                Select Case F.Type
                    Case DataTypeEnum.dbBoolean
                        Column = Table.Columns.Add(F.Name, GetType(Boolean))
                        Column.DefaultValue = False
                    Case DataTypeEnum.dbDouble
                        Table.Columns.Add(F.Name, GetType(Double))
                    Case DataTypeEnum.dbDate
                        Table.Columns.Add(F.Name, GetType(DateTime))
                    Case Else
                        Column = Table.Columns.Add(F.Name, GetType(String))
                        Column.MaxLength = F.Size
                End Select
            Next
            For Each Ix As Index In Def.Indexes
                Table.ExtendedProperties(Ix.Name) = Ix.Fields(0).Name
            Next
            Db.Data.Tables.Add(Table)
            Db.Save()
        End Sub
    End Class

    Public Class TableDef
        Public ReadOnly Name As String
        Public ReadOnly Fields As New Fields
        Public ReadOnly Indexes As New Indexes

        Friend Sub New(ByVal Name As String)
            Me.Name = Name
        End Sub

        Public Function CreateField(ByVal Name As String, ByVal Type As DataTypeEnum, Optional ByVal Size As Integer = 255) As Field
            Return New Field(Name, Type, Size)
        End Function

        Public Function CreateIndex() As Index
            Return New Index
        End Function
    End Class

    Public Class Fields
        Inherits List(Of Field)

        Public Sub Append(ByVal F As Field)
            Add(F)
        End Sub
    End Class

    Public Class Indexes
        Inherits List(Of Index)

        Public Sub Append(ByVal Ix As Index)
            Add(Ix)
        End Sub
    End Class

    Public Class Index
        Public Name As String
        Public Unique As Boolean
        Public Primary As Boolean
        Public ReadOnly Fields As New Fields

        Public Function CreateField(ByVal Name As String) As Field
            Return New Field(Name, DataTypeEnum.dbText, 0)
        End Function
    End Class

    ''' <summary>
    ''' A field of a table definition, or of a recordset's current record.
    ''' </summary>
    Public Class Field
        Public ReadOnly Name As String
        Public ReadOnly Type As DataTypeEnum
        Public ReadOnly Size As Integer
        Private ReadOnly Rs As Recordset
        Private ZeroLength As Boolean

        Friend Sub New(ByVal Name As String, ByVal Type As DataTypeEnum, ByVal Size As Integer)
            Me.Name = Name
            Me.Type = Type
            Me.Size = Size
        End Sub

        Friend Sub New(ByVal Rs As Recordset, ByVal Name As String)
            Me.Rs = Rs
            Me.Name = Name
        End Sub

        ''' <summary>
        ''' Only a text field can be set to take an empty string; any other type refuses it.
        ''' </summary>
        Public Property AllowZeroLength As Boolean
            Get
                Return ZeroLength
            End Get
            Set(ByVal Allow As Boolean)
                If Type <> DataTypeEnum.dbText Then Throw New InvalidOperationException("Invalid operation.")
                ZeroLength = Allow
            End Set
        End Property

        ''' <summary>
        ''' Reads the record being added or edited, else the current record; Null is DBNull.Value.
        ''' Only a record being added or edited can be written.
        ''' </summary>
        Public Property Value As Object
            Get
                Return If(Rs.Pending, Rs.Current)(Name)
            End Get
            Set(ByVal NewValue As Object)
                If Rs.Pending Is Nothing Then Throw New InvalidOperationException("Update without AddNew or Edit.")
                Rs.Pending(Name) = NewValue
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A table-type recordset. Without an Index the records come in the order they were added; with
    ''' one, in the order of the index's field, text compared without regard to case as Jet does.
    ''' </summary>
    Public Class Recordset
        Private ReadOnly Db As Database
        Private ReadOnly Table As DataTable
        Private IndexField As String
        Private Adding As Boolean
        Friend Current As DataRow
        Friend Pending As DataRow
        Public NoMatch As Boolean

        Friend Sub New(ByVal Db As Database, ByVal Table As DataTable)
            Me.Db = Db
            Me.Table = Table
            MoveFirst()
        End Sub

        Public WriteOnly Property Index As String
            Set(ByVal Value As String)
                IndexField = CStr(Table.ExtendedProperties(Value))
            End Set
        End Property

        Public ReadOnly Property Fields(ByVal Name As String) As Field
            Get
                If Not Table.Columns.Contains(Name) Then Throw New ArgumentException("Item not found in this collection: " & Name)
                Return New Field(Me, Name)
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Return Current Is Nothing
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                Return Table.Rows.Count
            End Get
        End Property

        Private Function Rows() As DataRow()
            If IndexField = "" Then Return Table.Select()
            Return Table.Select("", "[" & IndexField & "]")
        End Function

        Private Sub DropPending()
            If Pending IsNot Nothing And Not Adding Then Pending.CancelEdit()
            Pending = Nothing
        End Sub

        Public Sub MoveFirst()
            DropPending()
            Dim All As DataRow() = Rows()
            Current = If(All.Length > 0, All(0), Nothing)
        End Sub

        Public Sub MoveNext()
            DropPending()
            If Current Is Nothing Then Throw New InvalidOperationException("No current record.")
            Dim All As DataRow() = Rows()
            Dim At As Integer = Array.IndexOf(All, Current) + 1
            Current = If(At < All.Length, All(At), Nothing)
        End Sub

        ''' <summary>
        ''' Moves to the first record, in index order, whose index field equals Key; NoMatch tells
        ''' whether there is one. Only "=" is used by CalvaLin.
        ''' </summary>
        Public Sub Seek(ByVal Comparison As String, ByVal Key As Object)
            DropPending()
            Current = Nothing
            For Each Row As DataRow In Rows()
                If String.Compare(Row(IndexField).ToString, CStr(Key), True) = 0 Then
                    Current = Row
                    Exit For
                End If
            Next
            NoMatch = Current Is Nothing
        End Sub

        Public Sub AddNew()
            DropPending()
            Pending = Table.NewRow()
            Adding = True
        End Sub

        Public Sub Edit()
            DropPending()
            If Current Is Nothing Then Throw New InvalidOperationException("No current record.")
            Current.BeginEdit()
            Pending = Current
            Adding = False
        End Sub

        ''' <summary>
        ''' Stores the record being added or edited in the file. After an AddNew the current record
        ''' is the one that was current before it.
        ''' </summary>
        Public Sub Update(Optional ByVal UpdateType As Integer = 1)
            If Pending Is Nothing Then Throw New InvalidOperationException("Update without AddNew or Edit.")
            If Adding Then Table.Rows.Add(Pending) Else Pending.EndEdit()
            Pending = Nothing
            Db.Save()
        End Sub

        Public Sub Delete()
            If Current Is Nothing Then Throw New InvalidOperationException("No current record.")
            Table.Rows.Remove(Current)
            Current = Nothing
            Db.Save()
        End Sub

        Public Sub Close()
            DropPending()
        End Sub
    End Class

End Namespace
