'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsPeriodType"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Partial Public NotInheritable Class dsPeriodType
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Typed reference to the "PeriodType" entry of Tables, so GetPeriodTypeTable and the rows need
    ''' no lookup by name. InitClass sets it. UpdatePeriodTypeTable sets it again whenever the table
    ''' collection may have been rebuilt, as in deserialization, XML reading, cloning or a removal.
    ''' </summary>
    Private tablePeriodType As PeriodTypeDataTable

    ''' <summary>
    ''' Backing field for the overridden SchemaSerializationMode. It starts as IncludeSchema, and
    ''' InitClass assigns the same value again. Because the value lives in this private field, Clone
    ''' copies it to the new instance explicitly.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        ' Binary format: the base constructor has already restored the tables.
        ' UpdatePeriodTypeTable(False) only re-reads the table reference and does not call
        ' InitVars on it.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.UpdatePeriodTypeTable(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.GetTables().CollectionChanged, schemaChangedHandler1
            AddHandler Me.GetRelations().CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema travels as an XML string under the "XmlSchema" key of the serialization info.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' For IncludeSchema, the schema is first read into a plain DataSet. Its PeriodType table
        ' is wrapped by the PeriodTypeDataTable copy constructor, which copies settings but no
        ' columns. Merge with MissingSchemaAction.Add then supplies the columns and the
        ' constraint. RefreshPeriodTypeTable must come after Merge, because InitVars finds its
        ' columns by name.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' DtdProcessing.Prohibit makes the reader reject a schema string that contains a DTD,
            ' so loading fails instead of processing it.
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)) With {.DtdProcessing = Global.System.Xml.DtdProcessing.Prohibit})
            ' If the serialized schema has no "PeriodType" table, nothing typed is added, and the
            ' later refresh leaves tablePeriodType as Nothing.
            If (Not (ds.Tables("PeriodType")) Is Nothing) Then MyBase.Tables.Add(New PeriodTypeDataTable(ds.Tables("PeriodType")))
            ' Dataset-level settings come from the deserialized schema, not from InitClass, so
            ' this instance matches what was written.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.RefreshPeriodTypeTable()
        Else
            ' Without an embedded typed schema, the XML schema string is read straight into this
            ' instance.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)) With {.DtdProcessing = Global.System.Xml.DtdProcessing.Prohibit})
        End If
        ' Row data is loaded only after the schema exists, because the rows need the columns to
        ' land in.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, so the table additions made while loading never reach
        ' SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.GetRelations().CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Returns the cached field, not a fresh lookup. After the table is removed, or if it was
    ''' absent from a deserialized schema, this returns Nothing.
    ''' </summary>
    Public Function GetPeriodTypeTable() As PeriodTypeDataTable
        Return Me.tablePeriodType
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.BrowsableAttribute(True), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the base Tables collection. The binary deserialization path uses it to attach the
    ''' SchemaChanged handler.
    ''' </summary>
    Public Function GetTables() As Global.System.Data.DataTableCollection
        Return MyBase.Tables
    End Function

    Public Function GetRelations() As Global.System.Data.DataRelationCollection
        Return MyBase.Relations
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsPeriodType = CType(MyBase.Clone, dsPeriodType)
        cln.RefreshPeriodTypeTable()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("PeriodType")) Is Nothing) Then MyBase.Tables.Add(New PeriodTypeDataTable(ds.Tables("PeriodType")))
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.RefreshPeriodTypeTable()
        Else
            ' Otherwise the XML is read directly into the existing typed schema, and the table
            ' reference and column fields are rebound afterwards.
            Me.ReadXml(reader)
            Me.RefreshPeriodTypeTable()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The position must return to 0, or XmlSchema.Read would start at the end of the
        ' just-written stream and find nothing.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub RefreshPeriodTypeTable()
        Me.UpdatePeriodTypeTable(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub UpdatePeriodTypeTable(ByVal initTable As Boolean)
        Me.tablePeriodType = CType(MyBase.Tables("PeriodType"), PeriodTypeDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePeriodType) Is Nothing) Then
                Me.tablePeriodType.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "dsPeriodType"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsPeriodType.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePeriodType = New PeriodTypeDataTable()
        MyBase.Tables.Add(Me.tablePeriodType)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializePeriodType() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.RefreshPeriodTypeTable()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsPeriodType = New dsPeriodType()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Each existing schema for the namespace is serialized to s2 and compared with s1. Lengths
        ' are compared first, then bytes. Example: with both lengths 100 and the first difference
        ' at byte 40, reading stops with s1.Position at 41, which is not 100, so the next
        ' candidate is tried.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 so each candidate is written into a clean stream.
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        ' s1 reaching its end means every byte matched, so the existing schema is
                        ' reused and nothing is added.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                ' The Finally block closes both streams, also when a match returns early.
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        ' Reached when the namespace is absent or no identical schema was found.
        xs.Add(dsSchema)
        Return type
    End Function

    ''' <summary>
    ''' Signature shared by the four typed row events of PeriodTypeDataTable.
    ''' </summary>
    Public Delegate Sub PeriodTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As PeriodTypeRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public NotInheritable Class PeriodTypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Column fields are bound by InitClass on construction, or by InitVars after a clone,
        ''' deserialization or refresh. The typed row properties read columns through them.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn

        Private columnDESCR As Global.System.Data.DataColumn

        Private columnSEQ_NUMBER As Global.System.Data.DataColumn

        ''' <summary>
        ''' Each typed event is raised after the matching base DataTable event, and only when it has
        ''' subscribers.
        ''' </summary>
        Public Event PeriodTypeRowChanging As PeriodTypeRowChangeEventHandler

        Public Event PeriodTypeRowChanged As PeriodTypeRowChangeEventHandler

        Public Event PeriodTypeRowDeleting As PeriodTypeRowChangeEventHandler

        Public Event PeriodTypeRowDeleted As PeriodTypeRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "PeriodType"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PeriodTypeDataTable = CType(MyBase.Clone, PeriodTypeDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PeriodTypeDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESCRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCR
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SEQ_NUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEQ_NUMBER
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDESCR = MyBase.Columns("DESCR")
            Me.columnSEQ_NUMBER = MyBase.Columns("SEQ_NUMBER")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            ' All three columns map as XML elements. ID and SEQ_NUMBER hold integers, and DESCR
            ' holds strings.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDESCR = New Global.System.Data.DataColumn("DESCR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCR)
            Me.columnSEQ_NUMBER = New Global.System.Data.DataColumn("SEQ_NUMBER", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEQ_NUMBER)
            ' The True argument makes the unique constraint on ID the primary key. Adding a row
            ' whose ID is already present then raises a constraint violation while
            ' EnforceConstraints is on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' With the default seed 0 and step 1, new rows get IDs 0, 1, 2 and so on unless an ID
            ' is set explicitly. Nulls are refused for ID.
            Me.columnID.AutoIncrement = True
            Me.columnID.AllowDBNull = False
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PeriodTypeRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PeriodTypeRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PeriodTypeRowChangedEvent) Is Nothing) Then
                RaiseEvent PeriodTypeRowChanged(Me, New PeriodTypeRowChangeEvent(CType(e.Row, PeriodTypeRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PeriodTypeRowChangingEvent) Is Nothing) Then
                RaiseEvent PeriodTypeRowChanging(Me, New PeriodTypeRowChangeEvent(CType(e.Row, PeriodTypeRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PeriodTypeRowDeletedEvent) Is Nothing) Then
                RaiseEvent PeriodTypeRowDeleted(Me, New PeriodTypeRowChangeEvent(CType(e.Row, PeriodTypeRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PeriodTypeRowDeletingEvent) Is Nothing) Then
                RaiseEvent PeriodTypeRowDeleting(Me, New PeriodTypeRowChangeEvent(CType(e.Row, PeriodTypeRow), e.Action))
            End If
        End Sub

    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public NotInheritable Class PeriodTypeRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The row and the action are captured at construction and not changed afterwards.
        ''' </summary>
        Private eventRow As PeriodTypeRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As PeriodTypeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class PeriodTypeRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table is cached at construction, so each property reaches its column through
        ''' the typed table.
        ''' </summary>
        Private tablePeriodType As PeriodTypeDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePeriodType = CType(Me.Table, PeriodTypeDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ID() As Integer
            Get
                ' No null handling is needed here, because the ID column refuses nulls.
                Return CType(Me(Me.tablePeriodType.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePeriodType.IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESCR() As String
            Get
                Try
                    ' A DBNull value fails the cast with InvalidCastException, which is rethrown
                    ' as StrongTypingException. Callers check IsDESCRNull first when the value may
                    ' be unset.
                    Return CType(Me(Me.tablePeriodType.DESCRColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert ist für Spalte ''DESCR'', Tabelle ''PeriodType'' nicht festgelegt.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePeriodType.DESCRColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SEQ_NUMBER() As Integer
            Get
                Try
                    ' Same pattern as DESCR: an unset SEQ_NUMBER makes the getter throw, so check
                    ' IsSEQ_NUMBERNull first.
                    Return CType(Me(Me.tablePeriodType.SEQ_NUMBERColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert ist für Spalte ''SEQ_NUMBER'', Tabelle ''PeriodType'' nicht festgelegt.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePeriodType.SEQ_NUMBERColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESCRNull() As Boolean
            ' Reports whether the DESCR column of this row holds DBNull.
            Return Me.IsNull(Me.tablePeriodType.DESCRColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESCRNull()
            ' Stores DBNull, which the DESCR column allows because only ID refuses nulls.
            Me(Me.tablePeriodType.DESCRColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSEQ_NUMBERNull() As Boolean
            Return Me.IsNull(Me.tablePeriodType.SEQ_NUMBERColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSEQ_NUMBERNull()
            ' Clears SEQ_NUMBER to DBNull. The getter throws StrongTypingException until a value
            ' is set again.
            Me(Me.tablePeriodType.SEQ_NUMBERColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

End Class
