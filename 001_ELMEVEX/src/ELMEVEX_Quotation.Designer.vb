Namespace ELMEVEX
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ELMEVEX_Quotation"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class ELMEVEX_Quotation
    Inherits Global.System.Data.DataSet
    
    Private tableUSP_Quotation_Print_Detail As USP_Quotation_Print_DetailDataTable
    
    Private tableUSP_Quotation_Print_Header As USP_Quotation_Print_HeaderDataTable
    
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
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("USP_Quotation_Print_Detail")) Is Nothing) Then
                MyBase.Tables.Add(New USP_Quotation_Print_DetailDataTable(ds.Tables("USP_Quotation_Print_Detail")))
            End If
            If (Not (ds.Tables("USP_Quotation_Print_Header")) Is Nothing) Then
                MyBase.Tables.Add(New USP_Quotation_Print_HeaderDataTable(ds.Tables("USP_Quotation_Print_Header")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property USP_Quotation_Print_Detail() As USP_Quotation_Print_DetailDataTable
        Get
            Return Me.tableUSP_Quotation_Print_Detail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property USP_Quotation_Print_Header() As USP_Quotation_Print_HeaderDataTable
        Get
            Return Me.tableUSP_Quotation_Print_Header
        End Get
    End Property
    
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ELMEVEX_Quotation = CType(MyBase.Clone,ELMEVEX_Quotation)
        cln.InitVars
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("USP_Quotation_Print_Detail")) Is Nothing) Then
                MyBase.Tables.Add(New USP_Quotation_Print_DetailDataTable(ds.Tables("USP_Quotation_Print_Detail")))
            End If
            If (Not (ds.Tables("USP_Quotation_Print_Header")) Is Nothing) Then
                MyBase.Tables.Add(New USP_Quotation_Print_HeaderDataTable(ds.Tables("USP_Quotation_Print_Header")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableUSP_Quotation_Print_Detail = CType(MyBase.Tables("USP_Quotation_Print_Detail"),USP_Quotation_Print_DetailDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUSP_Quotation_Print_Detail) Is Nothing) Then
                Me.tableUSP_Quotation_Print_Detail.InitVars
            End If
        End If
        Me.tableUSP_Quotation_Print_Header = CType(MyBase.Tables("USP_Quotation_Print_Header"),USP_Quotation_Print_HeaderDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUSP_Quotation_Print_Header) Is Nothing) Then
                Me.tableUSP_Quotation_Print_Header.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "ELMEVEX_Quotation"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ELMEVEX_Quotation.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUSP_Quotation_Print_Detail = New USP_Quotation_Print_DetailDataTable()
        MyBase.Tables.Add(Me.tableUSP_Quotation_Print_Detail)
        Me.tableUSP_Quotation_Print_Header = New USP_Quotation_Print_HeaderDataTable()
        MyBase.Tables.Add(Me.tableUSP_Quotation_Print_Header)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUSP_Quotation_Print_Detail() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUSP_Quotation_Print_Header() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As ELMEVEX_Quotation = New ELMEVEX_Quotation()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
    
    Public Delegate Sub USP_Quotation_Print_DetailRowChangeEventHandler(ByVal sender As Object, ByVal e As USP_Quotation_Print_DetailRowChangeEvent)
    
    Public Delegate Sub USP_Quotation_Print_HeaderRowChangeEventHandler(ByVal sender As Object, ByVal e As USP_Quotation_Print_HeaderRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class USP_Quotation_Print_DetailDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnQuotation_Detail_Id As Global.System.Data.DataColumn
        
        Private columnProduct_Details_Id As Global.System.Data.DataColumn
        
        Private columnUOM_Id As Global.System.Data.DataColumn
        
        Private columnRate As Global.System.Data.DataColumn
        
        Private columnProduct_Details_Description As Global.System.Data.DataColumn
        
        Private columnCategory_Id As Global.System.Data.DataColumn
        
        Private columnUOM_Description As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "USP_Quotation_Print_Detail"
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
        Public ReadOnly Property Quotation_Detail_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuotation_Detail_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Product_Details_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduct_Details_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UOM_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Product_Details_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduct_Details_Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Category_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UOM_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM_Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As USP_Quotation_Print_DetailRow
            Get
                Return CType(Me.Rows(index),USP_Quotation_Print_DetailRow)
            End Get
        End Property
        
        Public Event USP_Quotation_Print_DetailRowChanging As USP_Quotation_Print_DetailRowChangeEventHandler
        
        Public Event USP_Quotation_Print_DetailRowChanged As USP_Quotation_Print_DetailRowChangeEventHandler
        
        Public Event USP_Quotation_Print_DetailRowDeleting As USP_Quotation_Print_DetailRowChangeEventHandler
        
        Public Event USP_Quotation_Print_DetailRowDeleted As USP_Quotation_Print_DetailRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUSP_Quotation_Print_DetailRow(ByVal row As USP_Quotation_Print_DetailRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUSP_Quotation_Print_DetailRow( _
                    ByVal Product_Details_Id As Long,  _
                    ByVal UOM_Id As Long,  _
                    ByVal Rate As Decimal,  _
                    ByVal Product_Details_Description As String,  _
                    ByVal Category_Id As Long,  _
                    ByVal UOM_Description As String) As USP_Quotation_Print_DetailRow
            Dim rowUSP_Quotation_Print_DetailRow As USP_Quotation_Print_DetailRow = CType(Me.NewRow,USP_Quotation_Print_DetailRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Product_Details_Id, UOM_Id, Rate, Product_Details_Description, Category_Id, UOM_Description}
            rowUSP_Quotation_Print_DetailRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUSP_Quotation_Print_DetailRow)
            Return rowUSP_Quotation_Print_DetailRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As USP_Quotation_Print_DetailDataTable = CType(MyBase.Clone,USP_Quotation_Print_DetailDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New USP_Quotation_Print_DetailDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnQuotation_Detail_Id = MyBase.Columns("Quotation_Detail_Id")
            Me.columnProduct_Details_Id = MyBase.Columns("Product_Details_Id")
            Me.columnUOM_Id = MyBase.Columns("UOM_Id")
            Me.columnRate = MyBase.Columns("Rate")
            Me.columnProduct_Details_Description = MyBase.Columns("Product_Details_Description")
            Me.columnCategory_Id = MyBase.Columns("Category_Id")
            Me.columnUOM_Description = MyBase.Columns("UOM_Description")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnQuotation_Detail_Id = New Global.System.Data.DataColumn("Quotation_Detail_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuotation_Detail_Id)
            Me.columnProduct_Details_Id = New Global.System.Data.DataColumn("Product_Details_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct_Details_Id)
            Me.columnUOM_Id = New Global.System.Data.DataColumn("UOM_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM_Id)
            Me.columnRate = New Global.System.Data.DataColumn("Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRate)
            Me.columnProduct_Details_Description = New Global.System.Data.DataColumn("Product_Details_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct_Details_Description)
            Me.columnCategory_Id = New Global.System.Data.DataColumn("Category_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory_Id)
            Me.columnUOM_Description = New Global.System.Data.DataColumn("UOM_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM_Description)
            Me.columnQuotation_Detail_Id.AutoIncrement = true
            Me.columnQuotation_Detail_Id.AllowDBNull = false
            Me.columnQuotation_Detail_Id.ReadOnly = true
            Me.columnProduct_Details_Id.AllowDBNull = false
            Me.columnUOM_Id.AllowDBNull = false
            Me.columnRate.AllowDBNull = false
            Me.columnProduct_Details_Description.AllowDBNull = false
            Me.columnProduct_Details_Description.MaxLength = 50
            Me.columnCategory_Id.AllowDBNull = false
            Me.columnUOM_Description.AllowDBNull = false
            Me.columnUOM_Description.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUSP_Quotation_Print_DetailRow() As USP_Quotation_Print_DetailRow
            Return CType(Me.NewRow,USP_Quotation_Print_DetailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New USP_Quotation_Print_DetailRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(USP_Quotation_Print_DetailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.USP_Quotation_Print_DetailRowChangedEvent) Is Nothing) Then
                RaiseEvent USP_Quotation_Print_DetailRowChanged(Me, New USP_Quotation_Print_DetailRowChangeEvent(CType(e.Row,USP_Quotation_Print_DetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.USP_Quotation_Print_DetailRowChangingEvent) Is Nothing) Then
                RaiseEvent USP_Quotation_Print_DetailRowChanging(Me, New USP_Quotation_Print_DetailRowChangeEvent(CType(e.Row,USP_Quotation_Print_DetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.USP_Quotation_Print_DetailRowDeletedEvent) Is Nothing) Then
                RaiseEvent USP_Quotation_Print_DetailRowDeleted(Me, New USP_Quotation_Print_DetailRowChangeEvent(CType(e.Row,USP_Quotation_Print_DetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.USP_Quotation_Print_DetailRowDeletingEvent) Is Nothing) Then
                RaiseEvent USP_Quotation_Print_DetailRowDeleting(Me, New USP_Quotation_Print_DetailRowChangeEvent(CType(e.Row,USP_Quotation_Print_DetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUSP_Quotation_Print_DetailRow(ByVal row As USP_Quotation_Print_DetailRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ELMEVEX_Quotation = New ELMEVEX_Quotation()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "USP_Quotation_Print_DetailDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class USP_Quotation_Print_HeaderDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnQuotation_Id As Global.System.Data.DataColumn
        
        Private columnQuotation_No As Global.System.Data.DataColumn
        
        Private columnQuotation_Date As Global.System.Data.DataColumn
        
        Private columnCustomer_Id As Global.System.Data.DataColumn
        
        Private columnBranch_Id As Global.System.Data.DataColumn
        
        Private columnRefNo As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        Private columnPayment As Global.System.Data.DataColumn
        
        Private columnDelivery As Global.System.Data.DataColumn
        
        Private columnTax As Global.System.Data.DataColumn
        
        Private columnCustomer_Name As Global.System.Data.DataColumn
        
        Private columnCustomer_Code As Global.System.Data.DataColumn
        
        Private columnContact_Person As Global.System.Data.DataColumn
        
        Private columnAddress1 As Global.System.Data.DataColumn
        
        Private columnAddress2 As Global.System.Data.DataColumn
        
        Private columnArea_Code As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnZip_Code As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnPhone As Global.System.Data.DataColumn
        
        Private columnFax As Global.System.Data.DataColumn
        
        Private columnEmailId As Global.System.Data.DataColumn
        
        Private columnTIN_No As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "USP_Quotation_Print_Header"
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
        Public ReadOnly Property Quotation_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuotation_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Quotation_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuotation_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Quotation_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuotation_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Branch_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RefNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRefNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DeliveryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelivery
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact_PersonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact_Person
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Area_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Zip_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZip_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmailId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIN_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIN_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As USP_Quotation_Print_HeaderRow
            Get
                Return CType(Me.Rows(index),USP_Quotation_Print_HeaderRow)
            End Get
        End Property
        
        Public Event USP_Quotation_Print_HeaderRowChanging As USP_Quotation_Print_HeaderRowChangeEventHandler
        
        Public Event USP_Quotation_Print_HeaderRowChanged As USP_Quotation_Print_HeaderRowChangeEventHandler
        
        Public Event USP_Quotation_Print_HeaderRowDeleting As USP_Quotation_Print_HeaderRowChangeEventHandler
        
        Public Event USP_Quotation_Print_HeaderRowDeleted As USP_Quotation_Print_HeaderRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUSP_Quotation_Print_HeaderRow(ByVal row As USP_Quotation_Print_HeaderRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUSP_Quotation_Print_HeaderRow( _
                    ByVal Quotation_No As Long,  _
                    ByVal Quotation_Date As String,  _
                    ByVal Customer_Id As Long,  _
                    ByVal Branch_Id As Long,  _
                    ByVal RefNo As String,  _
                    ByVal Remarks As String,  _
                    ByVal Payment As String,  _
                    ByVal Delivery As String,  _
                    ByVal Tax As String,  _
                    ByVal Customer_Name As String,  _
                    ByVal Customer_Code As Long,  _
                    ByVal Contact_Person As String,  _
                    ByVal Address1 As String,  _
                    ByVal Address2 As String,  _
                    ByVal Area_Code As String,  _
                    ByVal City As String,  _
                    ByVal Zip_Code As String,  _
                    ByVal State As String,  _
                    ByVal Country As String,  _
                    ByVal Phone As String,  _
                    ByVal Fax As String,  _
                    ByVal EmailId As String,  _
                    ByVal TIN_No As String) As USP_Quotation_Print_HeaderRow
            Dim rowUSP_Quotation_Print_HeaderRow As USP_Quotation_Print_HeaderRow = CType(Me.NewRow,USP_Quotation_Print_HeaderRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Quotation_No, Quotation_Date, Customer_Id, Branch_Id, RefNo, Remarks, Payment, Delivery, Tax, Customer_Name, Customer_Code, Contact_Person, Address1, Address2, Area_Code, City, Zip_Code, State, Country, Phone, Fax, EmailId, TIN_No}
            rowUSP_Quotation_Print_HeaderRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUSP_Quotation_Print_HeaderRow)
            Return rowUSP_Quotation_Print_HeaderRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As USP_Quotation_Print_HeaderDataTable = CType(MyBase.Clone,USP_Quotation_Print_HeaderDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New USP_Quotation_Print_HeaderDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnQuotation_Id = MyBase.Columns("Quotation_Id")
            Me.columnQuotation_No = MyBase.Columns("Quotation_No")
            Me.columnQuotation_Date = MyBase.Columns("Quotation_Date")
            Me.columnCustomer_Id = MyBase.Columns("Customer_Id")
            Me.columnBranch_Id = MyBase.Columns("Branch_Id")
            Me.columnRefNo = MyBase.Columns("RefNo")
            Me.columnRemarks = MyBase.Columns("Remarks")
            Me.columnPayment = MyBase.Columns("Payment")
            Me.columnDelivery = MyBase.Columns("Delivery")
            Me.columnTax = MyBase.Columns("Tax")
            Me.columnCustomer_Name = MyBase.Columns("Customer_Name")
            Me.columnCustomer_Code = MyBase.Columns("Customer_Code")
            Me.columnContact_Person = MyBase.Columns("Contact_Person")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnArea_Code = MyBase.Columns("Area_Code")
            Me.columnCity = MyBase.Columns("City")
            Me.columnZip_Code = MyBase.Columns("Zip_Code")
            Me.columnState = MyBase.Columns("State")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnEmailId = MyBase.Columns("EmailId")
            Me.columnTIN_No = MyBase.Columns("TIN_No")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnQuotation_Id = New Global.System.Data.DataColumn("Quotation_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuotation_Id)
            Me.columnQuotation_No = New Global.System.Data.DataColumn("Quotation_No", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuotation_No)
            Me.columnQuotation_Date = New Global.System.Data.DataColumn("Quotation_Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuotation_Date)
            Me.columnCustomer_Id = New Global.System.Data.DataColumn("Customer_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_Id)
            Me.columnBranch_Id = New Global.System.Data.DataColumn("Branch_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch_Id)
            Me.columnRefNo = New Global.System.Data.DataColumn("RefNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefNo)
            Me.columnRemarks = New Global.System.Data.DataColumn("Remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks)
            Me.columnPayment = New Global.System.Data.DataColumn("Payment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayment)
            Me.columnDelivery = New Global.System.Data.DataColumn("Delivery", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelivery)
            Me.columnTax = New Global.System.Data.DataColumn("Tax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax)
            Me.columnCustomer_Name = New Global.System.Data.DataColumn("Customer_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_Name)
            Me.columnCustomer_Code = New Global.System.Data.DataColumn("Customer_Code", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_Code)
            Me.columnContact_Person = New Global.System.Data.DataColumn("Contact_Person", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact_Person)
            Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New Global.System.Data.DataColumn("Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)
            Me.columnArea_Code = New Global.System.Data.DataColumn("Area_Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea_Code)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnZip_Code = New Global.System.Data.DataColumn("Zip_Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZip_Code)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnPhone = New Global.System.Data.DataColumn("Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnEmailId = New Global.System.Data.DataColumn("EmailId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmailId)
            Me.columnTIN_No = New Global.System.Data.DataColumn("TIN_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIN_No)
            Me.columnQuotation_Id.AutoIncrement = true
            Me.columnQuotation_Id.AllowDBNull = false
            Me.columnQuotation_Id.ReadOnly = true
            Me.columnQuotation_No.AllowDBNull = false
            Me.columnQuotation_Date.ReadOnly = true
            Me.columnQuotation_Date.MaxLength = 10
            Me.columnCustomer_Id.AllowDBNull = false
            Me.columnBranch_Id.AllowDBNull = false
            Me.columnRefNo.AllowDBNull = false
            Me.columnRefNo.MaxLength = 20
            Me.columnRemarks.AllowDBNull = false
            Me.columnRemarks.MaxLength = 100
            Me.columnPayment.AllowDBNull = false
            Me.columnPayment.MaxLength = 50
            Me.columnDelivery.AllowDBNull = false
            Me.columnDelivery.MaxLength = 50
            Me.columnTax.AllowDBNull = false
            Me.columnTax.MaxLength = 50
            Me.columnCustomer_Name.AllowDBNull = false
            Me.columnCustomer_Name.MaxLength = 50
            Me.columnCustomer_Code.AllowDBNull = false
            Me.columnContact_Person.AllowDBNull = false
            Me.columnContact_Person.MaxLength = 50
            Me.columnAddress1.AllowDBNull = false
            Me.columnAddress1.MaxLength = 100
            Me.columnAddress2.AllowDBNull = false
            Me.columnAddress2.MaxLength = 100
            Me.columnArea_Code.AllowDBNull = false
            Me.columnArea_Code.MaxLength = 50
            Me.columnCity.AllowDBNull = false
            Me.columnCity.MaxLength = 50
            Me.columnZip_Code.AllowDBNull = false
            Me.columnZip_Code.MaxLength = 20
            Me.columnState.AllowDBNull = false
            Me.columnState.MaxLength = 50
            Me.columnCountry.AllowDBNull = false
            Me.columnCountry.MaxLength = 50
            Me.columnPhone.AllowDBNull = false
            Me.columnPhone.MaxLength = 20
            Me.columnFax.AllowDBNull = false
            Me.columnFax.MaxLength = 20
            Me.columnEmailId.AllowDBNull = false
            Me.columnEmailId.MaxLength = 50
            Me.columnTIN_No.AllowDBNull = false
            Me.columnTIN_No.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUSP_Quotation_Print_HeaderRow() As USP_Quotation_Print_HeaderRow
            Return CType(Me.NewRow,USP_Quotation_Print_HeaderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New USP_Quotation_Print_HeaderRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(USP_Quotation_Print_HeaderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.USP_Quotation_Print_HeaderRowChangedEvent) Is Nothing) Then
                RaiseEvent USP_Quotation_Print_HeaderRowChanged(Me, New USP_Quotation_Print_HeaderRowChangeEvent(CType(e.Row,USP_Quotation_Print_HeaderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.USP_Quotation_Print_HeaderRowChangingEvent) Is Nothing) Then
                RaiseEvent USP_Quotation_Print_HeaderRowChanging(Me, New USP_Quotation_Print_HeaderRowChangeEvent(CType(e.Row,USP_Quotation_Print_HeaderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.USP_Quotation_Print_HeaderRowDeletedEvent) Is Nothing) Then
                RaiseEvent USP_Quotation_Print_HeaderRowDeleted(Me, New USP_Quotation_Print_HeaderRowChangeEvent(CType(e.Row,USP_Quotation_Print_HeaderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.USP_Quotation_Print_HeaderRowDeletingEvent) Is Nothing) Then
                RaiseEvent USP_Quotation_Print_HeaderRowDeleting(Me, New USP_Quotation_Print_HeaderRowChangeEvent(CType(e.Row,USP_Quotation_Print_HeaderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUSP_Quotation_Print_HeaderRow(ByVal row As USP_Quotation_Print_HeaderRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ELMEVEX_Quotation = New ELMEVEX_Quotation()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "USP_Quotation_Print_HeaderDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_Quotation_Print_DetailRow
        Inherits Global.System.Data.DataRow
        
        Private tableUSP_Quotation_Print_Detail As USP_Quotation_Print_DetailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUSP_Quotation_Print_Detail = CType(Me.Table,USP_Quotation_Print_DetailDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quotation_Detail_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Detail.Quotation_Detail_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Detail.Quotation_Detail_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Product_Details_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Detail.Product_Details_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Detail.Product_Details_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UOM_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Detail.UOM_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Detail.UOM_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rate() As Decimal
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Detail.RateColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Detail.RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Product_Details_Description() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Detail.Product_Details_DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Detail.Product_Details_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Detail.Category_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Detail.Category_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UOM_Description() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Detail.UOM_DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Detail.UOM_DescriptionColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_Quotation_Print_HeaderRow
        Inherits Global.System.Data.DataRow
        
        Private tableUSP_Quotation_Print_Header As USP_Quotation_Print_HeaderDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUSP_Quotation_Print_Header = CType(Me.Table,USP_Quotation_Print_HeaderDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quotation_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.Quotation_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Quotation_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quotation_No() As Long
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.Quotation_NoColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Quotation_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quotation_Date() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_Quotation_Print_Header.Quotation_DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quotation_Date' in table 'USP_Quotation_Print_Header' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Quotation_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.Customer_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Customer_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Branch_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.Branch_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Branch_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefNo() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.RefNoColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.RefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.RemarksColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Payment() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.PaymentColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.PaymentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Delivery() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.DeliveryColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.DeliveryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.TaxColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.TaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_Name() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.Customer_NameColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Customer_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_Code() As Long
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.Customer_CodeColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Customer_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact_Person() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.Contact_PersonColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Contact_PersonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.Address1Column),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.Address2Column),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Address2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Area_Code() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.Area_CodeColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Area_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property City() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.CityColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Zip_Code() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.Zip_CodeColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.Zip_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property State() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.StateColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Country() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.CountryColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.CountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Phone() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.PhoneColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.PhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.FaxColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.FaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmailId() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.EmailIdColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.EmailIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIN_No() As String
            Get
                Return CType(Me(Me.tableUSP_Quotation_Print_Header.TIN_NoColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Quotation_Print_Header.TIN_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuotation_DateNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Quotation_Print_Header.Quotation_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuotation_DateNull()
            Me(Me.tableUSP_Quotation_Print_Header.Quotation_DateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_Quotation_Print_DetailRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As USP_Quotation_Print_DetailRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As USP_Quotation_Print_DetailRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As USP_Quotation_Print_DetailRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_Quotation_Print_HeaderRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As USP_Quotation_Print_HeaderRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As USP_Quotation_Print_HeaderRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As USP_Quotation_Print_HeaderRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
