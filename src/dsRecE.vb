' Holds an in-memory table named tblRec with four columns: an auto-incremented integer key fldRec,
' the strings fldDate and fldUser, and the integer fldCus. The outer DataSet builds the table in
' one of three ways: InitClass on fresh construction, a stored schema on deserialization, or XML
' on read. InitVars then rebinds the cached table and column fields by name. Row properties read
' through those cached columns, so they must be refreshed whenever the table set changes. The
' table class creates typed rows through NewRowFromBuilder and wraps each row change in its own
' event args before raising typed events.
Option Strict Off
Option Explicit On

<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.ToolboxItem(True), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class dsRecE
  Inherits System.Data.DataSet

  ''' <summary>
  ''' Cached typed table, set by InitClass or InitVars; it becomes Nothing after InitVars runs with
  ''' no table named tblRec present.
  ''' </summary>
  Private tabletblRec As tblRecDataTable

  ''' <summary>
  ''' Subscribing after InitClass means the initial table add does not trigger SchemaChanged; later
  ''' removals of tables or relations make InitVars rebind the cached field.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    InitClass()
    Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = New System.ComponentModel.CollectionChangeEventHandler(AddressOf SchemaChanged)
    AddHandler Tables.CollectionChanged, schemaChangedHandler
    AddHandler Relations.CollectionChanged, schemaChangedHandler
  End Sub

  ''' <summary>
  ''' Deserialization path: when the stream carries an "XmlSchema" entry, the typed table and
  ''' dataset settings are rebuilt from it; otherwise the default schema is built, and
  ''' GetSerializationData then loads the serialized contents in both cases.
  ''' </summary>
  Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
    MyBase.New()
    Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
    If (Not (strSchema) Is Nothing) Then
      Dim ds As System.Data.DataSet = New System.Data.DataSet()
      ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
      ' The typed table is added before Merge so the merged schema and rows land in a
      ' tblRecDataTable, not in a plain DataTable that MissingSchemaAction.Add would create.
      If (Not (ds.Tables("tblRec")) Is Nothing) Then
        Tables.Add(New tblRecDataTable(ds.Tables("tblRec")))
      End If
      Me.DataSetName = ds.DataSetName
      Me.Prefix = ds.Prefix
      Me.Namespace = ds.Namespace
      Me.Locale = ds.Locale
      Me.CaseSensitive = ds.CaseSensitive
      Me.EnforceConstraints = ds.EnforceConstraints
      ' MissingSchemaAction.Add lets Merge add the columns the schema defines, since the copy
      ' constructor brings over no columns.
      Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
      ' Runs after Merge because the columns only exist at this point; the cached column fields
      ' are bound here.
      InitVars()
    Else
      InitClass()
    End If
    Me.GetSerializationData(info, context)
    Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = New System.ComponentModel.CollectionChangeEventHandler(AddressOf SchemaChanged)
    AddHandler Tables.CollectionChanged, schemaChangedHandler
    AddHandler Relations.CollectionChanged, schemaChangedHandler
  End Sub

<System.ComponentModel.Browsable(False), _
 System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
