Public Class frmCustomer

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Add(New TextBox() {txtName, txtTel, txtFax, txtMobile, txtEmail, txtAdd}) Then
            MessageBox.Show("تم حفظ العميل", "حفظ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Adds the customer typed in the boxes (name, telephone, fax, mobile, e-mail, address, in
    ''' tblCustomer's order) and empties them; a customer with no name is refused. frmRec's
    ''' customer panel adds through it too.
    ''' </summary>
    Friend Shared Function Add(ByVal boxes() As TextBox) As Boolean
        If boxes(0).Text = "" Then
            MessageBox.Show("يرجى ادخال اسم العميل", "اسم العميل", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Dim cmd As New OleDbCommand
        cmd.CommandText = "INSERT INTO tblCustomer (fldName, fldTel, fldFax, fldMobile, fldEmail, fldAdd) VALUES (?, ?, ?, ?, ?, ?)"
        For Each box As TextBox In boxes
            cmd.Parameters.AddWithValue("?", box.Text)
        Next
        cmd.Connection = Conn
        cmd.ExecuteNonQuery()
        For Each box As TextBox In boxes
            box.Text = ""
        Next
        Return True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
