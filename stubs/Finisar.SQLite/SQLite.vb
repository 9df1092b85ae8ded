' Stand-in for Finisar.SQLite, which no package registry serves: only the members that
' 003_petdb calls, each handed on to Mono.Data.Sqlite from Debian's Mono. Its errors come
' out as Finisar.SQLite.SQLiteException, which 003's Catch blocks take.
Imports MonoSqlite = Mono.Data.Sqlite

Namespace Finisar.SQLite

    Public Class SQLiteException
        Inherits System.Exception

        Public Sub New(ByVal ex As MonoSqlite.SqliteException)
            MyBase.New(ex.Message, ex)
        End Sub
    End Class

    Public Class SQLiteConnection
        Private conn As MonoSqlite.SqliteConnection

        Public Sub New(ByVal strConnection As String)
            conn = New MonoSqlite.SqliteConnection(strConnection)
        End Sub

        Public Sub Open()
            Try
                conn.Open()
            Catch ex As MonoSqlite.SqliteException
                Throw New SQLiteException(ex)
            End Try
        End Sub

        Public Sub Close()
            conn.Close()
        End Sub

        Public Function CreateCommand() As SQLiteCommand
            Return New SQLiteCommand(conn.CreateCommand())
        End Function
    End Class

    Public Class SQLiteCommand
        Private cmd As MonoSqlite.SqliteCommand

        Public Property CommandText As String

        ''' <summary>
        ''' This constructor leaves the inner command unset, so ExecuteReader on a command made this
        ''' way fails with a NullReferenceException instead of an SQLiteException.
        ''' </summary>
        Public Sub New()
        End Sub

        Friend Sub New(ByVal cmdSqlite As MonoSqlite.SqliteCommand)
            cmd = cmdSqlite
        End Sub

        Public Function ExecuteReader() As SQLiteDataReader
            cmd.CommandText = CommandText
            Try
                Return New SQLiteDataReader(cmd.ExecuteReader())
            Catch ex As MonoSqlite.SqliteException
                Throw New SQLiteException(ex)
            End Try
        End Function
    End Class

    Public Class SQLiteDataReader
        Private reader As MonoSqlite.SqliteDataReader

        Friend Sub New(ByVal readerSqlite As MonoSqlite.SqliteDataReader)
            reader = readerSqlite
        End Sub

        Public Function Read() As Boolean
            Try
                Return reader.Read()
            Catch ex As MonoSqlite.SqliteException
                Throw New SQLiteException(ex)
            End Try
        End Function

        Default Public ReadOnly Property Item(ByVal strName As String) As Object
            Get
                Return reader.Item(strName)
            End Get
        End Property

        Public Sub Close()
            reader.Close()
        End Sub
    End Class

End Namespace
