Imports Mono.Data.Sqlite
Imports Zalvobex

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test gets its own dbS.mdb made from src/dbS.sql, and the start's settings as frmSplash's Load makes them.
Public Module Db
    Public Sub Fresh()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "zalvobex-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Dim sql As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dbS.sql")
        Dim p As Process = Process.Start(New ProcessStartInfo("sh", "-c ""sqlite3 dbS.mdb < '" & sql & "'""") With {.WorkingDirectory = dir, .UseShellExecute = False})
        p.WaitForExit()
        IO.Directory.SetCurrentDirectory(dir)
        Dim splash As New frmSplash
        splash.Show()
        splash.Dispose()
    End Sub

    Public Function Exec(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using cn As New SqliteConnection("Data Source=dbS.mdb"), cmd As New SqliteCommand(sql, cn)
            cn.Open()
            For Each v As Object In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).LastOrDefault()
    End Function
End Module
