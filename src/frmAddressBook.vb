' Shows the customer table in three read-only grids: dgAll lists every row ordered by fldName when
' the form loads, while dgName and dgTel are refilled on each keystroke in txtName or txtTel with
' the rows whose fldName or fldTel starts with the typed text. Each handler builds an OleDbCommand
' on Conn, fills a new DataSet through an OleDbDataAdapter, and binds its grid to the tblCustomer
' table. It then adds a DataGridTableStyle and restyles the first seven generated columns by
' index. The three handlers share only Conn and keep no state between calls. Each one swallows
' errors with On Error Resume Next, so a failed query or a missing column leaves the grid empty or
' partly styled without any message.
Imports System.Data.OleDb
Public Class frmAddressBook
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

    ''' <summary>
    ''' Runs once when the form first loads, so unlike the search handlers it adds its table style
    ''' without clearing TableStyles first.
    ''' </summary>
    Private Sub frmAddressBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        Dim cmdAll As OleDbCommand = New OleDbCommand
        cmdAll.CommandText = "SELECT * FROM tblCustomer ORDER BY fldName"


        cmdAll.Connection = Conn
        Dim dadAll As OleDbDataAdapter = New OleDbDataAdapter
        dadAll.SelectCommand = cmdAll
        Dim dstAll As DataSet = New DataSet
        ' Fill opens Conn if it is closed and returns it to its earlier state afterwards, so none
        ' of the handlers open or close the connection themselves.
        dadAll.Fill(dstAll, "tblCustomer")
        Me.dgAll.DataSource = dstAll
        Me.dgAll.DataMember = "tblCustomer"
        Dim gtsAll As DataGridTableStyle = New DataGridTableStyle
        With gtsAll
            .AlternatingBackColor = Color.LightBlue
            .GridLineStyle = DataGridLineStyle.Solid
            .GridLineColor = Color.Navy
            .ReadOnly = True

        End With
        ' The style is matched to the bound table by MappingName and added only after DataSource
        ' and DataMember are set, so the grid generates one column style per table column; the
        ' indexed blocks below rely on that and assume tblCustomer has at least seven columns in
        ' this order.
        gtsAll.MappingName = dstAll.Tables(0).TableName
        Me.dgAll.TableStyles.Add(gtsAll)
        With gtsAll.GridColumnStyles(0)
            .Alignment = HorizontalAlignment.Center
            .HeaderText = "رقم العميل"
            ' An empty NullText shows database nulls as blank cells instead of the grid's default
            ' null marker.
            .NullText = ""
            .Width = 80
        End With
        With gtsAll.GridColumnStyles(1)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "اسم العميل"
            .NullText = ""
            .Width = 190
        End With
        With gtsAll.GridColumnStyles(2)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "رقم الهاتف"
            .NullText = ""
            .Width = 90
        End With
        With gtsAll.GridColumnStyles(3)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "رقم الفاكس"
            .NullText = ""
            .Width = 90
        End With
        With gtsAll.GridColumnStyles(4)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "الهاتف المتحرك"
            .NullText = ""
            .Width = 90
        End With
        With gtsAll.GridColumnStyles(5)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "البريد الالكتروني"
            .NullText = ""
            .Width = 190
        End With
        ' Column 6 is the last one restyled; any column past the seventh keeps its generated
        ' defaults.
        With gtsAll.GridColumnStyles(6)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "عنوان العميل"
            .NullText = ""
            .Width = 240
        End With

    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        On Error Resume Next
        ' Clearing is needed because every keystroke adds a new style with the same MappingName,
        ' and the collection rejects a second style mapped to the same table.
        dgName.TableStyles.Clear()
        Dim cmdName As OleDbCommand = New OleDbCommand
        cmdName.CommandText = "SELECT * FROM tblCustomer WHERE  fldName LIKE ?"
        ' OleDb binds parameters by position, so the name given here is not matched to the
        ' placeholder. Appending % makes a prefix search: typing Sa sends Sa% and matches names
        ' starting with Sa, while an empty box sends % and matches every non-null name.
        cmdName.Parameters.AddWithValue("?", Me.txtName.Text & "%")


        cmdName.Connection = Conn
        Dim dadName As OleDbDataAdapter = New OleDbDataAdapter
        dadName.SelectCommand = cmdName
        Dim dstName As DataSet = New DataSet
        ' A fresh DataSet on each keystroke means rows from an earlier search are never kept in
        ' the grid.
        dadName.Fill(dstName, "tblCustomer")
        Me.dgName.DataSource = dstName
        Me.dgName.DataMember = "tblCustomer"
        Dim gtsName As DataGridTableStyle = New DataGridTableStyle
        With gtsName
            .AlternatingBackColor = Color.LightBlue
            .GridLineStyle = DataGridLineStyle.Solid
            .GridLineColor = Color.Navy
            .ReadOnly = True

        End With
        ' The steps follow the same order as in Load: bind first, then map and add the style, so
        ' the column styles exist before they are indexed.
        gtsName.MappingName = dstName.Tables(0).TableName
        Me.dgName.TableStyles.Add(gtsName)
        With gtsName.GridColumnStyles(0)
            .Alignment = HorizontalAlignment.Center
            .HeaderText = "رقم العميل"
            .NullText = ""
            .Width = 80
        End With
        With gtsName.GridColumnStyles(1)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "اسم العميل"
            .NullText = ""
            .Width = 190
        End With
        With gtsName.GridColumnStyles(2)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "رقم الهاتف"
            .NullText = ""
            .Width = 90
        End With
        With gtsName.GridColumnStyles(3)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "رقم الفاكس"
            .NullText = ""
            .Width = 90
        End With
        With gtsName.GridColumnStyles(4)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "الهاتف المتحرك"
            .NullText = ""
            .Width = 90
        End With
        With gtsName.GridColumnStyles(5)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "البريد الالكتروني"
            .NullText = ""
            .Width = 190
        End With
        With gtsName.GridColumnStyles(6)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "عنوان العميل"
            .NullText = ""
            .Width = 240
        End With
    End Sub

    Private Sub txtTel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTel.TextChanged
        On Error Resume Next
        ' Cleared for the same duplicate-MappingName reason as in the name search.
        dgTel.TableStyles.Clear()
        Dim cmdTel As OleDbCommand = New OleDbCommand
        cmdTel.CommandText = "SELECT * FROM tblCustomer WHERE  fldTel LIKE ?"
        ' Matches on the start of fldTel, so typing 05 sends 05%. The typed text goes in as a
        ' parameter value and is never spliced into the SQL string.
        cmdTel.Parameters.AddWithValue("?", Me.txtTel.Text & "%")


        cmdTel.Connection = Conn
        Dim dadTel As OleDbDataAdapter = New OleDbDataAdapter
        dadTel.SelectCommand = cmdTel
        Dim dstTel As DataSet = New DataSet
        dadTel.Fill(dstTel, "tblCustomer")
        Me.dgTel.DataSource = dstTel
        Me.dgTel.DataMember = "tblCustomer"
        Dim gtsTel As DataGridTableStyle = New DataGridTableStyle
        With gtsTel
            .AlternatingBackColor = Color.LightBlue
            .GridLineStyle = DataGridLineStyle.Solid
            .GridLineColor = Color.Navy
            .ReadOnly = True

        End With
        gtsTel.MappingName = dstTel.Tables(0).TableName
        Me.dgTel.TableStyles.Add(gtsTel)
        With gtsTel.GridColumnStyles(0)
            .Alignment = HorizontalAlignment.Center
            .HeaderText = "رقم العميل"
            .NullText = ""
            .Width = 80
        End With
        With gtsTel.GridColumnStyles(1)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "اسم العميل"
            .NullText = ""
            .Width = 190
        End With
        With gtsTel.GridColumnStyles(2)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "رقم الهاتف"
            .NullText = ""
            .Width = 90
        End With
        With gtsTel.GridColumnStyles(3)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "رقم الفاكس"
            .NullText = ""
            .Width = 90
        End With
        With gtsTel.GridColumnStyles(4)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "الهاتف المتحرك"
            .NullText = ""
            .Width = 90
        End With
        With gtsTel.GridColumnStyles(5)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "البريد الالكتروني"
            .NullText = ""
            .Width = 190
        End With
        ' As in the other two grids, this block styles the seventh and last restyled column, and a
        ' table with fewer columns makes it fail silently.
        With gtsTel.GridColumnStyles(6)
            .Alignment = HorizontalAlignment.Left
            .HeaderText = "عنوان العميل"
            .NullText = ""
            .Width = 240
        End With
    End Sub
End Class
