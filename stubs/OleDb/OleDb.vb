' Stand-in for the Access engine's OLE DB provider (System.Data.OleDb), which Mono does not have.
' Only the members that MibiKat calls; they hand the program's SQL on to SQLite through
' Mono.Data.Sqlite. The file named by "Data Source=" is a SQLite database, whatever its extension.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Date] = 7
    End Enum

    Public Class OleDbParameter
        Public Property Value As Object
    End Class

    ''' <summary>The "?" placeholders bind in the order the parameters were added.</summary>
    Public Class OleDbParameterCollection
        Friend ReadOnly Liste As New List(Of OleDbParameter)

        Public Function AddWithValue(ByVal sName As String, ByVal oWert As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Value = oWert}
            Liste.Add(p)
            Return p
        End Function

        ''' <summary>
        ''' The name and the type are ignored here and the new parameter starts as DBNull.Value,
        ''' while System.Data.OleDb keeps both and leaves Value as Nothing until it is set.
        ''' </summary>
        Public Function Add(ByVal sName As String, ByVal typ As OleDbType) As OleDbParameter
            Return AddWithValue(sName, DBNull.Value)
        End Function
    End Class

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection

        ''' <summary>Opens the file of "Data Source="; backslashes are folder separators, and a
        ''' missing file is an error and is not created. "Provider=" is accepted as it stands.</summary>
        Public Sub Open()
            Dim csb As New Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim sFil As String = CStr(csb("Data Source")).Replace("\"c, Global.System.IO.Path.DirectorySeparatorChar)
            ' A missing file throws FileNotFoundException here, not the OleDbException that the
            ' Access provider raises.
            If Not Global.System.IO.File.Exists(sFil) Then
                Throw New Global.System.IO.FileNotFoundException("Die Datenbank " & sFil & " wurde nicht gefunden.", sFil)
            End If
            Sqlite = New SqliteConnection("Data Source=" & sFil)
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
            Sqlite = Nothing
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Private ReadOnly sSql As String
        Private ReadOnly cn As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            sSql = sql : cn = connection
        End Sub

        Friend Function SqliteBefehl() As SqliteCommand
            Dim cmd As New SqliteCommand(sSql, cn.Sqlite)
            For Each p As OleDbParameter In Parameters.Liste
                cmd.Parameters.Add(New SqliteParameter With {.Value = p.Value})
            Next
            Return cmd
        End Function

        Public Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = SqliteBefehl()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = SqliteBefehl()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(SqliteBefehl().ExecuteReader())
        End Function

        ''' <summary>
        ''' The body is empty, so disposing a command releases nothing here.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly dr As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            dr = reader
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return dr.HasRows
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal sSpalte As String) As Object
            Get
                Return dr(sSpalte)
            End Get
        End Property

        Public Function Read() As Boolean
            Return dr.Read()
        End Function

        Public Sub Close()
            dr.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public ReadOnly Property SelectCommand As OleDbCommand

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            SelectCommand = New OleDbCommand(sql, connection)
        End Sub

        Public Function Fill(ByVal tb As DataTable) As Integer
            Using dr As SqliteDataReader = SelectCommand.SqliteBefehl().ExecuteReader()
                tb.Load(dr)
            End Using
            ' Returns every row now in tb, including rows it held before the call, whereas the
            ' library's Fill counts only the rows it added or refreshed.
            Return tb.Rows.Count
        End Function
    End Class

End Namespace
