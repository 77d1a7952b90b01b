' Stand-in for Microsoft's JRO (Jet and Replication Objects) COM library, which cannot be had here.
' Only CompactDatabase, the one member CalvaLin calls, on the databases of the DAO stand-in beside it.
Imports System.Data.Common

Namespace JRO

    Public Class JetEngine
        ''' <summary>
        ''' Each connection is "Provider=...; Data Source=path[;...]". Writes a compacted copy of the
        ''' source database at the target path, which must not exist yet.
        ''' </summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal DestConnection As String)
            Dim Target As String = DataSource(DestConnection)
            If File.Exists(Target) Then Throw New IOException("Database already exists.")
            Dim Data As New DataSet
            Data.ReadXml(DataSource(SourceConnection), XmlReadMode.ReadSchema)
            Data.WriteXml(Target, XmlWriteMode.WriteSchema)
        End Sub

        Private Shared Function DataSource(ByVal Connection As String) As String
            Dim Builder As New DbConnectionStringBuilder
            Builder.ConnectionString = Connection
            Return CStr(Builder("Data Source"))
        End Function
    End Class

End Namespace
