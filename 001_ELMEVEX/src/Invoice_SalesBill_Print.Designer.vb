Option Strict Off
Option Explicit On

Namespace ELMEVEX
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Invoice_SalesBill_Print"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class Invoice_SalesBill_Print
    Inherits Global.System.Data.DataSet
    
    Private tableUSP_Sales_Bill_Detail_RdlcPrint As USP_Sales_Bill_Detail_RdlcPrintDataTable
    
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
            If (Not (ds.Tables("USP_Sales_Bill_Detail_RdlcPrint")) Is Nothing) Then
                MyBase.Tables.Add(New USP_Sales_Bill_Detail_RdlcPrintDataTable(ds.Tables("USP_Sales_Bill_Detail_RdlcPrint")))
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
    Public ReadOnly Property USP_Sales_Bill_Detail_RdlcPrint() As USP_Sales_Bill_Detail_RdlcPrintDataTable
        Get
            Return Me.tableUSP_Sales_Bill_Detail_RdlcPrint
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
        Dim cln As Invoice_SalesBill_Print = CType(MyBase.Clone,Invoice_SalesBill_Print)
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
            If (Not (ds.Tables("USP_Sales_Bill_Detail_RdlcPrint")) Is Nothing) Then
                MyBase.Tables.Add(New USP_Sales_Bill_Detail_RdlcPrintDataTable(ds.Tables("USP_Sales_Bill_Detail_RdlcPrint")))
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
        Me.tableUSP_Sales_Bill_Detail_RdlcPrint = CType(MyBase.Tables("USP_Sales_Bill_Detail_RdlcPrint"),USP_Sales_Bill_Detail_RdlcPrintDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUSP_Sales_Bill_Detail_RdlcPrint) Is Nothing) Then
                Me.tableUSP_Sales_Bill_Detail_RdlcPrint.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "Invoice_SalesBill_Print"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Invoice_SalesBill_Print.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUSP_Sales_Bill_Detail_RdlcPrint = New USP_Sales_Bill_Detail_RdlcPrintDataTable()
        MyBase.Tables.Add(Me.tableUSP_Sales_Bill_Detail_RdlcPrint)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUSP_Sales_Bill_Detail_RdlcPrint() As Boolean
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
        Dim ds As Invoice_SalesBill_Print = New Invoice_SalesBill_Print()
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
    
    Public Delegate Sub USP_Sales_Bill_Detail_RdlcPrintRowChangeEventHandler(ByVal sender As Object, ByVal e As USP_Sales_Bill_Detail_RdlcPrintRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_Sales_Bill_Detail_RdlcPrintDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnSales_Bill_Id As Global.System.Data.DataColumn
        
        Private columnProduct_Details_Id As Global.System.Data.DataColumn
        
        Private columnUOM_Id As Global.System.Data.DataColumn
        
        Private columnPurchase_Rate As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        Private columnRate As Global.System.Data.DataColumn
        
        Private columnCST_Percentage As Global.System.Data.DataColumn
        
        Private columnVAT_Percentage As Global.System.Data.DataColumn
        
        Private columnDiscount_Percentage As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnUOM_Description As Global.System.Data.DataColumn
        
        Private columnProduct_Details_Description As Global.System.Data.DataColumn
        
        Private columnCategory_Id As Global.System.Data.DataColumn
        
        Private columnCategory_Description As Global.System.Data.DataColumn
        
        Private columnDelivery_Chellan_Detail_Id As Global.System.Data.DataColumn
        
        Private columnRefDC_No As Global.System.Data.DataColumn
        
        Private columnDelivery_Chellan_No As Global.System.Data.DataColumn
        
        Private columnSlNo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "USP_Sales_Bill_Detail_RdlcPrint"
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
        Public ReadOnly Property Sales_Bill_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSales_Bill_Id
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
        Public ReadOnly Property Purchase_RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchase_Rate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CST_PercentageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Percentage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VAT_PercentageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Percentage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Discount_PercentageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscount_Percentage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UOM_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM_Description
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
        Public ReadOnly Property Category_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Delivery_Chellan_Detail_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelivery_Chellan_Detail_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RefDC_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRefDC_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Delivery_Chellan_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelivery_Chellan_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SlNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSlNo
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As USP_Sales_Bill_Detail_RdlcPrintRow
            Get
                Return CType(Me.Rows(index),USP_Sales_Bill_Detail_RdlcPrintRow)
            End Get
        End Property
        
        Public Event USP_Sales_Bill_Detail_RdlcPrintRowChanging As USP_Sales_Bill_Detail_RdlcPrintRowChangeEventHandler
        
        Public Event USP_Sales_Bill_Detail_RdlcPrintRowChanged As USP_Sales_Bill_Detail_RdlcPrintRowChangeEventHandler
        
        Public Event USP_Sales_Bill_Detail_RdlcPrintRowDeleting As USP_Sales_Bill_Detail_RdlcPrintRowChangeEventHandler
        
        Public Event USP_Sales_Bill_Detail_RdlcPrintRowDeleted As USP_Sales_Bill_Detail_RdlcPrintRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUSP_Sales_Bill_Detail_RdlcPrintRow(ByVal row As USP_Sales_Bill_Detail_RdlcPrintRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUSP_Sales_Bill_Detail_RdlcPrintRow( _
                    ByVal Sales_Bill_Id As Long,  _
                    ByVal Product_Details_Id As Long,  _
                    ByVal UOM_Id As Long,  _
                    ByVal Purchase_Rate As Decimal,  _
                    ByVal Quantity As Decimal,  _
                    ByVal Rate As Decimal,  _
                    ByVal CST_Percentage As Decimal,  _
                    ByVal VAT_Percentage As Decimal,  _
                    ByVal Discount_Percentage As Decimal,  _
                    ByVal Amount As Decimal,  _
                    ByVal UOM_Description As String,  _
                    ByVal Product_Details_Description As String,  _
                    ByVal Category_Id As Long,  _
                    ByVal Category_Description As String,  _
                    ByVal Delivery_Chellan_Detail_Id As Long,  _
                    ByVal RefDC_No As Long,  _
                    ByVal Delivery_Chellan_No As Long,  _
                    ByVal SlNo As String) As USP_Sales_Bill_Detail_RdlcPrintRow
            Dim rowUSP_Sales_Bill_Detail_RdlcPrintRow As USP_Sales_Bill_Detail_RdlcPrintRow = CType(Me.NewRow,USP_Sales_Bill_Detail_RdlcPrintRow)
            Dim columnValuesArray() As Object = New Object() {Sales_Bill_Id, Product_Details_Id, UOM_Id, Purchase_Rate, Quantity, Rate, CST_Percentage, VAT_Percentage, Discount_Percentage, Amount, UOM_Description, Product_Details_Description, Category_Id, Category_Description, Delivery_Chellan_Detail_Id, RefDC_No, Delivery_Chellan_No, SlNo}
            rowUSP_Sales_Bill_Detail_RdlcPrintRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUSP_Sales_Bill_Detail_RdlcPrintRow)
            Return rowUSP_Sales_Bill_Detail_RdlcPrintRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As USP_Sales_Bill_Detail_RdlcPrintDataTable = CType(MyBase.Clone,USP_Sales_Bill_Detail_RdlcPrintDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New USP_Sales_Bill_Detail_RdlcPrintDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSales_Bill_Id = MyBase.Columns("Sales_Bill_Id")
            Me.columnProduct_Details_Id = MyBase.Columns("Product_Details_Id")
            Me.columnUOM_Id = MyBase.Columns("UOM_Id")
            Me.columnPurchase_Rate = MyBase.Columns("Purchase_Rate")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnRate = MyBase.Columns("Rate")
            Me.columnCST_Percentage = MyBase.Columns("CST_Percentage")
            Me.columnVAT_Percentage = MyBase.Columns("VAT_Percentage")
            Me.columnDiscount_Percentage = MyBase.Columns("Discount_Percentage")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnUOM_Description = MyBase.Columns("UOM_Description")
            Me.columnProduct_Details_Description = MyBase.Columns("Product_Details_Description")
            Me.columnCategory_Id = MyBase.Columns("Category_Id")
            Me.columnCategory_Description = MyBase.Columns("Category_Description")
            Me.columnDelivery_Chellan_Detail_Id = MyBase.Columns("Delivery_Chellan_Detail_Id")
            Me.columnRefDC_No = MyBase.Columns("RefDC_No")
            Me.columnDelivery_Chellan_No = MyBase.Columns("Delivery_Chellan_No")
            Me.columnSlNo = MyBase.Columns("SlNo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSales_Bill_Id = New Global.System.Data.DataColumn("Sales_Bill_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSales_Bill_Id)
            Me.columnProduct_Details_Id = New Global.System.Data.DataColumn("Product_Details_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct_Details_Id)
            Me.columnUOM_Id = New Global.System.Data.DataColumn("UOM_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM_Id)
            Me.columnPurchase_Rate = New Global.System.Data.DataColumn("Purchase_Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchase_Rate)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnRate = New Global.System.Data.DataColumn("Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRate)
            Me.columnCST_Percentage = New Global.System.Data.DataColumn("CST_Percentage", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_Percentage)
            Me.columnVAT_Percentage = New Global.System.Data.DataColumn("VAT_Percentage", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_Percentage)
            Me.columnDiscount_Percentage = New Global.System.Data.DataColumn("Discount_Percentage", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscount_Percentage)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnUOM_Description = New Global.System.Data.DataColumn("UOM_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM_Description)
            Me.columnProduct_Details_Description = New Global.System.Data.DataColumn("Product_Details_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct_Details_Description)
            Me.columnCategory_Id = New Global.System.Data.DataColumn("Category_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory_Id)
            Me.columnCategory_Description = New Global.System.Data.DataColumn("Category_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory_Description)
            Me.columnDelivery_Chellan_Detail_Id = New Global.System.Data.DataColumn("Delivery_Chellan_Detail_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelivery_Chellan_Detail_Id)
            Me.columnRefDC_No = New Global.System.Data.DataColumn("RefDC_No", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefDC_No)
            Me.columnDelivery_Chellan_No = New Global.System.Data.DataColumn("Delivery_Chellan_No", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelivery_Chellan_No)
            Me.columnSlNo = New Global.System.Data.DataColumn("SlNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSlNo)
            Me.columnSales_Bill_Id.AllowDBNull = false
            Me.columnProduct_Details_Id.AllowDBNull = false
            Me.columnUOM_Id.AllowDBNull = false
            Me.columnPurchase_Rate.AllowDBNull = false
            Me.columnQuantity.AllowDBNull = false
            Me.columnRate.AllowDBNull = false
            Me.columnCST_Percentage.AllowDBNull = false
            Me.columnVAT_Percentage.AllowDBNull = false
            Me.columnDiscount_Percentage.AllowDBNull = false
            Me.columnAmount.AllowDBNull = false
            Me.columnUOM_Description.AllowDBNull = false
            Me.columnUOM_Description.MaxLength = 50
            Me.columnProduct_Details_Description.AllowDBNull = false
            Me.columnProduct_Details_Description.MaxLength = 250
            Me.columnCategory_Id.AllowDBNull = false
            Me.columnCategory_Description.AllowDBNull = false
            Me.columnCategory_Description.MaxLength = 50
            Me.columnDelivery_Chellan_Detail_Id.AllowDBNull = false
            Me.columnSlNo.ReadOnly = true
            Me.columnSlNo.Caption = "SNo"
            Me.columnSlNo.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUSP_Sales_Bill_Detail_RdlcPrintRow() As USP_Sales_Bill_Detail_RdlcPrintRow
            Return CType(Me.NewRow,USP_Sales_Bill_Detail_RdlcPrintRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New USP_Sales_Bill_Detail_RdlcPrintRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(USP_Sales_Bill_Detail_RdlcPrintRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.USP_Sales_Bill_Detail_RdlcPrintRowChangedEvent) Is Nothing) Then
                RaiseEvent USP_Sales_Bill_Detail_RdlcPrintRowChanged(Me, New USP_Sales_Bill_Detail_RdlcPrintRowChangeEvent(CType(e.Row,USP_Sales_Bill_Detail_RdlcPrintRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.USP_Sales_Bill_Detail_RdlcPrintRowChangingEvent) Is Nothing) Then
                RaiseEvent USP_Sales_Bill_Detail_RdlcPrintRowChanging(Me, New USP_Sales_Bill_Detail_RdlcPrintRowChangeEvent(CType(e.Row,USP_Sales_Bill_Detail_RdlcPrintRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.USP_Sales_Bill_Detail_RdlcPrintRowDeletedEvent) Is Nothing) Then
                RaiseEvent USP_Sales_Bill_Detail_RdlcPrintRowDeleted(Me, New USP_Sales_Bill_Detail_RdlcPrintRowChangeEvent(CType(e.Row,USP_Sales_Bill_Detail_RdlcPrintRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.USP_Sales_Bill_Detail_RdlcPrintRowDeletingEvent) Is Nothing) Then
                RaiseEvent USP_Sales_Bill_Detail_RdlcPrintRowDeleting(Me, New USP_Sales_Bill_Detail_RdlcPrintRowChangeEvent(CType(e.Row,USP_Sales_Bill_Detail_RdlcPrintRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUSP_Sales_Bill_Detail_RdlcPrintRow(ByVal row As USP_Sales_Bill_Detail_RdlcPrintRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Invoice_SalesBill_Print = New Invoice_SalesBill_Print()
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
            attribute2.FixedValue = "USP_Sales_Bill_Detail_RdlcPrintDataTable"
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
    Public Class USP_Sales_Bill_Detail_RdlcPrintRow
        Inherits Global.System.Data.DataRow
        
        Private tableUSP_Sales_Bill_Detail_RdlcPrint As USP_Sales_Bill_Detail_RdlcPrintDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUSP_Sales_Bill_Detail_RdlcPrint = CType(Me.Table,USP_Sales_Bill_Detail_RdlcPrintDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sales_Bill_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Sales_Bill_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Sales_Bill_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Product_Details_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Product_Details_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Product_Details_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UOM_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.UOM_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.UOM_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Purchase_Rate() As Decimal
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Purchase_RateColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Purchase_RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As Decimal
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.QuantityColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rate() As Decimal
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.RateColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST_Percentage() As Decimal
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.CST_PercentageColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.CST_PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VAT_Percentage() As Decimal
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.VAT_PercentageColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.VAT_PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Discount_Percentage() As Decimal
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Discount_PercentageColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Discount_PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Decimal
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.AmountColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UOM_Description() As String
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.UOM_DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.UOM_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Product_Details_Description() As String
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Product_Details_DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Product_Details_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Category_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Category_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category_Description() As String
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Category_DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Category_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Delivery_Chellan_Detail_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Delivery_Chellan_Detail_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Delivery_Chellan_Detail_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefDC_No() As Long
            Get
                Try 
                    Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.RefDC_NoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefDC_No' in table 'USP_Sales_Bill_Detail_RdlcPrint' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.RefDC_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Delivery_Chellan_No() As Long
            Get
                Try 
                    Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Delivery_Chellan_NoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Delivery_Chellan_No' in table 'USP_Sales_Bill_Detail_RdlcPrin"& _ 
                            "t' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Delivery_Chellan_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SlNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.SlNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SlNo' in table 'USP_Sales_Bill_Detail_RdlcPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.SlNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefDC_NoNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.RefDC_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefDC_NoNull()
            Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.RefDC_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDelivery_Chellan_NoNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Delivery_Chellan_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDelivery_Chellan_NoNull()
            Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.Delivery_Chellan_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSlNoNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.SlNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSlNoNull()
            Me(Me.tableUSP_Sales_Bill_Detail_RdlcPrint.SlNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_Sales_Bill_Detail_RdlcPrintRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As USP_Sales_Bill_Detail_RdlcPrintRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As USP_Sales_Bill_Detail_RdlcPrintRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As USP_Sales_Bill_Detail_RdlcPrintRow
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
