' Keeps the program's shared state (the OleDb connection, the current user, the permission flags
' and the edit form instances) alongside data and printing helpers. AddVoucher inserts a voucher
' header and returns its number, and AddLine needs that number, so a header is added before its
' lines. Customers loads the customer list into a DataSet, and the Box and sTrial helpers draw
' text on a print page.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Module Module1
    ''' <summary>
    ''' Conn is not opened in this module, so the commands in AddVoucher and AddLine need it already
    ''' open. The adapter in Customers opens and closes it itself when it is closed.
    ''' </summary>
    Public Conn As New OleDbConnection
    Public Path As String
    Public strConn As String
    Public strUser As String
    Public strCur As String
    Public strID As String
    Public isLang As Boolean
    Public canAdd, canEdit, canPrint, canDelete, canSet As Boolean

    Public frmEditRecA As New frmEditRec
    Public frmEditRecEn As New frmEditRecE
    Public frmEditPmtA As New frmEditPmt
    Public frmEditPmtEn As New frmEditPmtE
    Public isSaved As Boolean = False

    ''' <summary>
    ''' Adds a voucher's header to its table (tblRec with fldRec, or tblPmt with fldPmt) for the
    ''' current user and returns the new voucher's number.
    ''' </summary>
    Public Function AddVoucher(ByVal table As String, ByVal nrField As String, ByVal vDate As Date, ByVal cus As Integer) As Integer
        Dim cmd As New OleDbCommand
        ' The table name is joined into the SQL because OleDb parameters carry only values. The ?
        ' placeholders are bound by position, so the Add order must follow the column list.
        cmd.CommandText = "INSERT INTO " & table & " (fldDate, fldCus, fldUser) VALUES (?, ?, ?)"
        cmd.Parameters.AddWithValue("?", vDate)
        cmd.Parameters.AddWithValue("?", cus)
        cmd.Parameters.AddWithValue("?", strUser)
        cmd.Connection = Conn
        cmd.ExecuteNonQuery()
        Dim cmdNr As New OleDbCommand
        ' Reading back MAX of the number field relies on the new row having the largest number,
        ' and on no other row being added between the two commands.
        cmdNr.CommandText = "SELECT MAX(" & nrField & ") FROM " & table
        cmdNr.Connection = Conn
        Return cmdNr.ExecuteScalar()
    End Function

    ''' <summary>
    ''' Adds one line of voucher nr (type REC or PMT) to tblLine: the amount, then the cash or
    ''' cheque number, cheque date, bank and details.
    ''' </summary>
    Public Sub AddLine(ByVal nr As Integer, ByVal type As String, ByVal amount As Double, ByVal ParamArray texts() As String)
        Dim cmd As New OleDbCommand
        cmd.CommandText = "INSERT INTO tblLine (fldNr, fldType, fldAmount, fldMethod, fldChqDate, fldBank, fldDetails) VALUES (?, ?, ?, ?, ?, ?, ?)"
        cmd.Parameters.AddWithValue("?", nr)
        cmd.Parameters.AddWithValue("?", type)
        cmd.Parameters.AddWithValue("?", amount)
        ' The texts fill the last four placeholders in order, so exactly four are expected, and
        ' the cheque date goes in as text.
        For Each s As String In texts
            cmd.Parameters.AddWithValue("?", s)
        Next
        cmd.Connection = Conn
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The customers in name order, as table tblCustomer of a new DataSet, for the entry forms'
    ''' customer combos.
    ''' </summary>
    Public Function Customers() As DataSet
        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT * FROM tblCustomer ORDER BY fldName"
        cmd.Connection = Conn
        Dim da As New OleDbDataAdapter
        da.SelectCommand = cmd
        Dim ds As New DataSet
        ' Naming the table tblCustomer lets callers find it as ds.Tables("tblCustomer"), with its
        ' rows in fldName order.
        da.Fill(ds, "tblCustomer")
        Return ds
    End Function
    'Begin functions
    Public Sub Highlight(ByVal lbl As Windows.Forms.Label)
        lbl.BackColor = Drawing.Color.LightSteelBlue
    End Sub
    Public Sub Unhighlight(ByVal lbl As Windows.Forms.Label)
        lbl.BackColor = Drawing.Color.Lavender
    End Sub
    ''' <summary>
    ''' In all four Box helpers, x2 and y2 are the rectangle's width and height rather than a second
    ''' corner, since RectangleF takes x, y, width and height. Word trimming cuts text that does not
    ''' fit at a word boundary.
    ''' </summary>
    Public Sub BoxEN(ByVal ev As System.Drawing.Printing.PrintPageEventArgs, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal s As String, ByVal F As Font)
        Dim Recf As New RectangleF
        Dim Strf As New StringFormat
        Recf = New RectangleF(x1, y1, x2, y2)
        Strf.Alignment = StringAlignment.Near
        Strf.Trimming = StringTrimming.Word
        ev.Graphics.DrawString(s, F, Brushes.Black, Recf, Strf)
    End Sub
    Public Sub BoxAR(ByVal ev As System.Drawing.Printing.PrintPageEventArgs, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal s As String, ByVal F As Font)
        Dim Recf As New RectangleF
        Dim Strf As New StringFormat
        Recf = New RectangleF(x1, y1, x2, y2)
        Strf.Alignment = StringAlignment.Far
        Strf.Trimming = StringTrimming.Word
        ev.Graphics.DrawString(s, F, Brushes.Black, Recf, Strf)
    End Sub
    Public Sub BoxCenter(ByVal ev As System.Drawing.Printing.PrintPageEventArgs, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal s As String, ByVal F As Font)
        Dim Recf As New RectangleF
        Dim Strf As New StringFormat
        Recf = New RectangleF(x1, y1, x2, y2)
        Strf.Alignment = StringAlignment.Center
        Strf.Trimming = StringTrimming.Word
        ev.Graphics.DrawString(s, F, Brushes.Black, Recf, Strf)
    End Sub
    ''' <summary>
    ''' Same as BoxCenter, but drawn with a red brush.
    ''' </summary>
    Public Sub BoxRed(ByVal ev As System.Drawing.Printing.PrintPageEventArgs, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal s As String, ByVal F As Font)
        Dim Recf As New RectangleF
        Dim Strf As New StringFormat
        Recf = New RectangleF(x1, y1, x2, y2)
        Strf.Alignment = StringAlignment.Center
        Strf.Trimming = StringTrimming.Word
        ev.Graphics.DrawString(s, F, Brushes.Red, Recf, Strf)
    End Sub
    ''' <summary>
    ''' Draws the fixed text at x 260 every 15 units from y 150 up to C. With C = 195 it draws at
    ''' 150, 165, 180 and 195, and with C below 150 it draws nothing.
    ''' </summary>
    Public Sub sTrial(ByVal ev As System.Drawing.Printing.PrintPageEventArgs, ByVal C As Integer)
        Dim strFont As New Font("Arial", 10)
        For i As Integer = 150 To C Step 15
            ev.Graphics.DrawString("نسخة تجريبية", strFont, Brushes.Black, 260, i)
        Next
    End Sub
    ''' <summary>
    ''' Same layout as sTrial, with a different fixed string.
    ''' </summary>
    Public Sub sTrialE(ByVal ev As System.Drawing.Printing.PrintPageEventArgs, ByVal C As Integer)
        Dim strFont As New Font("Arial", 10)
        For i As Integer = 150 To C Step 15
            ev.Graphics.DrawString("Trial Version", strFont, Brushes.Black, 260, i)
        Next
    End Sub
End Module
