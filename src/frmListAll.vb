''' <summary>
''' Loads every row of the QAll query into the lvRec list view through the shared Conn connection.
''' Each row shows a customer number, the customer's name looked up in tblCustomer, a formatted
''' amount, a date, the voucher number and a label for the voucher type.
''' </summary>
Public Class frmListAll
    Private Sub frmListAll_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next


        Dim da As OleDb.OleDbDataAdapter
        Dim amount As Decimal
        Dim cmd1 As New OleDb.OleDbCommand
        ' Rows come back with the highest fldNr first.
        cmd1.CommandText = "SELECT * FROM QAll ORDER BY fldNr DESC"
        cmd1.Connection = Conn
        da = New OleDb.OleDbDataAdapter()
        da.SelectCommand = cmd1
        Dim ds As DataSet = New DataSet()
        da.Fill(ds, "QALL")

        ' Clear removes columns as well as items, so the six headers (customer number, customer
        ' name, amount, date, voucher number, voucher type) are rebuilt on each load.
        lvRec.Clear()
        lvRec.Columns.Add("رقم العميل", 100, HorizontalAlignment.Center)
        lvRec.Columns.Add("اسم العميل", 230, HorizontalAlignment.Center)
        lvRec.Columns.Add("مبلغ السند", 120, HorizontalAlignment.Center)
        lvRec.Columns.Add("تاريخ السند", 100, HorizontalAlignment.Center)
        lvRec.Columns.Add("رقم السند", 110, HorizontalAlignment.Center)
        lvRec.Columns.Add("نوع السند", 100, HorizontalAlignment.Center)

        For i = 0 To ds.Tables(0).Rows.Count - 1


            ' Two items are added for each query row: one from the tblRec customer field, one from
            ' the tblPmt customer field.
            lvRec.Items.Add(ds.Tables(0).Rows(i).Item("tblRec.fldCus"))
            lvRec.Items.Add(ds.Tables(0).Rows(i).Item("tblPmt.fldCus"))
            Dim cmd3 As New OleDb.OleDbCommand
            cmd3.CommandText = "SELECT fldCus, fldName FROM tblCustomer WHERE fldCus = ?"
            ' The OleDb provider binds ? placeholders by position, so the parameter name is not
            ' used; the value is the text of item i.
            cmd3.Parameters.AddWithValue("?", lvRec.Items(i).Text)
            cmd3.Connection = Conn
            Dim da3 As New OleDb.OleDbDataAdapter
            da3.SelectCommand = cmd3
            Dim ds3 As New DataSet
            da3.Fill(ds3, "tblCustomer")


            ' The name comes from the first matching customer row.
            lvRec.Items(i).SubItems.Add(ds3.Tables(0).Rows(0).Item("fldName"))


            amount = CDec(ds.Tables(0).Rows(i).Item("SumOffldAmount"))

            ' The format groups thousands and forces two decimals, e.g. 1234567.5 shows as
            ' 1,234,567.50, while 0.5 shows as .50 with no leading digit.
            lvRec.Items(i).SubItems.Add(amount.ToString("###,###,###.00"))


            ' The short date string drops the time, so only the date is shown.
            Dim t As Date = Convert.ToDateTime(ds.Tables(0).Rows(i).Item("fldDate"))
            lvRec.Items(i).SubItems.Add(t.ToShortDateString)

            lvRec.Items(i).SubItems.Add(ds.Tables(0).Rows(i).Item("fldNr"))
            ' REC rows are labelled as receipt vouchers and PMT rows as payment vouchers; any
            ' other code leaves the type column empty.
            If (ds.Tables(0).Rows(i).Item("fldType") = "REC") Then

                lvRec.Items(i).SubItems.Add("سند قبض")
            ElseIf (ds.Tables(0).Rows(i).Item("fldType") = "PMT") Then
                lvRec.Items(i).SubItems.Add("سند صرف")


                ' Only payment rows are coloured blue, setting them apart from receipts.
                lvRec.Items(i).ForeColor = System.Drawing.Color.Blue()

            End If
        Next
    End Sub

    Private Sub lvRec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvRec.SelectedIndexChanged
        On Error Resume Next

    End Sub

End Class
