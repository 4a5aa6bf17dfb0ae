' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which cannot be had on this machine.
' Only the members the program calls; each hands its work on to SQLite through Mono.Data.Sqlite.
Imports System.Data.SqlTypes
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Implements IDisposable

        Friend ReadOnly Inner As SqliteConnection

        ''' <summary>Takes "Datasource=\Program Files\...\DB.sdf"; the backslashes are folders from the root.</summary>
        Public Sub New(ByVal connectionString As String)
            ' Only the text after the first "=" is kept, so the key name and any other setting in
            ' the string are not read, unlike SQL Server Compact, which parses each keyword;
            ' FailIfMissing makes Open throw on a missing file, as SQL Server Compact does.
            Dim strPath As String = connectionString.Substring(connectionString.IndexOf("="c) + 1).Trim().Replace("\"c, "/"c)
            Inner = New SqliteConnection("Data Source=" & strPath & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class SqlCeParameter
        Friend ReadOnly Inner As SqliteParameter

        Public Sub New(ByVal parameterName As String, ByVal value As Object)
            Inner = New SqliteParameter(parameterName, value)
        End Sub
    End Class

    Public Class SqlCeParameterCollection
        Private ReadOnly mcmdOwner As SqliteCommand

        Friend Sub New(ByVal cmdOwner As SqliteCommand)
            mcmdOwner = cmdOwner
        End Sub

        Public Function Add(ByVal value As SqlCeParameter) As SqlCeParameter
            mcmdOwner.Parameters.Add(value.Inner)
            Return value
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As SqlCeParameter
            Return Add(New SqlCeParameter(parameterName, value))
        End Function
    End Class

    Public Class SqlCeCommand
        Private ReadOnly mcmdInner As SqliteCommand
        Public ReadOnly Property Parameters As SqlCeParameterCollection

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            mcmdInner = New SqliteCommand(commandText, connection.Inner)
            Parameters = New SqlCeParameterCollection(mcmdInner)
        End Sub

        Public Property CommandType As CommandType
            Get
                Return mcmdInner.CommandType
            End Get
            Set(ByVal value As CommandType)
                mcmdInner.CommandType = value
            End Set
        End Property

        Public Function ExecuteReader() As SqlCeDataReader
            Return New SqlCeDataReader(mcmdInner.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return mcmdInner.ExecuteNonQuery()
        End Function
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly mdrInner As SqliteDataReader

        Friend Sub New(ByVal drInner As SqliteDataReader)
            mdrInner = drInner
        End Sub

        Public Function Read() As Boolean
            Return mdrInner.Read()
        End Function

        Public Sub Close()
            mdrInner.Close()
        End Sub

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return mdrInner.IsClosed
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return mdrInner.GetValue(ordinal)
            End Get
        End Property

        Public Function GetValue(ByVal ordinal As Integer) As Object
            Return mdrInner.GetValue(ordinal)
        End Function

        Public Function GetInt32(ByVal ordinal As Integer) As Integer
            Return mdrInner.GetInt32(ordinal)
        End Function

        Public Function GetString(ByVal ordinal As Integer) As String
            Return mdrInner.GetString(ordinal)
        End Function

        Public Function GetSqlString(ByVal ordinal As Integer) As SqlString
            If mdrInner.IsDBNull(ordinal) Then Return SqlString.Null
            ' Any stored value is turned into text here, unlike SQL Server Compact, whose
            ' GetSqlString throws on a column that is not of a string type.
            Return New SqlString(Convert.ToString(mdrInner.GetValue(ordinal)))
        End Function

        ''' <summary>Reads 1/0 as the schema stores it and True/False as frmSettings writes it.</summary>
        Public Function GetSqlBoolean(ByVal ordinal As Integer) As SqlBoolean
            If mdrInner.IsDBNull(ordinal) Then Return SqlBoolean.Null
            Return SqlBoolean.Parse(Convert.ToString(mdrInner.GetValue(ordinal)))
        End Function
    End Class

End Namespace
