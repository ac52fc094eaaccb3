' Lists the customers in tblCustomer in three read-only grids. dgAll is filled once when the form
' loads, sorted by fldName. dgName and dgTel are queried again on every keystroke in txtName or
' txtTel and show the rows whose name or telephone begins with the typed text. Every handler
' builds its own command, adapter and DataSet on the shared connection Conn, so Conn must be set
' before the form opens. Each handler then attaches the same table style, which labels and sizes
' the first seven columns by position.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Public Class frmAddressBookE
	Inherits System.Windows.Forms.Form
	
    '===============================================================
    Private Sub frmAddressBookE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failing step, such as a missing Conn, a bad query or a table with fewer than seven
        ' columns, is skipped without a message, so the grid can end up empty or only partly
        ' styled.
        On Error Resume Next
        Dim Cmd As New OleDbCommand
        Dim Adp As OleDbDataAdapter
        Cmd.CommandText = "SELECT * FROM tblCustomer ORDER BY fldName"
        Cmd.Connection = Conn
        Adp = New OleDbDataAdapter
        Adp.SelectCommand = Cmd
        Dim Ds As New DataSet
        ' Fill opens Conn if it is closed and closes it again afterwards. The table is named
        ' tblCustomer so that DataMember and MappingName below can refer to it.
        Adp.Fill(Ds, "tblCustomer")
        dgAll.DataSource = Ds
        dgAll.DataMember = "tblCustomer"
        Dim tsCustomer As New DataGridTableStyle
        tsCustomer.AlternatingBackColor = System.Drawing.Color.LightBlue
        tsCustomer.GridLineStyle = DataGridLineStyle.Solid
        tsCustomer.GridLineColor = System.Drawing.Color.Navy
        tsCustomer.ReadOnly = True
        ' The grid uses this style only if MappingName equals the bound DataTable's name, here
        ' tblCustomer; otherwise it falls back to its default columns.
        tsCustomer.MappingName = Ds.Tables(0).TableName
        ' Adding a style that has no columns of its own to a bound grid makes the grid create one
        ' column style per table column. The indexed settings below only exist after this line, so
        ' moving them above it would make each one fail silently.
        dgAll.TableStyles.Add(tsCustomer)
        ' Columns are labelled by position in the SELECT * result, so reordering tblCustomer's
        ' columns changes which field gets which header. NullText "" shows DBNull as blank. The
        ' widths add up to 80+190+90+90+90+190+240 = 970 pixels.
        tsCustomer.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        tsCustomer.GridColumnStyles(0).HeaderText = "Customer No."
        tsCustomer.GridColumnStyles(0).NullText = ""
        tsCustomer.GridColumnStyles(0).Width = 80
        tsCustomer.GridColumnStyles(1).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(1).HeaderText = "Customer Name"
        tsCustomer.GridColumnStyles(1).NullText = ""
        tsCustomer.GridColumnStyles(1).Width = 190
        tsCustomer.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(2).HeaderText = "Telephone"
        tsCustomer.GridColumnStyles(2).NullText = ""
        tsCustomer.GridColumnStyles(2).Width = 90
        tsCustomer.GridColumnStyles(3).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(3).HeaderText = "Fax"
        tsCustomer.GridColumnStyles(3).NullText = ""
        tsCustomer.GridColumnStyles(3).Width = 90
        tsCustomer.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(4).HeaderText = "Mobile"
        tsCustomer.GridColumnStyles(4).NullText = ""
        tsCustomer.GridColumnStyles(4).Width = 90
        tsCustomer.GridColumnStyles(5).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(5).HeaderText = "Email"
        tsCustomer.GridColumnStyles(5).NullText = ""
        tsCustomer.GridColumnStyles(5).Width = 190
        tsCustomer.GridColumnStyles(6).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(6).HeaderText = "Address"
        tsCustomer.GridColumnStyles(6).NullText = ""
        tsCustomer.GridColumnStyles(6).Width = 240
    End Sub

    '===============================================================
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        On Error Resume Next
        ' This handler runs on each keystroke. A second style with the same MappingName cannot be
        ' added, so without this clear the new style would be rejected and, under Resume Next, its
        ' column settings would all be skipped.
        dgName.TableStyles.Clear()
        Dim Cmd As New OleDbCommand
        Dim Adp As OleDbDataAdapter
        ' OleDb parameters are positional, so the "?" name passed below is not used for matching.
        Cmd.CommandText = "SELECT * FROM tblCustomer WHERE  fldName LIKE ?"
        ' The appended % turns the search into a prefix match: typing "Sm" gives fldName LIKE
        ' 'Sm%'. An empty box gives "%", which matches every row with a non-null name. A % or _
        ' typed by the user also acts as a wildcard.
        Cmd.Parameters.AddWithValue("?", txtName.Text & "%")
        Cmd.Connection = Conn
        Adp = New OleDbDataAdapter
        Adp.SelectCommand = Cmd
        Dim Ds As New DataSet
        ' A new DataSet on each call means rows from the previous search are not carried over.
        Adp.Fill(Ds, "tblCustomer")
        dgName.DataSource = Ds
        dgName.DataMember = "tblCustomer"
        Dim tsCustomer As New DataGridTableStyle
        tsCustomer.AlternatingBackColor = System.Drawing.Color.LightBlue
        tsCustomer.GridLineStyle = DataGridLineStyle.Solid
        tsCustomer.GridLineColor = System.Drawing.Color.Navy
        tsCustomer.ReadOnly = True
        tsCustomer.MappingName = Ds.Tables(0).TableName
        dgName.TableStyles.Add(tsCustomer)
        tsCustomer.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        tsCustomer.GridColumnStyles(0).HeaderText = "Customer No."
        tsCustomer.GridColumnStyles(0).NullText = ""
        tsCustomer.GridColumnStyles(0).Width = 80
        tsCustomer.GridColumnStyles(1).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(1).HeaderText = "Customer Name"
        tsCustomer.GridColumnStyles(1).NullText = ""
        tsCustomer.GridColumnStyles(1).Width = 190
        tsCustomer.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(2).HeaderText = "Telephone"
        tsCustomer.GridColumnStyles(2).NullText = ""
        tsCustomer.GridColumnStyles(2).Width = 90
        tsCustomer.GridColumnStyles(3).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(3).HeaderText = "Fax"
        tsCustomer.GridColumnStyles(3).NullText = ""
        tsCustomer.GridColumnStyles(3).Width = 90
        tsCustomer.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(4).HeaderText = "Mobile"
        tsCustomer.GridColumnStyles(4).NullText = ""
        tsCustomer.GridColumnStyles(4).Width = 90
        tsCustomer.GridColumnStyles(5).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(5).HeaderText = "Email"
        tsCustomer.GridColumnStyles(5).NullText = ""
        tsCustomer.GridColumnStyles(5).Width = 190
        tsCustomer.GridColumnStyles(6).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(6).HeaderText = "Address"
        tsCustomer.GridColumnStyles(6).NullText = ""
        tsCustomer.GridColumnStyles(6).Width = 240
    End Sub
    '===============================================================
    Private Sub txtTel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTel.TextChanged
        On Error Resume Next
        ' Same clear-then-restyle order as the name search, for the same duplicate-mapping reason.
        dgTel.TableStyles.Clear()
        Dim Cmd As New OleDbCommand
        Dim Adp As OleDbDataAdapter
        Cmd.CommandText = "SELECT * FROM tblCustomer WHERE  fldTel LIKE ?"
        ' Prefix match on the telephone field: typing "02" gives fldTel LIKE '02%'. Empty input
        ' matches every row with a non-null telephone.
        Cmd.Parameters.AddWithValue("?", txtTel.Text & "%")
        Cmd.Connection = Conn
        Adp = New OleDbDataAdapter
        Adp.SelectCommand = Cmd
        Dim Ds As New DataSet
        Adp.Fill(Ds, "tblCustomer")
        dgTel.DataSource = Ds
        dgTel.DataMember = "tblCustomer"
        Dim tsCustomer As New DataGridTableStyle
        tsCustomer.AlternatingBackColor = System.Drawing.Color.LightBlue
        tsCustomer.GridLineStyle = DataGridLineStyle.Solid
        tsCustomer.GridLineColor = System.Drawing.Color.Navy
        tsCustomer.ReadOnly = True
        tsCustomer.MappingName = Ds.Tables(0).TableName
        dgTel.TableStyles.Add(tsCustomer)
        tsCustomer.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        tsCustomer.GridColumnStyles(0).HeaderText = "Customer No."
        tsCustomer.GridColumnStyles(0).NullText = ""
        tsCustomer.GridColumnStyles(0).Width = 80
        tsCustomer.GridColumnStyles(1).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(1).HeaderText = "Customer Name"
        tsCustomer.GridColumnStyles(1).NullText = ""
        tsCustomer.GridColumnStyles(1).Width = 190
        tsCustomer.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(2).HeaderText = "Telephone"
        tsCustomer.GridColumnStyles(2).NullText = ""
        tsCustomer.GridColumnStyles(2).Width = 90
        tsCustomer.GridColumnStyles(3).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(3).HeaderText = "Fax"
        tsCustomer.GridColumnStyles(3).NullText = ""
        tsCustomer.GridColumnStyles(3).Width = 90
        tsCustomer.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(4).HeaderText = "Mobile"
        tsCustomer.GridColumnStyles(4).NullText = ""
        tsCustomer.GridColumnStyles(4).Width = 90
        tsCustomer.GridColumnStyles(5).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(5).HeaderText = "Email"
        tsCustomer.GridColumnStyles(5).NullText = ""
        tsCustomer.GridColumnStyles(5).Width = 190
        tsCustomer.GridColumnStyles(6).Alignment = HorizontalAlignment.Left
        tsCustomer.GridColumnStyles(6).HeaderText = "Address"
        tsCustomer.GridColumnStyles(6).NullText = ""
        tsCustomer.GridColumnStyles(6).Width = 240
    End Sub
    '===============================================================
    Private Sub dgAll_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles dgAll.Navigate
        ' Navigating to a child table in dgAll runs no code beyond turning on error skipping.
        On Error Resume Next
    End Sub
End Class
