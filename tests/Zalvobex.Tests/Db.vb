Imports Mono.Data.Sqlite
Imports Zalvobex

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test gets its own dbS.mdb made from src/dbS.sql, and the start's settings as frmSplash's Load makes them.
Public Module Db
    Public Sub Fresh()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' Module1's shared editors live as long as the program; closing only hides them.
            If TypeOf f Is frmEditRec AndAlso f.MdiParent Is Nothing Then f.Close() Else f.Dispose()
        Next
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "zalvobex-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Dim sql As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dbS.sql")
        Dim p As Process = Process.Start(New ProcessStartInfo("sh", "-c ""sqlite3 dbS.mdb < '" & sql & "'""") With {.WorkingDirectory = dir, .UseShellExecute = False})
        p.WaitForExit()
        ' tblCo.fldLogo names the logo that ships beside the exe, read from the working folder.
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "blank.png"), IO.Path.Combine(dir, "blank.png"))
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

    ' Customers Ali (1) and Sara (2); receipts 1 (Ali: 100 cash + 50 cheque) and 2 (Sara: 300),
    ' payment 1 (Ali: 40), all dated today; receipt 3 (Ali: 70) of last year.
    Public Sub Seed()
        Dim d As String = Today.ToString("yyyy-MM-dd")
        Exec("INSERT INTO tblCustomer (fldName, fldTel) VALUES ('Ali', '0501'), ('Sara', '0402')")
        Exec("INSERT INTO tblRec VALUES (1, ?, 1, 'Admin '), (2, ?, 2, 'Admin '), (3, ?, 1, 'Admin ')", d, d, Today.AddYears(-1).ToString("yyyy-MM-dd"))
        Exec("INSERT INTO tblLine VALUES (1, 'REC', 100, 'Cash', '', '', 'rent'), (1, 'REC', 50, '777', ?, 'ENBD', 'goods'), (2, 'REC', 300, 'Cash', '', '', 'fees'), (3, 'REC', 70, 'Cash', '', '', 'old')", d)
        Exec("INSERT INTO tblPmt VALUES (1, ?, 1, 'Admin ')", d)
        Exec("INSERT INTO tblLine VALUES (1, 'PMT', 40, 'Cash', '', '', 'refund')")
    End Sub

    ' Raises a control's event as Windows would, through its protected On... method.
    Public Sub Raise(ByVal c As Control, ByVal name As String)
        c.GetType().GetMethod("On" & name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ' A private field of a form, as its handlers left it.
    Public Function Field(ByVal f As Object, ByVal name As String) As Object
        Dim t As Type = f.GetType()
        While t.GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) Is Nothing
            t = t.BaseType
        End While
        Return t.GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
    End Function

    ' Runs a click that opens modal windows (a message, a print preview) and closes each once it
    ' shows; returns their titles.
    Public Function Modal(ByVal act As Action) As List(Of String)
        Dim seen As New List(Of Form)
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not before.Contains(f) AndAlso f.Modal Then
                                       If Not seen.Contains(f) Then seen.Add(f)
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
        End Try
        Return seen.Select(Function(f) f.Text).ToList()
    End Function

    ' Types text into a grid's current cell and presses Tab, through the cell's text box as the
    ' keyboard does.
    Public Sub TypeInCell(ByVal dg As DataGrid, ByVal text As String)
        Dim box As TextBox = dg.Controls.OfType(Of TextBox)().First(Function(t) t.Visible)
        Dim wnd As Reflection.MethodInfo = GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        For Each m As Message In text.Select(Function(c) Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)).Concat({Message.Create(box.Handle, &H100, New IntPtr(9), IntPtr.Zero), Message.Create(box.Handle, &H102, New IntPtr(9), IntPtr.Zero)})
            wnd.Invoke(box, New Object() {m})
        Next
    End Sub

    ' Rows a DataGrid shows.
    Public Function Rows(ByVal dg As DataGrid) As Integer
        Return dg.BindingContext(dg.DataSource, dg.DataMember).Count
    End Function

    ' Whether two documents' first pages, as their PrintPage handlers draw them, differ inside a
    ' box given in hundredths of an inch.
    Public Function PagesDiffer(ByVal a As Printing.PrintDocument, ByVal b As Printing.PrintDocument, ByVal box As Rectangle) As Boolean
        Dim pages As New List(Of Bitmap)
        For Each doc As Printing.PrintDocument In {a, b}
            Dim pc As New Printing.PreviewPrintController
            doc.PrintController = pc
            doc.Print()
            pages.Add(CType(pc.GetPreviewPageInfo()(0).Image, Bitmap))
        Next
        Dim k As Double = pages(0).Width / a.DefaultPageSettings.PaperSize.Width
        For x As Integer = CInt(box.Left * k) To CInt(box.Right * k)
            For y As Integer = CInt(box.Top * k) To CInt(box.Bottom * k)
                If pages(0).GetPixel(x, y) <> pages(1).GetPixel(x, y) Then Return True
            Next
        Next
        Return False
    End Function

    Public Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).LastOrDefault()
    End Function
End Module
