Namespace ELMEVEX
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("PurchaseReceipt_Print"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class PurchaseReceipt_Print
    Inherits Global.System.Data.DataSet
    
    Private tableUSP_PurchaseReceipt_Detail_RdlcPrint As USP_PurchaseReceipt_Detail_RdlcPrintDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
            If (Not (ds.Tables("USP_PurchaseReceipt_Detail_RdlcPrint")) Is Nothing) Then
                MyBase.Tables.Add(New USP_PurchaseReceipt_Detail_RdlcPrintDataTable(ds.Tables("USP_PurchaseReceipt_Detail_RdlcPrint")))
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property USP_PurchaseReceipt_Detail_RdlcPrint() As USP_PurchaseReceipt_Detail_RdlcPrintDataTable
        Get
            Return Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As PurchaseReceipt_Print = CType(MyBase.Clone,PurchaseReceipt_Print)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("USP_PurchaseReceipt_Detail_RdlcPrint")) Is Nothing) Then
                MyBase.Tables.Add(New USP_PurchaseReceipt_Detail_RdlcPrintDataTable(ds.Tables("USP_PurchaseReceipt_Detail_RdlcPrint")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint = CType(MyBase.Tables("USP_PurchaseReceipt_Detail_RdlcPrint"),USP_PurchaseReceipt_Detail_RdlcPrintDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint) Is Nothing) Then
                Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "PurchaseReceipt_Print"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/PurchaseReceipt_Print.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint = New USP_PurchaseReceipt_Detail_RdlcPrintDataTable()
        MyBase.Tables.Add(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeUSP_PurchaseReceipt_Detail_RdlcPrint() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As PurchaseReceipt_Print = New PurchaseReceipt_Print()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub USP_PurchaseReceipt_Detail_RdlcPrintRowChangeEventHandler(ByVal sender As Object, ByVal e As USP_PurchaseReceipt_Detail_RdlcPrintRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class USP_PurchaseReceipt_Detail_RdlcPrintDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnPO_Receipt_Detail_Id As Global.System.Data.DataColumn
        
        Private columnPO_Receipt_Id As Global.System.Data.DataColumn
        
        Private columnProduct_Details_Id As Global.System.Data.DataColumn
        
        Private columnUOM_Id As Global.System.Data.DataColumn
        
        Private columnPurchase_Rate As Global.System.Data.DataColumn
        
        Private columnOrder_Quantity As Global.System.Data.DataColumn
        
        Private columnReceived_Quantity As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnPO_Detail_Id As Global.System.Data.DataColumn
        
        Private columnPO_No As Global.System.Data.DataColumn
        
        Private columnCategory_Id As Global.System.Data.DataColumn
        
        Private columnCategory_Code As Global.System.Data.DataColumn
        
        Private columnCategory_Description As Global.System.Data.DataColumn
        
        Private columnProduct_Details_Description As Global.System.Data.DataColumn
        
        Private columnProduct_Details_Code As Global.System.Data.DataColumn
        
        Private columnUOM_Code As Global.System.Data.DataColumn
        
        Private columnUOM_Description As Global.System.Data.DataColumn
        
        Private columnUpdate_Receipt_Quantity As Global.System.Data.DataColumn
        
        Private columnOtherDesc As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "USP_PurchaseReceipt_Detail_RdlcPrint"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PO_Receipt_Detail_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO_Receipt_Detail_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PO_Receipt_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO_Receipt_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Product_Details_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduct_Details_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UOM_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Purchase_RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchase_Rate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Order_QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrder_Quantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Received_QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceived_Quantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PO_Detail_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO_Detail_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PO_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Category_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Category_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Category_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Product_Details_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduct_Details_Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Product_Details_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduct_Details_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UOM_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UOM_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM_Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Update_Receipt_QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpdate_Receipt_Quantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OtherDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As USP_PurchaseReceipt_Detail_RdlcPrintRow
            Get
                Return CType(Me.Rows(index),USP_PurchaseReceipt_Detail_RdlcPrintRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event USP_PurchaseReceipt_Detail_RdlcPrintRowChanging As USP_PurchaseReceipt_Detail_RdlcPrintRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event USP_PurchaseReceipt_Detail_RdlcPrintRowChanged As USP_PurchaseReceipt_Detail_RdlcPrintRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event USP_PurchaseReceipt_Detail_RdlcPrintRowDeleting As USP_PurchaseReceipt_Detail_RdlcPrintRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event USP_PurchaseReceipt_Detail_RdlcPrintRowDeleted As USP_PurchaseReceipt_Detail_RdlcPrintRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddUSP_PurchaseReceipt_Detail_RdlcPrintRow(ByVal row As USP_PurchaseReceipt_Detail_RdlcPrintRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddUSP_PurchaseReceipt_Detail_RdlcPrintRow( _
                    ByVal PO_Receipt_Id As Long,  _
                    ByVal Product_Details_Id As Long,  _
                    ByVal UOM_Id As Long,  _
                    ByVal Purchase_Rate As Decimal,  _
                    ByVal Order_Quantity As Decimal,  _
                    ByVal Received_Quantity As Decimal,  _
                    ByVal Amount As Decimal,  _
                    ByVal PO_Detail_Id As Long,  _
                    ByVal PO_No As Long,  _
                    ByVal Category_Id As Long,  _
                    ByVal Category_Code As Long,  _
                    ByVal Category_Description As String,  _
                    ByVal Product_Details_Description As String,  _
                    ByVal Product_Details_Code As Long,  _
                    ByVal UOM_Code As Long,  _
                    ByVal UOM_Description As String,  _
                    ByVal Update_Receipt_Quantity As Decimal,  _
                    ByVal OtherDesc As String) As USP_PurchaseReceipt_Detail_RdlcPrintRow
            Dim rowUSP_PurchaseReceipt_Detail_RdlcPrintRow As USP_PurchaseReceipt_Detail_RdlcPrintRow = CType(Me.NewRow,USP_PurchaseReceipt_Detail_RdlcPrintRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, PO_Receipt_Id, Product_Details_Id, UOM_Id, Purchase_Rate, Order_Quantity, Received_Quantity, Amount, PO_Detail_Id, PO_No, Category_Id, Category_Code, Category_Description, Product_Details_Description, Product_Details_Code, UOM_Code, UOM_Description, Update_Receipt_Quantity, OtherDesc}
            rowUSP_PurchaseReceipt_Detail_RdlcPrintRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUSP_PurchaseReceipt_Detail_RdlcPrintRow)
            Return rowUSP_PurchaseReceipt_Detail_RdlcPrintRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As USP_PurchaseReceipt_Detail_RdlcPrintDataTable = CType(MyBase.Clone,USP_PurchaseReceipt_Detail_RdlcPrintDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New USP_PurchaseReceipt_Detail_RdlcPrintDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPO_Receipt_Detail_Id = MyBase.Columns("PO_Receipt_Detail_Id")
            Me.columnPO_Receipt_Id = MyBase.Columns("PO_Receipt_Id")
            Me.columnProduct_Details_Id = MyBase.Columns("Product_Details_Id")
            Me.columnUOM_Id = MyBase.Columns("UOM_Id")
            Me.columnPurchase_Rate = MyBase.Columns("Purchase_Rate")
            Me.columnOrder_Quantity = MyBase.Columns("Order_Quantity")
            Me.columnReceived_Quantity = MyBase.Columns("Received_Quantity")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnPO_Detail_Id = MyBase.Columns("PO_Detail_Id")
            Me.columnPO_No = MyBase.Columns("PO_No")
            Me.columnCategory_Id = MyBase.Columns("Category_Id")
            Me.columnCategory_Code = MyBase.Columns("Category_Code")
            Me.columnCategory_Description = MyBase.Columns("Category_Description")
            Me.columnProduct_Details_Description = MyBase.Columns("Product_Details_Description")
            Me.columnProduct_Details_Code = MyBase.Columns("Product_Details_Code")
            Me.columnUOM_Code = MyBase.Columns("UOM_Code")
            Me.columnUOM_Description = MyBase.Columns("UOM_Description")
            Me.columnUpdate_Receipt_Quantity = MyBase.Columns("Update_Receipt_Quantity")
            Me.columnOtherDesc = MyBase.Columns("OtherDesc")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPO_Receipt_Detail_Id = New Global.System.Data.DataColumn("PO_Receipt_Detail_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO_Receipt_Detail_Id)
            Me.columnPO_Receipt_Id = New Global.System.Data.DataColumn("PO_Receipt_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO_Receipt_Id)
            Me.columnProduct_Details_Id = New Global.System.Data.DataColumn("Product_Details_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct_Details_Id)
            Me.columnUOM_Id = New Global.System.Data.DataColumn("UOM_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM_Id)
            Me.columnPurchase_Rate = New Global.System.Data.DataColumn("Purchase_Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchase_Rate)
            Me.columnOrder_Quantity = New Global.System.Data.DataColumn("Order_Quantity", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrder_Quantity)
            Me.columnReceived_Quantity = New Global.System.Data.DataColumn("Received_Quantity", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceived_Quantity)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnPO_Detail_Id = New Global.System.Data.DataColumn("PO_Detail_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO_Detail_Id)
            Me.columnPO_No = New Global.System.Data.DataColumn("PO_No", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO_No)
            Me.columnCategory_Id = New Global.System.Data.DataColumn("Category_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory_Id)
            Me.columnCategory_Code = New Global.System.Data.DataColumn("Category_Code", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory_Code)
            Me.columnCategory_Description = New Global.System.Data.DataColumn("Category_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory_Description)
            Me.columnProduct_Details_Description = New Global.System.Data.DataColumn("Product_Details_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct_Details_Description)
            Me.columnProduct_Details_Code = New Global.System.Data.DataColumn("Product_Details_Code", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct_Details_Code)
            Me.columnUOM_Code = New Global.System.Data.DataColumn("UOM_Code", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM_Code)
            Me.columnUOM_Description = New Global.System.Data.DataColumn("UOM_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM_Description)
            Me.columnUpdate_Receipt_Quantity = New Global.System.Data.DataColumn("Update_Receipt_Quantity", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdate_Receipt_Quantity)
            Me.columnOtherDesc = New Global.System.Data.DataColumn("OtherDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherDesc)
            Me.columnPO_Receipt_Detail_Id.AutoIncrement = true
            Me.columnPO_Receipt_Detail_Id.ReadOnly = true
            Me.columnPO_Detail_Id.ReadOnly = true
            Me.columnPO_No.ReadOnly = true
            Me.columnCategory_Id.AllowDBNull = false
            Me.columnCategory_Code.AllowDBNull = false
            Me.columnCategory_Description.AllowDBNull = false
            Me.columnCategory_Description.MaxLength = 50
            Me.columnProduct_Details_Description.MaxLength = 100
            Me.columnProduct_Details_Code.AllowDBNull = false
            Me.columnUOM_Code.AllowDBNull = false
            Me.columnUOM_Description.AllowDBNull = false
            Me.columnUOM_Description.MaxLength = 50
            Me.columnUpdate_Receipt_Quantity.ReadOnly = true
            Me.columnOtherDesc.MaxLength = 1000
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewUSP_PurchaseReceipt_Detail_RdlcPrintRow() As USP_PurchaseReceipt_Detail_RdlcPrintRow
            Return CType(Me.NewRow,USP_PurchaseReceipt_Detail_RdlcPrintRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New USP_PurchaseReceipt_Detail_RdlcPrintRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(USP_PurchaseReceipt_Detail_RdlcPrintRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent USP_PurchaseReceipt_Detail_RdlcPrintRowChanged(Me, New USP_PurchaseReceipt_Detail_RdlcPrintRowChangeEvent(CType(e.Row,USP_PurchaseReceipt_Detail_RdlcPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent USP_PurchaseReceipt_Detail_RdlcPrintRowChanging(Me, New USP_PurchaseReceipt_Detail_RdlcPrintRowChangeEvent(CType(e.Row,USP_PurchaseReceipt_Detail_RdlcPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent USP_PurchaseReceipt_Detail_RdlcPrintRowDeleted(Me, New USP_PurchaseReceipt_Detail_RdlcPrintRowChangeEvent(CType(e.Row,USP_PurchaseReceipt_Detail_RdlcPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent USP_PurchaseReceipt_Detail_RdlcPrintRowDeleting(Me, New USP_PurchaseReceipt_Detail_RdlcPrintRowChangeEvent(CType(e.Row,USP_PurchaseReceipt_Detail_RdlcPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveUSP_PurchaseReceipt_Detail_RdlcPrintRow(ByVal row As USP_PurchaseReceipt_Detail_RdlcPrintRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As PurchaseReceipt_Print = New PurchaseReceipt_Print()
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
            attribute2.FixedValue = "USP_PurchaseReceipt_Detail_RdlcPrintDataTable"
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
    Public Class USP_PurchaseReceipt_Detail_RdlcPrintRow
        Inherits Global.System.Data.DataRow
        
        Private tableUSP_PurchaseReceipt_Detail_RdlcPrint As USP_PurchaseReceipt_Detail_RdlcPrintDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint = CType(Me.Table,USP_PurchaseReceipt_Detail_RdlcPrintDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PO_Receipt_Detail_Id() As Long
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Receipt_Detail_IdColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PO_Receipt_Detail_Id' in table 'USP_PurchaseReceipt_Detail_RdlcPri"& _
                            "nt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Receipt_Detail_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PO_Receipt_Id() As Long
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Receipt_IdColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PO_Receipt_Id' in table 'USP_PurchaseReceipt_Detail_RdlcPrint'"& _
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Receipt_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Product_Details_Id() As Long
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Product_Details_IdColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Product_Details_Id' in table 'USP_PurchaseReceipt_Detail_RdlcPr"& _
                            "int' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Product_Details_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UOM_Id() As Long
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.UOM_IdColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UOM_Id' in table 'USP_PurchaseReceipt_Detail_RdlcPrint' is DBNul"& _
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.UOM_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Purchase_Rate() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Purchase_RateColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Purchase_Rate' in table 'USP_PurchaseReceipt_Detail_RdlcPrint' is"& _
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Purchase_RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Order_Quantity() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Order_QuantityColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Order_Quantity' in table 'USP_PurchaseReceipt_Detail_RdlcPrint'"& _
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Order_QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Received_Quantity() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Received_QuantityColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Received_Quantity' in table 'USP_PurchaseReceipt_Detail_RdlcPri"& _
                            "nt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Received_QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Amount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.AmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'USP_PurchaseReceipt_Detail_RdlcPrint' is DBN"& _
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PO_Detail_Id() As Long
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Detail_IdColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PO_Detail_Id' in table 'USP_PurchaseReceipt_Detail_RdlcPrint' is"& _
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Detail_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PO_No() As Long
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_NoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PO_No' in table 'USP_PurchaseReceipt_Detail_RdlcPrint' is DBNu"& _
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Category_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Category_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Category_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Category_Code() As Long
            Get
                Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Category_CodeColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Category_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Category_Description() As String
            Get
                Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Category_DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Category_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Product_Details_Description() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Product_Details_DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Product_Details_Description' in table 'USP_PurchaseReceipt_Deta"& _
                            "il_RdlcPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Product_Details_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Product_Details_Code() As Long
            Get
                Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Product_Details_CodeColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Product_Details_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UOM_Code() As Long
            Get
                Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.UOM_CodeColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.UOM_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UOM_Description() As String
            Get
                Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.UOM_DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.UOM_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Update_Receipt_Quantity() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Update_Receipt_QuantityColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Update_Receipt_Quantity' in table 'USP_PurchaseReceipt_Detail_R"& _
                            "dlcPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Update_Receipt_QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OtherDesc() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.OtherDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherDesc' in table 'USP_PurchaseReceipt_Detail_RdlcPrint' is D"& _
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.OtherDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPO_Receipt_Detail_IdNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Receipt_Detail_IdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPO_Receipt_Detail_IdNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Receipt_Detail_IdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPO_Receipt_IdNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Receipt_IdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPO_Receipt_IdNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Receipt_IdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProduct_Details_IdNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Product_Details_IdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProduct_Details_IdNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Product_Details_IdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUOM_IdNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.UOM_IdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUOM_IdNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.UOM_IdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPurchase_RateNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Purchase_RateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPurchase_RateNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Purchase_RateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOrder_QuantityNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Order_QuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOrder_QuantityNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Order_QuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsReceived_QuantityNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Received_QuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetReceived_QuantityNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Received_QuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAmountNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPO_Detail_IdNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Detail_IdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPO_Detail_IdNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_Detail_IdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPO_NoNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPO_NoNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.PO_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProduct_Details_DescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Product_Details_DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProduct_Details_DescriptionNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Product_Details_DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUpdate_Receipt_QuantityNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Update_Receipt_QuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUpdate_Receipt_QuantityNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.Update_Receipt_QuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOtherDescNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.OtherDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOtherDescNull()
            Me(Me.tableUSP_PurchaseReceipt_Detail_RdlcPrint.OtherDescColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class USP_PurchaseReceipt_Detail_RdlcPrintRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As USP_PurchaseReceipt_Detail_RdlcPrintRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As USP_PurchaseReceipt_Detail_RdlcPrintRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As USP_PurchaseReceipt_Detail_RdlcPrintRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
