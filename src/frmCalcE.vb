' Splits an entered total into equal payments and lists each payment's number, date and amount in
' label rows. The Count button handler validates the amount, clears rows 3 and 4, then fills rows
' by plan: index 0 gives 2 payments 6 months apart, 1 gives 3 payments 4 months apart, and 2 gives
' 4 payments 3 months apart. Load selects plan 0 first.
Partial Public Class frmCalcE

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCount.Click

        ' If the text is empty or not numeric, the conversion below fails silently and TotalAmount
        ' stays 0; the checks after it then stop the calculation.
        On Error Resume Next

        Dim TotalAmount As Double
        TotalAmount = CType(txtAmount.Text, Double)
        Dim EachAmount As Double

        If txtAmount.Text = "" Then
            MessageBox.Show("Please Specify The Amount ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Not IsNumeric(txtAmount.Text) Then
            MessageBox.Show("Please Enter The Amount As Digits", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Rows 3 and 4 are cleared so a longer earlier result does not stay on screen when a
        ' shorter plan is shown.
        lblNo3.Text = ""
        lblNo4.Text = ""
        lblDate3.Text = ""
        lblDate4.Text = ""
        lblAmt3.Text = ""
        lblAmt4.Text = ""

        ' Any other index, such as -1, fills no rows.
        If cboPmt.SelectedIndex = 0 Then

            lblNo1.Text = 1
            lblNo2.Text = 2

            lblDate1.Text = dtpDate.Value.ToShortDateString
            ' The first payment falls on the picked date. AddMonths clamps to the month's end, so
            ' Aug 31 plus 6 months gives the last day of February.
            lblDate2.Text = (dtpDate.Value.AddMonths(6)).ToShortDateString

            ' For example, 1234 / 2 = 617, shown as "617.00". Any value under 1 shows with no
            ' leading zero, such as ".50".
            EachAmount = TotalAmount / 2
            lblAmt1.Text = EachAmount.ToString("###,###,###.00")
            lblAmt2.Text = EachAmount.ToString("###,###,###.00")

        ElseIf cboPmt.SelectedIndex = 1 Then

            lblNo1.Text = 1
            lblNo2.Text = 2
            lblNo3.Text = 3

            lblDate1.Text = dtpDate.Value.ToShortDateString
            lblDate2.Text = (dtpDate.Value.AddMonths(4)).ToShortDateString
            lblDate3.Text = (dtpDate.Value.AddMonths(8)).ToShortDateString

            EachAmount = TotalAmount / 3
            lblAmt1.Text = EachAmount.ToString("###,###,###.00")
            lblAmt2.Text = EachAmount.ToString("###,###,###.00")
            lblAmt3.Text = EachAmount.ToString("###,###,###.00")

        ElseIf cboPmt.SelectedIndex = 2 Then

            lblNo1.Text = 1
            lblNo2.Text = 2
            lblNo3.Text = 3
            lblNo4.Text = 4

            lblDate1.Text = dtpDate.Value.ToShortDateString
            lblDate2.Text = (dtpDate.Value.AddMonths(3)).ToShortDateString
            lblDate3.Text = (dtpDate.Value.AddMonths(6)).ToShortDateString
            lblDate4.Text = (dtpDate.Value.AddMonths(9)).ToShortDateString

            EachAmount = TotalAmount / 4
            lblAmt1.Text = EachAmount.ToString("###,###,###.00")
            lblAmt2.Text = EachAmount.ToString("###,###,###.00")
            lblAmt3.Text = EachAmount.ToString("###,###,###.00")
            lblAmt4.Text = EachAmount.ToString("###,###,###.00")

        End If

    End Sub

    Private Sub frmCalcE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        cboPmt.SelectedIndex = 0
    End Sub
End Class
