' A typed DataSet with one table, PlayerColumns, that holds one row per unique string Key. Each
' row also has a caption, two Long positions (ColumnIndex and DisplayIndex), a Visible flag and a
' Long width. The outer class builds the table in one of three ways: from its default layout
' (InitClass), from a serialized schema, or from XML. After each, InitVars re-caches the typed
' table reference. The table then caches its DataColumn objects, and every typed row property
' reads through them. A handler on the Tables and Relations collections re-runs InitVars whenever
' something is removed. Base row notifications are re-raised as typed events carrying
' PlayerColumnsRowChangeEvent.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Diagnostics.DebuggerStepThrough(), _
 Global.System.ComponentModel.ToolboxItem(True)> _
Public Class dsdPlayerColumns
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Cached typed reference to the PlayerColumns table. InitVars refreshes it, and it becomes
    ''' Nothing once no table of that name remains.
    ''' </summary>
    Private tablePlayerColumns As PlayerColumnsDataTable

    Public Sub New()
        MyBase.New()
        InitClass()
        ' The handler is attached only after InitClass has added the table. It reacts only to
        ' Remove actions, so the Add performed during construction would not trigger it anyway.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Deserialization constructor. It rebuilds the schema before GetSerializationData loads the
    ''' data, because rows can only be placed into columns that already exist.
    ''' </summary>
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' When the payload has no "XmlSchema" entry, the default layout from InitClass is used
        ' instead.
        If strSchema IsNot Nothing Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If ds.Tables("PlayerColumns") IsNot Nothing Then
                ' The typed copy constructor copies only table-level settings, not columns. The
                ' columns arrive through the Merge below.
                Me.Tables.Add(New PlayerColumnsDataTable(ds.Tables("PlayerColumns")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add copies the columns and constraints of ds, and any other
            ' tables it holds, into this dataset. With preserveChanges False, incoming values are
            ' taken as they are.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            ' Runs after Merge so the cached table and column fields resolve to the merged objects
            ' rather than staying Nothing.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content), _
     Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property PlayerColumns() As PlayerColumnsDataTable
        Get
            Return Me.tablePlayerColumns
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies structure only. InitVars then points the clone's cached fields at the
    ''' clone's own tables and columns instead of leaving them unset.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsdPlayerColumns = CType(MyBase.Clone(), dsdPlayerColumns)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False keeps the base serialization from persisting the Tables collection on its
    ''' own. The same applies to Relations below.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Reset removes the current tables, and each removal fires SchemaChanged, which clears
    ''' tablePlayerColumns. The rest mirrors the schema branch of the deserialization constructor,
    ''' but reads data and schema together from reader.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        Me.Reset()
        Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
        ds.ReadXml(reader)
        If ds.Tables("PlayerColumns") IsNot Nothing Then
            Me.Tables.Add(New PlayerColumnsDataTable(ds.Tables("PlayerColumns")))
        End If
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
        Me.InitVars()
    End Sub

    ''' <summary>
    ''' Writes the schema into an in-memory stream and parses it back as an XmlSchema object.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream after writing. Without this, the reader would start at the end of the
        ' stream and find no schema.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Re-binds the cached table by name. CType yields Nothing when no "PlayerColumns" table
    ''' exists, so the nested InitVars runs only when the table is present.
    ''' </summary>
    Friend Sub InitVars()
        Me.tablePlayerColumns = CType(Me.Tables("PlayerColumns"), PlayerColumnsDataTable)
        If (Not (Me.tablePlayerColumns) Is Nothing) Then
            Me.tablePlayerColumns.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Default layout. CaseSensitive False makes Key comparisons ignore case, and
    ''' EnforceConstraints True makes the unique Key constraint apply as rows are added.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsdPlayerColumns"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsdPlayerColumns.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = False
        Me.EnforceConstraints = True
        Me.tablePlayerColumns = New PlayerColumnsDataTable()
        Me.Tables.Add(Me.tablePlayerColumns)
    End Sub

    Private Function ShouldSerializePlayerColumns() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only removals need a refresh, because every path that adds the table calls InitVars itself.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Signature for the four typed row events on PlayerColumnsDataTable.
    ''' </summary>
    Public Delegate Sub PlayerColumnsRowChangeEventHandler(ByVal sender As Object, ByVal e As PlayerColumnsRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class PlayerColumnsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Raised from OnRowChanging after the base handling, before a row change is committed. The
        ''' other three events follow the same pattern for changed, deleting and deleted.
        ''' </summary>
        Public Event PlayerColumnsRowChanging As PlayerColumnsRowChangeEventHandler

        Public Event PlayerColumnsRowDeleted As PlayerColumnsRowChangeEventHandler

        Public Event PlayerColumnsRowDeleting As PlayerColumnsRowChangeEventHandler

        Public Event PlayerColumnsRowChanged As PlayerColumnsRowChangeEventHandler

        ''' <summary>
        ''' Cached DataColumn objects for the six fields. InitClass creates them for a new table,
        ''' and InitVars looks them up by name for a copied or merged one.
        ''' </summary>
        Private columnKey As Global.System.Data.DataColumn

        Private columnCaption As Global.System.Data.DataColumn

        Private columnColumnIndex As Global.System.Data.DataColumn

        Private columnDisplayIndex As Global.System.Data.DataColumn

        Private columnVisible As Global.System.Data.DataColumn

        Private columnWidth As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("PlayerColumns")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from a plain table read from schema or XML. It reads
        ''' table.DataSet, so table must belong to a DataSet. Case sensitivity, locale and namespace
        ''' are copied only when they differ from that DataSet's values, so matching values keep
        ''' following the owning dataset.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names. For example, "en-US" against "en-US"
            ' counts as equal, and nothing is copied.
            If (table.Locale.ToString() <> table.DataSet.Locale.ToString()) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in the collection, including rows marked Deleted but not yet
                ' accepted.
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property KeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKey
            End Get
        End Property

        Friend ReadOnly Property CaptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaption
            End Get
        End Property

        Friend ReadOnly Property ColumnIndexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColumnIndex
            End Get
        End Property

        Friend ReadOnly Property DisplayIndexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisplayIndex
            End Get
        End Property

        Friend ReadOnly Property VisibleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVisible
            End Get
        End Property

        Friend ReadOnly Property WidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWidth
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As PlayerColumnsRow
            Get
                ' Casts the row at a position in Rows. An index outside 0 to Count - 1 throws from
                ' the underlying collection.
                Return CType(Me.Rows(index), PlayerColumnsRow)
            End Get
        End Property

        Public Overloads Sub AddPlayerColumnsRow(ByVal row As PlayerColumnsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds a typed row from values, adds it and returns it.
        ''' </summary>
        Public Overloads Function AddPlayerColumnsRow(ByVal Key As String, ByVal Caption As String, ByVal ColumnIndex As Long, ByVal DisplayIndex As Long, ByVal Visible As Boolean, ByVal Width As Long) As PlayerColumnsRow
            Dim rowPlayerColumnsRow As PlayerColumnsRow = CType(Me.NewRow(), PlayerColumnsRow)
            ' The array order must match the column order set in InitClass: Key, Caption,
            ' ColumnIndex, DisplayIndex, Visible, Width.
            rowPlayerColumnsRow.ItemArray = New Object() {Key, Caption, ColumnIndex, DisplayIndex, Visible, Width}
            ' Adding a Key that is already present fails the unique constraint. For example,
            ' calling this twice with Key "Name" makes the second Add throw, and a Nothing Key
            ' fails the AllowDBNull rule.
            Me.Rows.Add(rowPlayerColumnsRow)
            Return rowPlayerColumnsRow
        End Function

        Public Function FindByKey(ByVal Key As String) As PlayerColumnsRow
            ' Searches through the primary key set in InitClass and returns Nothing when no row
            ' matches. Inside this dataset CaseSensitive is False, so "name" finds a row stored as
            ' "Name".
            Return CType(Me.Rows.Find(New Object() {Key}), PlayerColumnsRow)
        End Function

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Lets callers loop over the table with For Each. Each item is a DataRow and can be
            ' cast to PlayerColumnsRow.
            Return Me.Rows.GetEnumerator()
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PlayerColumnsDataTable = CType(MyBase.Clone(), PlayerColumnsDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base Clone and Copy use this factory, so their results are PlayerColumnsDataTable
        ''' instances.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PlayerColumnsDataTable()
        End Function

        Friend Sub InitVars()
            ' A lookup by a missing name returns Nothing. The typed row properties would then fail
            ' when they use that column.
            Me.columnKey = Me.Columns("Key")
            Me.columnCaption = Me.Columns("Caption")
            Me.columnColumnIndex = Me.Columns("ColumnIndex")
            Me.columnDisplayIndex = Me.Columns("DisplayIndex")
            Me.columnVisible = Me.Columns("Visible")
            Me.columnWidth = Me.Columns("Width")
        End Sub

        ''' <summary>
        ''' The order of Columns.Add here defines the positions that ItemArray relies on.
        ''' </summary>
        Private Sub InitClass()
            Me.columnKey = New Global.System.Data.DataColumn("Key", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnKey)
            Me.columnCaption = New Global.System.Data.DataColumn("Caption", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCaption)
            Me.columnColumnIndex = New Global.System.Data.DataColumn("ColumnIndex", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnColumnIndex)
            Me.columnDisplayIndex = New Global.System.Data.DataColumn("DisplayIndex", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDisplayIndex)
            Me.columnVisible = New Global.System.Data.DataColumn("Visible", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnVisible)
            Me.columnWidth = New Global.System.Data.DataColumn("Width", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnWidth)
            ' The True argument makes Key the primary key, which is what Rows.Find in FindByKey
            ' needs.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsdPlayerColumnsKey1", New Global.System.Data.DataColumn() {Me.columnKey}, True))
            Me.columnKey.AllowDBNull = False
            Me.columnKey.Unique = True
        End Sub

        Public Function NewPlayerColumnsRow() As PlayerColumnsRow
            ' Returns a detached row that has the table's schema. It joins the table only when
            ' passed to AddPlayerColumnsRow.
            Return CType(Me.NewRow(), PlayerColumnsRow)
        End Function

        ''' <summary>
        ''' Makes NewRow create PlayerColumnsRow instances, so the CType casts on rows elsewhere in
        ''' this class succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PlayerColumnsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PlayerColumnsRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, then the typed event wraps the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PlayerColumnsRowChanged(Me, New PlayerColumnsRowChangeEvent(CType(e.Row, PlayerColumnsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PlayerColumnsRowChanging(Me, New PlayerColumnsRowChangeEvent(CType(e.Row, PlayerColumnsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PlayerColumnsRowDeleted(Me, New PlayerColumnsRowChangeEvent(CType(e.Row, PlayerColumnsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PlayerColumnsRowDeleting(Me, New PlayerColumnsRowChangeEvent(CType(e.Row, PlayerColumnsRow), e.Action))
        End Sub

        Public Sub RemovePlayerColumnsRow(ByVal row As PlayerColumnsRow)
            ' Rows.Remove takes the row out at once instead of marking it Deleted, so no deletion
            ' is left to accept or reject.
            Me.Rows.Remove(row)
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class PlayerColumnsRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Owning typed table, captured once at construction. The column accessors of every
        ''' property go through it.
        ''' </summary>
        Private tablePlayerColumns As PlayerColumnsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePlayerColumns = CType(Me.Table, PlayerColumnsDataTable)
        End Sub

        ''' <summary>
        ''' Has no DBNull handling because the Key column disallows nulls.
        ''' </summary>
        Public Property Key() As String
            Get
                Return CType(Me(Me.tablePlayerColumns.KeyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePlayerColumns.KeyColumn) = value
            End Set
        End Property

        Public Property Caption() As String
            Get
                ' A DBNull value cannot be cast to String, so the InvalidCastException is rethrown
                ' as StrongTypingException. Callers should check IsCaptionNull first. The other
                ' nullable properties work the same way.
                Try
                    Return CType(Me(Me.tablePlayerColumns.CaptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePlayerColumns.CaptionColumn) = value
            End Set
        End Property

        Public Property ColumnIndex() As Long
            Get
                Try
                    ' CType applies to the stored Long. A DBNull stored through SetColumnIndexNull
                    ' lands in the Catch branch.
                    Return CType(Me(Me.tablePlayerColumns.ColumnIndexColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablePlayerColumns.ColumnIndexColumn) = value
            End Set
        End Property

        Public Property DisplayIndex() As Long
            Get
                Try
                    Return CType(Me(Me.tablePlayerColumns.DisplayIndexColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablePlayerColumns.DisplayIndexColumn) = value
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Try
                    ' Visible has no default value, so a row added without setting it throws here
                    ' until a value is assigned.
                    Return CType(Me(Me.tablePlayerColumns.VisibleColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablePlayerColumns.VisibleColumn) = value
            End Set
        End Property

        Public Property Width() As Long
            Get
                Try
                    ' A stored DBNull surfaces as StrongTypingException. IsWidthNull and
                    ' SetWidthNull form the matching null check and null setter.
                    Return CType(Me(Me.tablePlayerColumns.WidthColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablePlayerColumns.WidthColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Each Is...Null and Set...Null pair lets callers test for or store DBNull without going
        ''' through the typed property, which would throw on read.
        ''' </summary>
        Public Function IsCaptionNull() As Boolean
            Return Me.IsNull(Me.tablePlayerColumns.CaptionColumn)
        End Function

        Public Sub SetCaptionNull()
            ' Assigning DBNull succeeds because only the Key column forbids nulls.
            Me(Me.tablePlayerColumns.CaptionColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsColumnIndexNull() As Boolean
            Return Me.IsNull(Me.tablePlayerColumns.ColumnIndexColumn)
        End Function

        Public Sub SetColumnIndexNull()
            Me(Me.tablePlayerColumns.ColumnIndexColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDisplayIndexNull() As Boolean
            Return Me.IsNull(Me.tablePlayerColumns.DisplayIndexColumn)
        End Function

        Public Sub SetDisplayIndexNull()
            Me(Me.tablePlayerColumns.DisplayIndexColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsVisibleNull() As Boolean
            Return Me.IsNull(Me.tablePlayerColumns.VisibleColumn)
        End Function

        Public Sub SetVisibleNull()
            Me(Me.tablePlayerColumns.VisibleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsWidthNull() As Boolean
            Return Me.IsNull(Me.tablePlayerColumns.WidthColumn)
        End Function

        Public Sub SetWidthNull()
            Me(Me.tablePlayerColumns.WidthColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class PlayerColumnsRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Row and action captured when the event is raised. They are exposed read-only, so
        ''' handlers cannot replace them.
        ''' </summary>
        Private eventRow As PlayerColumnsRow

        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' The action value comes straight from the base DataRowChangeEventArgs, for example Add,
        ''' Change or Delete.
        ''' </summary>
        Public Sub New(ByVal row As PlayerColumnsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PlayerColumnsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
