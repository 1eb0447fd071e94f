' Stands in for System.Data.OleDb with the Jet provider: the .mdb files are SQLite files,
' so connection, command and reader hand the work to Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Inner As SqliteConnection

        ' A Jet string such as "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\x\InfoSafePlus.mdb;"
        Public Property ConnectionString As String = ""

        ''' <summary>
        ''' Only the Data Source part of the connection string is read here, with its backslashes
        ''' turned to slashes; Provider and every other key are ignored, whereas OleDb would use the
        ''' Provider to choose the driver.
        ''' </summary>
        Public Sub Open()
            Dim path As String = ""
            For Each part As String In ConnectionString.Split(";"c)
                Dim eq As Integer = part.IndexOf("="c)
                If eq > 0 AndAlso part.Substring(0, eq).Trim().ToLowerInvariant() = "data source" Then
                    path = part.Substring(eq + 1).Trim().Replace("\", "/")
                End If
            Next
            ' Jet will not open a file that is not there, so SQLite must not make a new one.
            Inner = New SqliteConnection("Data Source=" & path & ";FailIfMissing=True")
            Inner.Open()
        End Sub

        Public Sub Close()
            If Inner IsNot Nothing Then
                Inner.Close()
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Sub Dispose()
            Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ' The name is ignored: as with OleDb, the values fill the ? marks in the order added.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Private Function MakeCommand() As SqliteCommand
            Dim c As SqliteCommand = Connection.Inner.CreateCommand()
            c.CommandText = CommandText
            For Each v As Object In Parameters.Values
                Dim p As SqliteParameter = c.CreateParameter()
                p.Value = v
                c.Parameters.Add(p)
            Next
            Return c
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim c As SqliteCommand = MakeCommand()
            Return New OleDbDataReader(c, c.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = MakeCommand()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using c As SqliteCommand = MakeCommand()
                Return c.ExecuteScalar()
            End Using
        End Function

        ''' <summary>
        ''' Does nothing in this stub, unlike OleDbCommand, whose Dispose releases the command; here
        ''' each Execute call makes and disposes its own SQLite command, except ExecuteReader's,
        ''' which the reader's Close disposes.
        ''' </summary>
        Public Sub Dispose()
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly command As SqliteCommand
        Private ReadOnly reader As SqliteDataReader
        Private ReadOnly rows As Boolean

        Friend Sub New(ByVal command As SqliteCommand, ByVal reader As SqliteDataReader)
            Me.command = command
            Me.reader = reader
            ' OleDb keeps HasRows true after the last row is read; SQLite's turns false.
            rows = reader.HasRows
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return rows
            End Get
        End Property

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Public Sub Close()
            reader.Close()
            ' Closing this reader also disposes the SQLite command that ExecuteReader made for it;
            ' OleDb's reader leaves its command open.
            command.Dispose()
        End Sub

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return reader.GetValue(i)
            End Get
        End Property

        Public Function GetValue(ByVal i As Integer) As Object
            Return reader.GetValue(i)
        End Function

        Public Function GetString(ByVal i As Integer) As String
            Return reader.GetString(i)
        End Function

        Public Function GetInt16(ByVal i As Integer) As Short
            Return reader.GetInt16(i)
        End Function

        Public Function GetInt32(ByVal i As Integer) As Integer
            Return reader.GetInt32(i)
        End Function

        Public Function GetOrdinal(ByVal name As String) As Integer
            Return reader.GetOrdinal(name)
        End Function
    End Class

End Namespace
