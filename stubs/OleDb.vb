' Stand-in for System.Data.OleDb with SQL Server (SQLOLEDB): Mono's OleDb is not implemented.
' Only the members the program calls; they hand the SQL on to MariaDB through MySqlConnector,
' whose ? placeholders bind by position as OleDb's do.
Imports System.Data.Common
Imports MySqlConnector

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Inner As MySqlConnection
        Public Event StateChange As StateChangeEventHandler

        ' Reads the keys of an OleDb connection string; Provider names the driver replaced here.
        Public Sub New(connectionString As String)
            Dim keys As New DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Dim key = Function(name As String) If(keys.ContainsKey(name), CStr(keys(name)), "")
            Dim target As New MySqlConnectionStringBuilder With {.Server = key("Data Source"), .Database = key("Initial Catalog"),
                .UserID = key("User ID"), .Password = key("Password"), .CharacterSet = "utf8mb4"}
            If key("timeout") <> "" Then target.ConnectionTimeout = CUInt(key("timeout"))
            Inner = New MySqlConnection(target.ConnectionString)
            AddHandler Inner.StateChange, Sub(sender, e) RaiseEvent StateChange(Me, e)
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Inner As MySqlCommand

        Public Sub New(sql As String, connection As OleDbConnection)
            Inner = New MySqlCommand(sql, connection.Inner)
        End Sub

        Public ReadOnly Property Parameters As MySqlParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Inner.ExecuteReader())
        End Function

        Public Function ExecuteScalar() As Object
            Return Inner.ExecuteScalar()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Inner As MySqlDataReader

        Friend Sub New(reader As MySqlDataReader)
            Inner = reader
        End Sub

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Inner(name)
            End Get
        End Property
    End Class

    Public Class OleDbDataAdapter
        Public ReadOnly Property SelectCommand As OleDbCommand

        Public Sub New(sql As String, connection As OleDbConnection)
            SelectCommand = New OleDbCommand(sql, connection)
        End Sub

        ' Opens and closes a closed connection itself, and appends the rows to the table.
        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return New MySqlDataAdapter(SelectCommand.Inner).Fill(dataSet, srcTable)
        End Function
    End Class

End Namespace
