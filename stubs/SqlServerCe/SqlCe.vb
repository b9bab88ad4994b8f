' Stand-in for System.Data.SqlServerCe (SQL Server Compact, Windows only): the classes BelroVio
' uses, over a SQLite file at the connection's Data Source (Mono.Data.Sqlite).
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Friend ReadOnly Polaczenie As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Polaczenie = New SqliteConnection(connectionString)
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Polaczenie.State
            End Get
        End Property

        Public Sub Open()
            Polaczenie.Open()
        End Sub

        Public Sub Close()
            Polaczenie.Close()
        End Sub

        Public Function CreateCommand() As SqlCeCommand
            Return New SqlCeCommand("", Me)
        End Function
    End Class

    Public Class SqlCeCommand
        Friend ReadOnly Polecenie As SqliteCommand

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            Polecenie = New SqliteCommand(commandText, connection.Polaczenie)
        End Sub

        Public ReadOnly Property Parameters As New SqlCeParameterCollection(Me)

        Public Function ExecuteNonQuery() As Integer
            Return Polecenie.ExecuteNonQuery()
        End Function
    End Class

    Public Class SqlCeParameterCollection
        Private ReadOnly Polecenie As SqlCeCommand

        Friend Sub New(ByVal command As SqlCeCommand)
            Polecenie = command
        End Sub

        ''' <summary>
        ''' Returns nothing here, where the library's AddWithValue returns the SqlCeParameter it
        ''' adds.
        ''' </summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Polecenie.Polecenie.Parameters.AddWithValue(parameterName, value)
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Private ReadOnly Adapter As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal connection As SqlCeConnection)
            Adapter = New SqliteDataAdapter(selectCommandText, connection.Polaczenie)
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return Adapter.Fill(dataTable)
        End Function
    End Class
End Namespace
