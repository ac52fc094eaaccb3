' Stand-in for the Jet OLE DB provider and the Access engine, which can't be had here.
' It keeps the System.Data.OleDb names the program calls and hands the work to SQLite
' through Mono.Data.Sqlite. Only the members the program calls are here.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
    End Enum

    Public Class OleDbConnection
        Public Property ConnectionString As String

        ' The Data Source part of a Jet connection string, as a path this machine can open.
        Friend Function Open() As SqliteConnection
            Dim m As Match = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase)
            Dim cn As New SqliteConnection("Data Source=" & m.Groups(1).Value.Replace("\", "/"))
            cn.Open()
            Return cn
        End Function
    End Class

    Public Class OleDbParameter
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
            Dim p As New OleDbParameter
            Add(p)
            Return p
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Value = value}
            Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        ' Jet SQL in SQLite's words: a saved query's column named like tblRec.fldCus is quoted
        ' whole, and a number glued to a keyword (=5OR) gets its space. Parameters go by
        ' position, unnamed; dates as 'yyyy-MM-dd' text.
        Friend Function ToSqlite(ByVal cn As SqliteConnection) As SqliteCommand
            Dim sql As String = Regex.Replace(CommandText, "(?<![\w""'])([A-Za-z_]\w*\.[A-Za-z_]\w*)", """$1""")
            sql = Regex.Replace(sql, "(?<![\w.])(\d+)(?=[A-Za-z_])", "$1 ")
            Dim cmd As New SqliteCommand(sql, cn)
            For Each p As OleDbParameter In Parameters
                Dim v As Object = p.Value
                If TypeOf v Is Date Then v = CDate(v).ToString("yyyy-MM-dd")
                cmd.Parameters.Add(New SqliteParameter With {.Value = If(v, DBNull.Value)})
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cn As SqliteConnection = Connection.Open(), cmd As SqliteCommand = ToSqlite(cn)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using cn As SqliteConnection = Connection.Open(), cmd As SqliteCommand = ToSqlite(cn)
                Return cmd.ExecuteScalar()
            End Using
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal ds As DataSet, ByVal table As String) As Integer
            Using cn As SqliteConnection = SelectCommand.Connection.Open(), cmd As SqliteCommand = SelectCommand.ToSqlite(cn)
                Return New SqliteDataAdapter(cmd).Fill(ds, table)
            End Using
        End Function
    End Class

End Namespace
