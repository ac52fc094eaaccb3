''' <summary>
''' Splits an entered amount into equal instalments and shows them in up to four rows of number,
''' date and amount labels. The form's load handler preselects the first plan, so a click before any
''' choice gives two payments. The count button's handler checks the text, clears rows 3 and 4, then
''' fills only the rows the chosen plan uses. The dates start at the picked date and step by twelve
''' divided by the payment count in months.
''' </summary>
Public Class frmCalc
    Private Sub btnCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCount.Click
        Dim tAmt As Double
        Dim pmtValue As Double
        On Error Resume Next
        ' With On Error Resume Next, CDbl on blank or non-numeric text fails silently and leaves
        ' tAmt at 0; the two checks below then exit before it is used.
        tAmt = CDbl(txtAmount.Text)
        If txtAmount.Text = "" Then
            MessageBox.Show("يرجى تحديد المبلغ ", "خطأ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Not IsNumeric(txtAmount.Text) Then
            MessageBox.Show("يرجى كاتبة المبلغ بصيغة ارقام", "خطأ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Rows 3 and 4 are emptied first, so a split into fewer payments leaves none of an earlier one.
        lblNo3.Text = ""
        lblNo4.Text = ""
        lblDate3.Text = ""
        lblDate4.Text = ""
        lblAmt3.Text = ""
        lblAmt4.Text = ""
        ' An index outside 0 to 2, such as -1 with nothing selected, matches no case and leaves
        ' rows 1 and 2 unchanged.
        Select Case cboPmt.SelectedIndex
            Case 0
                lblNo1.Text = 1
                lblNo2.Text = 2
                lblDate1.Text = dtpDate.Value.ToShortDateString
                lblDate2.Text = dtpDate.Value.AddMonths(6).ToShortDateString
                ' The "#" digits drop a leading zero, so an amount of 0.5 shows ".25" on each row.
                pmtValue = tAmt / 2
                lblAmt1.Text = pmtValue.ToString("###,###,###.00")
                lblAmt2.Text = pmtValue.ToString("###,###,###.00")
            Case 1
                lblNo1.Text = 1
                lblNo2.Text = 2
                lblNo3.Text = 3
                lblDate1.Text = dtpDate.Value.ToShortDateString
                lblDate2.Text = dtpDate.Value.AddMonths(4).ToShortDateString
                lblDate3.Text = dtpDate.Value.AddMonths(8).ToShortDateString
                ' Each share is rounded on its own, so 100 shows "33.33" three times, which totals
                ' 99.99.
                pmtValue = tAmt / 3
                lblAmt1.Text = pmtValue.ToString("###,###,###.00")
                lblAmt2.Text = pmtValue.ToString("###,###,###.00")
                lblAmt3.Text = pmtValue.ToString("###,###,###.00")
            Case 2
                lblNo1.Text = 1
                lblNo2.Text = 2
                lblNo3.Text = 3
                lblNo4.Text = 4
                lblDate1.Text = dtpDate.Value.ToShortDateString
                lblDate2.Text = dtpDate.Value.AddMonths(3).ToShortDateString
                lblDate3.Text = dtpDate.Value.AddMonths(6).ToShortDateString
                lblDate4.Text = dtpDate.Value.AddMonths(9).ToShortDateString
                pmtValue = tAmt / 4
                lblAmt1.Text = pmtValue.ToString("###,###,###.00")
                lblAmt2.Text = pmtValue.ToString("###,###,###.00")
                lblAmt3.Text = pmtValue.ToString("###,###,###.00")
                lblAmt4.Text = pmtValue.ToString("###,###,###.00")
        End Select
    End Sub

    Private Sub frmCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Selecting index 0 makes the two-payment plan the default.
        cboPmt.SelectedIndex = 0
    End Sub

    Private Sub cboPmt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPmt.SelectedIndexChanged
        On Error Resume Next
    End Sub
End Class
