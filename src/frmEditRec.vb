''' <summary>
''' Edits a saved receipt: its customer, date and lines. frmEditPmt is the payment twin and
''' frmEditRecE / frmEditPmtE the English ones. Module1 makes one shared instance of each when it
''' loads, so nothing here touches the database before the form is shown, and closing a shared
''' instance only hides it; each showing reloads its data.
''' </summary>
Public Class frmEditRec
    Dim dsCus As DataSet
    Friend dtLines As New DataTable("tblLine")
    ''' <summary>
    ''' The number of the voucher on screen; 0 while none is.
    ''' </summary>
    Dim lngNr As Integer
    Protected strTable As String = "tblRec"
    Protected strNr As String = "fldRec"
    Protected strType As String = "REC"
    Protected strDetail As String = "QRecDetail"

    ''' <summary>
    ''' Sets the form to payment vouchers (frmEditPmt, frmEditPmtE).
    ''' </summary>
    Protected Sub ForPayments()
        strTable = "tblPmt"
        strNr = "fldPmt"
        strType = "PMT"
        strDetail = "QPmtDetail"
    End Sub

    ''' <summary>
    ''' The Arabic text on the Arabic forms, the English one on the English twins.
    ''' </summary>
    Private Function Msg(ByVal ar As String, ByVal en As String) As String
        If RightToLeft = RightToLeft.Yes Then Return ar
        Return en
    End Function

    Private Sub frmEditRec_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        If dtLines.Columns.Count = 0 Then
            For Each col As String In New String() {Msg("المبلغ", "Amount"), Msg("نقدا\شيك", "Cash/Chq. No."), Msg("تاريخ الشيك", "Chq. Date"), Msg("البنك", "Bank"), Msg("التفاصيل", "Being")}
                dtLines.Columns.Add(col)
            Next
            dg.DataSource = dtLines
        End If
        dsCus = Customers()
        cboName.DataSource = dsCus.Tables("tblCustomer")
        cboName.DisplayMember = "fldName"
        lngNr = 0
        txtNo.Text = ""
        txtDate.Text = ""
        dtLines.Clear()
    End Sub

    Private Sub frmEditRec_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If MdiParent Is Nothing And e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT * FROM " & strTable & " WHERE " & strNr & " = ?"
        cmd.Parameters.AddWithValue("?", Val(txtNo.Text))
        cmd.Connection = Conn
        Dim da As New OleDbDataAdapter
        da.SelectCommand = cmd
        Dim ds As New DataSet
        da.Fill(ds, strTable)
        If ds.Tables(0).Rows.Count = 0 Then
            MessageBox.Show(Msg("رقم السند غير موجود", "Voucher not found"), Msg("رقم السند", "Voucher No."), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim r As DataRow = ds.Tables(0).Rows(0)
        For i As Integer = 0 To dsCus.Tables(0).Rows.Count - 1
            If dsCus.Tables(0).Rows(i)("fldCus") = r("fldCus") Then cboName.SelectedIndex = i
        Next
        txtDate.Text = r("fldDate")
        lngNr = r(strNr)
        Dim cmdLine As New OleDbCommand
        cmdLine.CommandText = "SELECT * FROM " & strDetail & " WHERE fldNr = ?"
        cmdLine.Parameters.AddWithValue("?", lngNr)
        cmdLine.Connection = Conn
        Dim daLine As New OleDbDataAdapter
        daLine.SelectCommand = cmdLine
        Dim dsLine As New DataSet
        daLine.Fill(dsLine, strDetail)
        ' Off the grid while refilled: Mono's DataGrid writes a cell left in edit into the new first row.
        dg.DataSource = Nothing
        dtLines.Clear()
        For Each l As DataRow In dsLine.Tables(0).Rows
            dtLines.Rows.Add(Convert.ToString(l("fldAmount")), Convert.ToString(l("fldMethod")), Convert.ToString(l("fldChqDate")), Convert.ToString(l("fldBank")), Convert.ToString(l("fldDetails")))
        Next
        dg.DataSource = dtLines
    End Sub

    ''' <summary>
    ''' Adds the new row at the end before Mono's DataGrid edits it, as frmRecMulti's dg_Enter does,
    ''' so the first value typed into a line added there is kept.
    ''' </summary>
    Private Sub dg_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles dg.Enter
        dg.CurrentCell = dg.CurrentCell
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If lngNr = 0 Then
            MessageBox.Show(Msg("رقم السند غير موجود", "Voucher not found"), Msg("رقم السند", "Voucher No."), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        For Each r As DataRow In dtLines.Rows
            If Not IsNumeric(r(0)) Then
                MessageBox.Show(Msg("يرجى كاتبة المبلغ بصيغة ارقام", "Please type the amount in figures"), Msg("خطأ", "Error"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Next
        If Not IsDate(txtDate.Text) Then
            MessageBox.Show(Msg("يرجى كتابة التاريخ بصيغة صحيحة", "Please type a valid date"), Msg("خطأ", "Error"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim cmd As New OleDbCommand
        cmd.CommandText = "UPDATE " & strTable & " SET fldDate = ?, fldCus = ? WHERE " & strNr & " = ?"
        cmd.Parameters.AddWithValue("?", CDate(txtDate.Text))
        cmd.Parameters.AddWithValue("?", dsCus.Tables(0).Rows(cboName.SelectedIndex)("fldCus"))
        cmd.Parameters.AddWithValue("?", lngNr)
        cmd.Connection = Conn
        cmd.ExecuteNonQuery()
        Dim cmdDel As New OleDbCommand
        cmdDel.CommandText = "DELETE FROM tblLine WHERE fldNr = ? AND fldType = ?"
        cmdDel.Parameters.AddWithValue("?", lngNr)
        cmdDel.Parameters.AddWithValue("?", strType)
        cmdDel.Connection = Conn
        cmdDel.ExecuteNonQuery()
        For Each r As DataRow In dtLines.Rows
            AddLine(lngNr, strType, CDbl(r(0)), Convert.ToString(r(1)), Convert.ToString(r(2)), Convert.ToString(r(3)), Convert.ToString(r(4)))
        Next
        isSaved = True
        MessageBox.Show(Msg("تم حفظ السند رقم ", "Saved voucher No. ") & lngNr, Msg("حفظ", "Save"), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
