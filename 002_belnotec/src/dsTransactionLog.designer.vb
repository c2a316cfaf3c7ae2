Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsTransactionLog"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public NotInheritable Class dsTransactionLog
    Inherits Global.System.Data.DataSet
    
    Private tablestpTransactionLogSelect As TransactionLogDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.UpdateTransactionLogTable(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.GetTablesCollection().CollectionChanged, schemaChangedHandler1
            AddHandler Me.GetRelationsCollection().CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue(StringResources.LookupString(-1892281179), GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables(StringResources.LookupString(-1892283014))) Is Nothing) Then
                MyBase.Tables.Add(New TransactionLogDataTable(ds.Tables(StringResources.LookupString(-1892283014))))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.RefreshTransactionLogTable
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.GetRelationsCollection().CollectionChanged, schemaChangedHandler
    End Sub
    
    Public Function GetTransactionLogTable() As TransactionLogDataTable
        Return Me.tablestpTransactionLogSelect
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    Public Function GetTablesCollection() As Global.System.Data.DataTableCollection
        Return MyBase.Tables
    End Function
    
    Public Function GetRelationsCollection() As Global.System.Data.DataRelationCollection
        Return MyBase.Relations
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsTransactionLog = CType(MyBase.Clone,dsTransactionLog)
        cln.RefreshTransactionLogTable
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables(StringResources.LookupString(-1892283014))) Is Nothing) Then
                MyBase.Tables.Add(New TransactionLogDataTable(ds.Tables(StringResources.LookupString(-1892283014))))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.RefreshTransactionLogTable
        Else
            Me.ReadXml(reader)
            Me.RefreshTransactionLogTable
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub RefreshTransactionLogTable()
        Me.UpdateTransactionLogTable(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub UpdateTransactionLogTable(ByVal initTable As Boolean)
        Me.tablestpTransactionLogSelect = CType(MyBase.Tables(StringResources.LookupString(-1892283014)),TransactionLogDataTable)
        If (initTable = true) Then
            If (Not (Me.tablestpTransactionLogSelect) Is Nothing) Then
                Me.tablestpTransactionLogSelect.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = StringResources.LookupString(-1892286390)
        Me.Prefix = ""
        Me.Namespace = StringResources.LookupString(-1892258244)
        Me.Locale = New Global.System.Globalization.CultureInfo(StringResources.LookupString(-1892274841))
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablestpTransactionLogSelect = New TransactionLogDataTable
        MyBase.Tables.Add(Me.tablestpTransactionLogSelect)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializestpTransactionLogSelect() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.RefreshTransactionLogTable
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsTransactionLog = New dsTransactionLog
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    Public Delegate Sub RowChangeEventHandler(ByVal sender As Object, ByVal e As RowChangeEventArgs)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class TransactionLogDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTransactionTime As Global.System.Data.DataColumn
        
        Private columnBudgetItemID As Global.System.Data.DataColumn
        
        Private columnType As Global.System.Data.DataColumn
        
        Private columnPayingAccountID As Global.System.Data.DataColumn
        
        Private columnBillerCode As Global.System.Data.DataColumn
        
        Private columnReferenceNumber As Global.System.Data.DataColumn
        
        Private columnPayerName As Global.System.Data.DataColumn
        
        Private columnPayeeDescription As Global.System.Data.DataColumn
        
        Private columnPayeeAccountOwner As Global.System.Data.DataColumn
        
        Private columnPayeeBSBNumber As Global.System.Data.DataColumn
        
        Private columnPayeeAccountNumber As Global.System.Data.DataColumn
        
        Private columnReceivingAccountID As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnTransactionSuccess As Global.System.Data.DataColumn
        
        Public Event stpTransactionLogSelectRowChanging As RowChangeEventHandler
        
        Public Event stpTransactionLogSelectRowChanged As RowChangeEventHandler
        
        Public Event stpTransactionLogSelectRowDeleting As RowChangeEventHandler
        
        Public Event stpTransactionLogSelectRowDeleted As RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResources.LookupString(-1892283014)
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TransactionLogDataTable = CType(MyBase.Clone,TransactionLogDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TransactionLogDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionTime
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BudgetItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudgetItemID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayingAccountIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayingAccountID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillerCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillerCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReferenceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReferenceNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayerName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayeeDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayeeDescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayeeAccountOwnerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayeeAccountOwner
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayeeBSBNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayeeBSBNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayeeAccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayeeAccountNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceivingAccountIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceivingAccountID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionSuccessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionSuccess
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTransactionTime = MyBase.Columns("TransactionTime")
            Me.columnBudgetItemID = MyBase.Columns("BudgetItemID")
            Me.columnType = MyBase.Columns("Type")
            Me.columnPayingAccountID = MyBase.Columns("PayingAccountID")
            Me.columnBillerCode = MyBase.Columns("BillerCode")
            Me.columnReferenceNumber = MyBase.Columns("ReferenceNumber")
            Me.columnPayerName = MyBase.Columns("PayerName")
            Me.columnPayeeDescription = MyBase.Columns("PayeeDescription")
            Me.columnPayeeAccountOwner = MyBase.Columns("PayeeAccountOwner")
            Me.columnPayeeBSBNumber = MyBase.Columns("PayeeBSBNumber")
            Me.columnPayeeAccountNumber = MyBase.Columns("PayeeAccountNumber")
            Me.columnReceivingAccountID = MyBase.Columns("ReceivingAccountID")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnTransactionSuccess = MyBase.Columns("TransactionSuccess")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTransactionTime = New Global.System.Data.DataColumn("TransactionTime", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionTime)
            Me.columnBudgetItemID = New Global.System.Data.DataColumn("BudgetItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudgetItemID)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnPayingAccountID = New Global.System.Data.DataColumn("PayingAccountID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayingAccountID)
            Me.columnBillerCode = New Global.System.Data.DataColumn("BillerCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillerCode)
            Me.columnReferenceNumber = New Global.System.Data.DataColumn("ReferenceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReferenceNumber)
            Me.columnPayerName = New Global.System.Data.DataColumn("PayerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayerName)
            Me.columnPayeeDescription = New Global.System.Data.DataColumn("PayeeDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayeeDescription)
            Me.columnPayeeAccountOwner = New Global.System.Data.DataColumn("PayeeAccountOwner", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayeeAccountOwner)
            Me.columnPayeeBSBNumber = New Global.System.Data.DataColumn("PayeeBSBNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayeeBSBNumber)
            Me.columnPayeeAccountNumber = New Global.System.Data.DataColumn("PayeeAccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayeeAccountNumber)
            Me.columnReceivingAccountID = New Global.System.Data.DataColumn("ReceivingAccountID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceivingAccountID)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnTransactionSuccess = New Global.System.Data.DataColumn("TransactionSuccess", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionSuccess)
            Me.columnBudgetItemID.AllowDBNull = false
            Me.columnType.AllowDBNull = false
            Me.columnPayingAccountID.AllowDBNull = false
            Me.columnTransactionSuccess.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New stpTransactionLogSelectRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(stpTransactionLogSelectRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent stpTransactionLogSelectRowChanged(Me, New RowChangeEventArgs(CType(e.Row,stpTransactionLogSelectRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent stpTransactionLogSelectRowChanging(Me, New RowChangeEventArgs(CType(e.Row,stpTransactionLogSelectRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent stpTransactionLogSelectRowDeleted(Me, New RowChangeEventArgs(CType(e.Row,stpTransactionLogSelectRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent stpTransactionLogSelectRowDeleting(Me, New RowChangeEventArgs(CType(e.Row,stpTransactionLogSelectRow), e.Action))
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public NotInheritable Class RowChangeEventArgs
        Inherits Global.System.EventArgs
        
        Private eventRow As stpTransactionLogSelectRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As stpTransactionLogSelectRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class stpTransactionLogSelectRow
        Inherits Global.System.Data.DataRow
        
        Private tablestpTransactionLogSelect As TransactionLogDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablestpTransactionLogSelect = CType(Me.Table,TransactionLogDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionTime() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablestpTransactionLogSelect.TransactionTimeColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResources.LookupString(-1892281670), e)
                End Try
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.TransactionTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BudgetItemID() As Integer
            Get
                Return CType(Me(Me.tablestpTransactionLogSelect.BudgetItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.BudgetItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As String
            Get
                Return CType(Me(Me.tablestpTransactionLogSelect.TypeColumn),String)
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayingAccountID() As Integer
            Get
                Return CType(Me(Me.tablestpTransactionLogSelect.PayingAccountIDColumn),Integer)
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.PayingAccountIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillerCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablestpTransactionLogSelect.BillerCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResources.LookupString(-1892281529), e)
                End Try
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.BillerCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReferenceNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablestpTransactionLogSelect.ReferenceNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResources.LookupString(-1892281363), e)
                End Try
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.ReferenceNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayerName() As String
            Get
                Try 
                    Return CType(Me(Me.tablestpTransactionLogSelect.PayerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResources.LookupString(-1892281418), e)
                End Try
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.PayerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tablestpTransactionLogSelect.PayeeDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResources.LookupString(-1892258723), e)
                End Try
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.PayeeDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeAccountOwner() As String
            Get
                Try 
                    Return CType(Me(Me.tablestpTransactionLogSelect.PayeeAccountOwnerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResources.LookupString(-1892258567), e)
                End Try
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.PayeeAccountOwnerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeBSBNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablestpTransactionLogSelect.PayeeBSBNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResources.LookupString(-1892258684), e)
                End Try
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.PayeeBSBNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeAccountNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablestpTransactionLogSelect.PayeeAccountNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResources.LookupString(-1892258514), e)
                End Try
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.PayeeAccountNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceivingAccountID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablestpTransactionLogSelect.ReceivingAccountIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResources.LookupString(-1892258356), e)
                End Try
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.ReceivingAccountIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablestpTransactionLogSelect.AmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResources.LookupString(-1892258198), e)
                End Try
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionSuccess() As Boolean
            Get
                Return CType(Me(Me.tablestpTransactionLogSelect.TransactionSuccessColumn),Boolean)
            End Get
            Set
                Me(Me.tablestpTransactionLogSelect.TransactionSuccessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionTimeNull() As Boolean
            Return Me.IsNull(Me.tablestpTransactionLogSelect.TransactionTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionTimeNull()
            Me(Me.tablestpTransactionLogSelect.TransactionTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBillerCodeNull() As Boolean
            Return Me.IsNull(Me.tablestpTransactionLogSelect.BillerCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBillerCodeNull()
            Me(Me.tablestpTransactionLogSelect.BillerCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReferenceNumberNull() As Boolean
            Return Me.IsNull(Me.tablestpTransactionLogSelect.ReferenceNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReferenceNumberNull()
            Me(Me.tablestpTransactionLogSelect.ReferenceNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayerNameNull() As Boolean
            Return Me.IsNull(Me.tablestpTransactionLogSelect.PayerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayerNameNull()
            Me(Me.tablestpTransactionLogSelect.PayerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayeeDescriptionNull() As Boolean
            Return Me.IsNull(Me.tablestpTransactionLogSelect.PayeeDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayeeDescriptionNull()
            Me(Me.tablestpTransactionLogSelect.PayeeDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayeeAccountOwnerNull() As Boolean
            Return Me.IsNull(Me.tablestpTransactionLogSelect.PayeeAccountOwnerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayeeAccountOwnerNull()
            Me(Me.tablestpTransactionLogSelect.PayeeAccountOwnerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayeeBSBNumberNull() As Boolean
            Return Me.IsNull(Me.tablestpTransactionLogSelect.PayeeBSBNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayeeBSBNumberNull()
            Me(Me.tablestpTransactionLogSelect.PayeeBSBNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayeeAccountNumberNull() As Boolean
            Return Me.IsNull(Me.tablestpTransactionLogSelect.PayeeAccountNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayeeAccountNumberNull()
            Me(Me.tablestpTransactionLogSelect.PayeeAccountNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceivingAccountIDNull() As Boolean
            Return Me.IsNull(Me.tablestpTransactionLogSelect.ReceivingAccountIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceivingAccountIDNull()
            Me(Me.tablestpTransactionLogSelect.ReceivingAccountIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tablestpTransactionLogSelect.AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountNull()
            Me(Me.tablestpTransactionLogSelect.AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
