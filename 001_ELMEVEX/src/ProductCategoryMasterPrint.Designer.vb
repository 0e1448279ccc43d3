Option Strict Off
Option Explicit On

Namespace ELMEVEX
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ProductCategoryMasterPrint"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class ProductCategoryMasterPrint
    Inherits Global.System.Data.DataSet
    
    Private tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT As USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable
    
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
            If (Not (ds.Tables("USP_PRODUCTDETAILS_MASTER_RDLCPRINT")) Is Nothing) Then
                MyBase.Tables.Add(New USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable(ds.Tables("USP_PRODUCTDETAILS_MASTER_RDLCPRINT")))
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
    Public ReadOnly Property USP_PRODUCTDETAILS_MASTER_RDLCPRINT() As USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable
        Get
            Return Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT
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
        Dim cln As ProductCategoryMasterPrint = CType(MyBase.Clone,ProductCategoryMasterPrint)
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
            If (Not (ds.Tables("USP_PRODUCTDETAILS_MASTER_RDLCPRINT")) Is Nothing) Then
                MyBase.Tables.Add(New USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable(ds.Tables("USP_PRODUCTDETAILS_MASTER_RDLCPRINT")))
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
        Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT = CType(MyBase.Tables("USP_PRODUCTDETAILS_MASTER_RDLCPRINT"),USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT) Is Nothing) Then
                Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "ProductCategoryMasterPrint"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ProductCategoryMasterPrint.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT = New USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable()
        MyBase.Tables.Add(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUSP_PRODUCTDETAILS_MASTER_RDLCPRINT() As Boolean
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
        Dim ds As ProductCategoryMasterPrint = New ProductCategoryMasterPrint()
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
    
    Public Delegate Sub USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChangeEventHandler(ByVal sender As Object, ByVal e As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnProduct_Details_Id As Global.System.Data.DataColumn
        
        Private columnProduct_Details_Description As Global.System.Data.DataColumn
        
        Private columnProduct_Details_Code As Global.System.Data.DataColumn
        
        Private columnCategory_Id As Global.System.Data.DataColumn
        
        Private columnCategory_Description As Global.System.Data.DataColumn
        
        Private columnUOM_Id As Global.System.Data.DataColumn
        
        Private columnUOM_Description As Global.System.Data.DataColumn
        
        Private columnTax_Id As Global.System.Data.DataColumn
        
        Private columnTax_Description As Global.System.Data.DataColumn
        
        Private columnTax_Percentage As Global.System.Data.DataColumn
        
        Private columnBrand_Id As Global.System.Data.DataColumn
        
        Private columnPurchase_Rate As Global.System.Data.DataColumn
        
        Private columnSales_Rate As Global.System.Data.DataColumn
        
        Private columnOpenning_Balance As Global.System.Data.DataColumn
        
        Private columnPurchase_Qty As Global.System.Data.DataColumn
        
        Private columnSales_Qty As Global.System.Data.DataColumn
        
        Private columnQty_On_Hand As Global.System.Data.DataColumn
        
        Private columnBrand As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "USP_PRODUCTDETAILS_MASTER_RDLCPRINT"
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
        Public ReadOnly Property Product_Details_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduct_Details_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Product_Details_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduct_Details_Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Product_Details_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduct_Details_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Category_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Category_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UOM_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UOM_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM_Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tax_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tax_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax_Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tax_PercentageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax_Percentage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Brand_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBrand_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Purchase_RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchase_Rate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Sales_RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSales_Rate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Openning_BalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpenning_Balance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Purchase_QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchase_Qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Sales_QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSales_Qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Qty_On_HandColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty_On_Hand
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BrandColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBrand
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow
            Get
                Return CType(Me.Rows(index),USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow)
            End Get
        End Property
        
        Public Event USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChanging As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChangeEventHandler
        
        Public Event USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChanged As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChangeEventHandler
        
        Public Event USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowDeleting As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChangeEventHandler
        
        Public Event USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowDeleted As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUSP_PRODUCTDETAILS_MASTER_RDLCPRINTRow(ByVal row As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUSP_PRODUCTDETAILS_MASTER_RDLCPRINTRow( _
                    ByVal Product_Details_Id As Long,  _
                    ByVal Product_Details_Description As String,  _
                    ByVal Product_Details_Code As Long,  _
                    ByVal Category_Id As Long,  _
                    ByVal Category_Description As String,  _
                    ByVal UOM_Id As Long,  _
                    ByVal UOM_Description As String,  _
                    ByVal Tax_Id As Long,  _
                    ByVal Tax_Description As String,  _
                    ByVal Tax_Percentage As Decimal,  _
                    ByVal Brand_Id As Long,  _
                    ByVal Purchase_Rate As Decimal,  _
                    ByVal Sales_Rate As Decimal,  _
                    ByVal Openning_Balance As Decimal,  _
                    ByVal Purchase_Qty As Decimal,  _
                    ByVal Sales_Qty As Decimal,  _
                    ByVal Qty_On_Hand As Decimal,  _
                    ByVal Brand As String) As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow
            Dim rowUSP_PRODUCTDETAILS_MASTER_RDLCPRINTRow As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow = CType(Me.NewRow,USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow)
            Dim columnValuesArray() As Object = New Object() {Product_Details_Id, Product_Details_Description, Product_Details_Code, Category_Id, Category_Description, UOM_Id, UOM_Description, Tax_Id, Tax_Description, Tax_Percentage, Brand_Id, Purchase_Rate, Sales_Rate, Openning_Balance, Purchase_Qty, Sales_Qty, Qty_On_Hand, Brand}
            rowUSP_PRODUCTDETAILS_MASTER_RDLCPRINTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUSP_PRODUCTDETAILS_MASTER_RDLCPRINTRow)
            Return rowUSP_PRODUCTDETAILS_MASTER_RDLCPRINTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByProduct_Details_Id(ByVal Product_Details_Id As Long) As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow
            Return CType(Me.Rows.Find(New Object() {Product_Details_Id}),USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable = CType(MyBase.Clone,USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnProduct_Details_Id = MyBase.Columns("Product_Details_Id")
            Me.columnProduct_Details_Description = MyBase.Columns("Product_Details_Description")
            Me.columnProduct_Details_Code = MyBase.Columns("Product_Details_Code")
            Me.columnCategory_Id = MyBase.Columns("Category_Id")
            Me.columnCategory_Description = MyBase.Columns("Category_Description")
            Me.columnUOM_Id = MyBase.Columns("UOM_Id")
            Me.columnUOM_Description = MyBase.Columns("UOM_Description")
            Me.columnTax_Id = MyBase.Columns("Tax_Id")
            Me.columnTax_Description = MyBase.Columns("Tax_Description")
            Me.columnTax_Percentage = MyBase.Columns("Tax_Percentage")
            Me.columnBrand_Id = MyBase.Columns("Brand_Id")
            Me.columnPurchase_Rate = MyBase.Columns("Purchase_Rate")
            Me.columnSales_Rate = MyBase.Columns("Sales_Rate")
            Me.columnOpenning_Balance = MyBase.Columns("Openning_Balance")
            Me.columnPurchase_Qty = MyBase.Columns("Purchase_Qty")
            Me.columnSales_Qty = MyBase.Columns("Sales_Qty")
            Me.columnQty_On_Hand = MyBase.Columns("Qty_On_Hand")
            Me.columnBrand = MyBase.Columns("Brand")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnProduct_Details_Id = New Global.System.Data.DataColumn("Product_Details_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct_Details_Id)
            Me.columnProduct_Details_Description = New Global.System.Data.DataColumn("Product_Details_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct_Details_Description)
            Me.columnProduct_Details_Code = New Global.System.Data.DataColumn("Product_Details_Code", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct_Details_Code)
            Me.columnCategory_Id = New Global.System.Data.DataColumn("Category_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory_Id)
            Me.columnCategory_Description = New Global.System.Data.DataColumn("Category_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory_Description)
            Me.columnUOM_Id = New Global.System.Data.DataColumn("UOM_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM_Id)
            Me.columnUOM_Description = New Global.System.Data.DataColumn("UOM_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM_Description)
            Me.columnTax_Id = New Global.System.Data.DataColumn("Tax_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax_Id)
            Me.columnTax_Description = New Global.System.Data.DataColumn("Tax_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax_Description)
            Me.columnTax_Percentage = New Global.System.Data.DataColumn("Tax_Percentage", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax_Percentage)
            Me.columnBrand_Id = New Global.System.Data.DataColumn("Brand_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrand_Id)
            Me.columnPurchase_Rate = New Global.System.Data.DataColumn("Purchase_Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchase_Rate)
            Me.columnSales_Rate = New Global.System.Data.DataColumn("Sales_Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSales_Rate)
            Me.columnOpenning_Balance = New Global.System.Data.DataColumn("Openning_Balance", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpenning_Balance)
            Me.columnPurchase_Qty = New Global.System.Data.DataColumn("Purchase_Qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchase_Qty)
            Me.columnSales_Qty = New Global.System.Data.DataColumn("Sales_Qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSales_Qty)
            Me.columnQty_On_Hand = New Global.System.Data.DataColumn("Qty_On_Hand", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty_On_Hand)
            Me.columnBrand = New Global.System.Data.DataColumn("Brand", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrand)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnProduct_Details_Id}, true))
            Me.columnProduct_Details_Id.AllowDBNull = false
            Me.columnProduct_Details_Id.Unique = true
            Me.columnProduct_Details_Description.AllowDBNull = false
            Me.columnProduct_Details_Description.MaxLength = 50
            Me.columnProduct_Details_Code.AllowDBNull = false
            Me.columnCategory_Id.AllowDBNull = false
            Me.columnCategory_Description.AllowDBNull = false
            Me.columnCategory_Description.MaxLength = 50
            Me.columnUOM_Id.AllowDBNull = false
            Me.columnUOM_Description.AllowDBNull = false
            Me.columnUOM_Description.MaxLength = 50
            Me.columnTax_Id.AllowDBNull = false
            Me.columnTax_Description.ReadOnly = true
            Me.columnTax_Description.MaxLength = 50
            Me.columnTax_Percentage.ReadOnly = true
            Me.columnBrand_Id.AllowDBNull = false
            Me.columnPurchase_Rate.AllowDBNull = false
            Me.columnSales_Rate.AllowDBNull = false
            Me.columnOpenning_Balance.AllowDBNull = false
            Me.columnPurchase_Qty.AllowDBNull = false
            Me.columnSales_Qty.AllowDBNull = false
            Me.columnQty_On_Hand.AllowDBNull = false
            Me.columnBrand.ReadOnly = true
            Me.columnBrand.MaxLength = 200
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUSP_PRODUCTDETAILS_MASTER_RDLCPRINTRow() As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow
            Return CType(Me.NewRow,USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChanged(Me, New USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChangeEvent(CType(e.Row,USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChanging(Me, New USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChangeEvent(CType(e.Row,USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowDeleted(Me, New USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChangeEvent(CType(e.Row,USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowDeleting(Me, New USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChangeEvent(CType(e.Row,USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUSP_PRODUCTDETAILS_MASTER_RDLCPRINTRow(ByVal row As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ProductCategoryMasterPrint = New ProductCategoryMasterPrint()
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
            attribute2.FixedValue = "USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable"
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
    Public Class USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow
        Inherits Global.System.Data.DataRow
        
        Private tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT As USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT = CType(Me.Table,USP_PRODUCTDETAILS_MASTER_RDLCPRINTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Product_Details_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Product_Details_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Product_Details_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Product_Details_Description() As String
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Product_Details_DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Product_Details_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Product_Details_Code() As Long
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Product_Details_CodeColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Product_Details_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Category_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Category_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category_Description() As String
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Category_DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Category_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UOM_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.UOM_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.UOM_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UOM_Description() As String
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.UOM_DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.UOM_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Tax_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Tax_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax_Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Tax_DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax_Description' in table 'USP_PRODUCTDETAILS_MASTER_RDLC"& _ 
                            "PRINT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Tax_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax_Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Tax_PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax_Percentage' in table 'USP_PRODUCTDETAILS_MASTER_RDLCP"& _ 
                            "RINT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Tax_PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Brand_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Brand_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Brand_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Purchase_Rate() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Purchase_RateColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Purchase_RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sales_Rate() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Sales_RateColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Sales_RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Openning_Balance() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Openning_BalanceColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Openning_BalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Purchase_Qty() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Purchase_QtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Purchase_QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sales_Qty() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Sales_QtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Sales_QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty_On_Hand() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Qty_On_HandColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Qty_On_HandColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Brand() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.BrandColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Brand' in table 'USP_PRODUCTDETAILS_MASTER_RDLCPRINT' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.BrandColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax_DescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Tax_DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax_DescriptionNull()
            Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Tax_DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax_PercentageNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Tax_PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax_PercentageNull()
            Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.Tax_PercentageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBrandNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.BrandColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBrandNull()
            Me(Me.tableUSP_PRODUCTDETAILS_MASTER_RDLCPRINT.BrandColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_PRODUCTDETAILS_MASTER_RDLCPRINTRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As USP_PRODUCTDETAILS_MASTER_RDLCPRINTRow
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