Public ReadOnly Property tblRec() As tblRecDataTable
  Get
        Return Me.tabletblRec
    End Get
  End Property

  ''' <summary>
  ''' The copy's cached table field is rebound to the copy's own tables, so its tblRec property
  ''' returns the copy's table.
  ''' </summary>
  Public Overrides Function Clone() As System.Data.DataSet
    Dim cln As dsRecE = CType(MyBase.Clone, dsRecE)
    cln.InitVars()
    Return cln
  End Function

  ''' <summary>
  ''' Keeps the Tables collection out of design-time serialization; InitClass recreates the table
  ''' instead.
  ''' </summary>
  Protected Overrides Function ShouldSerializeTables() As Boolean
    Return False
  End Function

  Protected Overrides Function ShouldSerializeRelations() As Boolean
    Return False
  End Function

  ''' <summary>
  ''' Reset clears the existing tables first; the table is then rebuilt from the XML in the same
  ''' order as the deserialization constructor: typed table, settings, Merge, InitVars.
  ''' </summary>
  Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
    Me.Reset()
    Dim ds As System.Data.DataSet = New System.Data.DataSet()
    ds.ReadXml(reader)
    If (Not (ds.Tables("tblRec")) Is Nothing) Then
      Tables.Add(New tblRecDataTable(ds.Tables("tblRec")))
    End If
    Me.DataSetName = ds.DataSetName
    Me.Prefix = ds.Prefix
    Me.Namespace = ds.Namespace
    Me.Locale = ds.Locale
    Me.CaseSensitive = ds.CaseSensitive
    Me.EnforceConstraints = ds.EnforceConstraints
    Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
    InitVars()
  End Sub

  ''' <summary>
  ''' The schema is written to memory and parsed back into an XmlSchema object; without rewinding to
  ''' position 0 the reader would start at the end and read nothing.
  ''' </summary>
  Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
    Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
    WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
    stream.Position = 0
    Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
  End Function

  ''' <summary>
  ''' CType throws InvalidCastException if a table named tblRec exists but is not a tblRecDataTable;
  ''' a missing table leaves the field Nothing, and the column rebind is skipped.
  ''' </summary>
  Friend Sub InitVars()
    Me.tabletblRec = CType(Me.Tables("tblRec"), tblRecDataTable)
    If (Not (Me.tabletblRec) Is Nothing) Then
      Me.tabletblRec.InitVars()
    End If
  End Sub

  ''' <summary>
  ''' Default schema: case-insensitive comparisons, constraints enforced, and a single tblRec table
  ''' added to Tables.
  ''' </summary>
  Private Sub InitClass()
    Me.DataSetName = "dsRecE"
    Me.Prefix = ""
    Me.Namespace = "http://www.tempuri.org/dsRecE.xsd"
    Me.Locale = New System.Globalization.CultureInfo("en-US")
    Me.CaseSensitive = False
    Me.EnforceConstraints = True
    Me.tabletblRec = New tblRecDataTable()
    Tables.Add(Me.tabletblRec)
  End Sub

    ''' <summary>
    ''' Keeps the tblRec property out of design-time serialization, in line with
    ''' ShouldSerializeTables.
    ''' </summary>
    Private Function ShouldSerializetblRec() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only removals rebind. For example, Tables.Remove("tblRec") leads to InitVars finding no
    ''' tblRec table, so the tblRec property then returns Nothing; additions are ignored here.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events of tblRecDataTable.
    ''' </summary>
    Public Delegate Sub tblRecRowChangeEventHandler(ByVal sender As Object, ByVal e As tblRecRowChangeEvent)

  ''' <summary>
  ''' For Each over the table yields its rows through GetEnumerator, typed as Object.
  ''' </summary>
  <System.Diagnostics.DebuggerStepThrough()> _
    Public Class tblRecDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each typed event fires after the matching base event, from the OnRow overrides below.
        ''' </summary>
        Public Event tblRecRowChanged As tblRecRowChangeEventHandler

        Public Event tblRecRowChanging As tblRecRowChangeEventHandler

        Public Event tblRecRowDeleting As tblRecRowChangeEventHandler

        Public Event tblRecRowDeleted As tblRecRowChangeEventHandler

        Private columnfldRec As DataColumn

        Private columnfldDate As DataColumn

        Private columnfldCus As DataColumn

        Private columnfldUser As DataColumn

        ''' <summary>
        ''' A fresh table gets its four columns and key constraint from InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("tblRec")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies only table-level settings, not columns; Merge supplies those later.
        ''' CaseSensitive, Locale and Namespace are copied only when they differ from the source's
        ''' DataSet, so inherited values stay inherited. The source table must belong to a DataSet,
        ''' or table.DataSet is Nothing here.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted that have not yet been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Column handles used by tblRecRow; each is Nothing until InitClass or InitVars sets it.
        ''' </summary>
        Friend ReadOnly Property fldRecColumn() As System.Data.DataColumn
            Get
                Return Me.columnfldRec
            End Get
        End Property

        Friend ReadOnly Property fldDateColumn() As System.Data.DataColumn
            Get
                Return Me.columnfldDate
            End Get
        End Property

        Friend ReadOnly Property fldCusColumn() As System.Data.DataColumn
            Get
                Return Me.columnfldCus
            End Get
        End Property

        Friend ReadOnly Property fldUserColumn() As System.Data.DataColumn
            Get
                Return Me.columnfldUser
            End Get
        End Property

        ''' <summary>
        ''' The cast succeeds because NewRowFromBuilder makes every row a tblRecRow; an out-of-range
        ''' index throws from Rows.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblRecRow
            Get
                Return CType(Me.Rows(index), tblRecRow)
            End Get
        End Property

        Public Overloads Sub AddtblRecRow(ByVal row As tblRecRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Nothing in the first ItemArray slot leaves fldRec unchanged, so it keeps its
        ''' auto-increment value. With the default seed 0 and step 1, rows added to an empty table
        ''' get fldRec 0, then 1, and so on.
        ''' </summary>
        Public Overloads Function AddtblRecRow(ByVal fldDate As String, ByVal fldCus As Integer, ByVal fldUser As String) As tblRecRow
            Dim rowtblRecRow As tblRecRow = CType(Me.NewRow, tblRecRow)
            rowtblRecRow.ItemArray = New Object() {Nothing, fldDate, fldCus, fldUser}
            Me.Rows.Add(rowtblRecRow)
            Return rowtblRecRow
        End Function

        ''' <summary>
        ''' Rows.Find searches the primary key set by Constraint1 on fldRec and returns Nothing when
        ''' no row matches.
        ''' </summary>
        Public Function FindByfldRec(ByVal fldRec As Integer) As tblRecRow
            Return CType(Me.Rows.Find(New Object() {fldRec}), tblRecRow)
        End Function

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Rebinds the cached columns to the copy's own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As tblRecDataTable = CType(MyBase.Clone, tblRecDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Lets the base Clone and Copy create a tblRecDataTable rather than a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New tblRecDataTable()
        End Function

        ''' <summary>
        ''' Columns are looked up by name; a missing column leaves its field Nothing, and row
        ''' properties using it would then fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnfldRec = Me.Columns("fldRec")
            Me.columnfldDate = Me.Columns("fldDate")
            Me.columnfldCus = Me.Columns("fldCus")
            Me.columnfldUser = Me.Columns("fldUser")
        End Sub

        ''' <summary>
        ''' The columns must exist before the constraint refers to fldRec. Passing True makes fldRec
        ''' the primary key, which FindByfldRec relies on.
        ''' </summary>
        Private Sub InitClass()
            Me.columnfldRec = New DataColumn("fldRec", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfldRec)
            Me.columnfldDate = New DataColumn("fldDate", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfldDate)
            Me.columnfldCus = New DataColumn("fldCus", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfldCus)
            Me.columnfldUser = New DataColumn("fldUser", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfldUser)
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnfldRec}, True))
            Me.columnfldRec.AutoIncrement = True
            ' Null is refused here, but AutoIncrement supplies a value for each new row.
            Me.columnfldRec.AllowDBNull = False
            Me.columnfldRec.Unique = True
        End Sub

        Public Function NewtblRecRow() As tblRecRow
            Return CType(Me.NewRow, tblRecRow)
        End Function

        ''' <summary>
        ''' NewRow builds rows through this override, which is why casts to tblRecRow elsewhere
        ''' succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New tblRecRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(tblRecRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so plain RowChanged subscribers see the change before typed
        ''' ones.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblRecRowChanged(Me, New tblRecRowChangeEvent(CType(e.Row, tblRecRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblRecRowChanging(Me, New tblRecRowChangeEvent(CType(e.Row, tblRecRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblRecRowDeleted(Me, New tblRecRowChangeEvent(CType(e.Row, tblRecRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblRecRowDeleting(Me, New tblRecRowChangeEvent(CType(e.Row, tblRecRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once, rather than marking it Deleted.
        ''' </summary>
        Public Sub RemovetblRecRow(ByVal row As tblRecRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Public Class tblRecRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Captured at construction so each property can reach its column handle.
        ''' </summary>
        Private tabletblRec As tblRecDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblRec = CType(Me.Table, tblRecDataTable)
        End Sub

        Public Property fldRec() As Integer
            Get
                ' No DBNull handling here.
                Return CType(Me(Me.tabletblRec.fldRecColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tabletblRec.fldRecColumn) = Value
            End Set
        End Property

        Public Property fldDate() As String
            Get
                Try
                    ' CType of DBNull to String throws InvalidCastException, which is rethrown as
                    ' StrongTypingException; use IsfldDateNull first to avoid it.
                    Return CType(Me(Me.tabletblRec.fldDateColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tabletblRec.fldDateColumn) = Value
            End Set
        End Property

        Public Property fldCus() As Integer
            Get
                Try
                    ' Same DBNull rewrap as fldDate; an Integer cannot hold DBNull, so check
                    ' IsfldCusNull first.
                    Return CType(Me(Me.tabletblRec.fldCusColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tabletblRec.fldCusColumn) = Value
            End Set
        End Property

        Public Property fldUser() As String
            Get
                Try
                    Return CType(Me(Me.tabletblRec.fldUserColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tabletblRec.fldUserColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Tests and clears fldDate as DBNull; the pairs below do the same for fldCus and fldUser.
        ''' </summary>
        Public Function IsfldDateNull() As Boolean
            Return Me.IsNull(Me.tabletblRec.fldDateColumn)
        End Function

        Public Sub SetfldDateNull()
            Me(Me.tabletblRec.fldDateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsfldCusNull() As Boolean
            Return Me.IsNull(Me.tabletblRec.fldCusColumn)
        End Function

        Public Sub SetfldCusNull()
            Me(Me.tabletblRec.fldCusColumn) = System.Convert.DBNull
        End Sub

        Public Function IsfldUserNull() As Boolean
            Return Me.IsNull(Me.tabletblRec.fldUserColumn)
        End Function

        Public Sub SetfldUserNull()
            Me(Me.tabletblRec.fldUserColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the affected row and the DataRowAction for the typed events; both are fixed at
    ''' construction and exposed read-only.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class tblRecRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As tblRecRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As tblRecRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As tblRecRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
