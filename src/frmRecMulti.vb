''' <summary>
''' A receipt with several lines: one tblRec row and a REC line in tblLine for each grid row.
''' </summary>
Public Class frmRecMulti
    Dim dsCus As DataSet
    ''' <summary>
    ''' The lines typed in dg, in tblLine's order: amount, cash or cheque number, cheque date,
    ''' bank, details.
    ''' </summary>
    Friend WithEvents dtLines As New DataTable("tblLine")

    Private Sub frmRecMulti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        dsCus = Customers()
        cboName.DataSource = dsCus.Tables("tblCustomer")
        cboName.DisplayMember = "fldName"
        lblNo.DataBindings.Add(New Binding("Text", dsCus.Tables("tblCustomer"), "fldCus"))
        txtDate.Text = Today.ToString("yyyy-MM-dd")
        For Each col As String In New String() {"المبلغ", "نقدا\شيك", "تاريخ الشيك", "البنك", "التفاصيل"}
            dtLines.Columns.Add(col)
        Next
        dg.DataSource = dtLines
    End Sub

    Private Sub dtLines_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles dtLines.ColumnChanged, dtLines.RowChanged, dtLines.RowDeleted, dtLines.TableCleared
        Dim total As Decimal
        For Each r As DataRow In dtLines.Rows
            If r.RowState <> DataRowState.Deleted AndAlso IsNumeric(r(0)) Then total = total + CDec(r(0))
        Next
        lblTotal.Text = total.ToString(strCur & " ###,###,###.00")
    End Sub

    ''' <summary>
    ''' Entering the grid edits its current cell. On the new row at the end, Mono's DataGrid would
    ''' edit a row not yet added and drop the first value typed; setting the cell adds that row first.
    ''' </summary>
    Private Sub dg_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles dg.Enter
        dg.CurrentCell = dg.CurrentCell
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If cboName.SelectedIndex = -1 Or lblNo.Text = "" Then
            MessageBox.Show("يرجى اختيار اسم العميل", "تحديد العميل", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' A row the grid added and nothing was typed in is no line.
        For Each r As DataRow In dtLines.Select()
            If String.Join("", r.ItemArray).Trim() = "" Then r.Delete()
        Next
        dtLines.AcceptChanges()
        If dtLines.Rows.Count = 0 Then
            MessageBox.Show("يرجى ادخال سطر واحد على الاقل", "سطور السند", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        For Each r As DataRow In dtLines.Rows
            If Not IsNumeric(r(0)) Then
                MessageBox.Show("يرجى كاتبة المبلغ بصيغة ارقام", "خطأ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Next
        If Not IsDate(txtDate.Text) Then
            MessageBox.Show("يرجى كتابة التاريخ بصيغة صحيحة", "خطأ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim nr As Integer = AddVoucher("tblRec", "fldRec", CDate(txtDate.Text), CInt(lblNo.Text))
        For Each r As DataRow In dtLines.Rows
            AddLine(nr, "REC", CDbl(r(0)), Convert.ToString(r(1)), Convert.ToString(r(2)), Convert.ToString(r(3)), Convert.ToString(r(4)))
        Next
        dtLines.Clear()
        lblRec.Text = nr
        MessageBox.Show("تم حفظ السند رقم " & nr, "حفظ", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Prints the saved receipt as frmQuickSearch prints a multi-line receipt, through that form.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If lblRec.Text = "" Then
            MessageBox.Show("يرجى حفظ السند اولا", "طباعة", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim f As New frmQuickSearch
        f.Show()
        f.txtFind.Text = lblRec.Text
        f.btnRec.PerformClick()
        f.btnPrintRec.PerformClick()
        f.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
