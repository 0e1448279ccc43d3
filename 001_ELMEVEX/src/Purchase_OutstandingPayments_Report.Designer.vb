Namespace ELMEVEX
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Purchase_OutstandingPayments_Report"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class Purchase_OutstandingPayments_Report
    Inherits Global.System.Data.DataSet
    
    Private tableUSP_Outstanding_PurchaseBillPayment_Report As USP_Outstanding_PurchaseBillPayment_ReportDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("USP_Outstanding_PurchaseBillPayment_Report")) Is Nothing) Then
                MyBase.Tables.Add(New USP_Outstanding_PurchaseBillPayment_ReportDataTable(ds.Tables("USP_Outstanding_PurchaseBillPayment_Report")))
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
    Public ReadOnly Property USP_Outstanding_PurchaseBillPayment_Report() As USP_Outstanding_PurchaseBillPayment_ReportDataTable
        Get
            Return Me.tableUSP_Outstanding_PurchaseBillPayment_Report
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
        Dim cln As Purchase_OutstandingPayments_Report = CType(MyBase.Clone,Purchase_OutstandingPayments_Report)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("USP_Outstanding_PurchaseBillPayment_Report")) Is Nothing) Then
                MyBase.Tables.Add(New USP_Outstanding_PurchaseBillPayment_ReportDataTable(ds.Tables("USP_Outstanding_PurchaseBillPayment_Report")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
        Me.tableUSP_Outstanding_PurchaseBillPayment_Report = CType(MyBase.Tables("USP_Outstanding_PurchaseBillPayment_Report"),USP_Outstanding_PurchaseBillPayment_ReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUSP_Outstanding_PurchaseBillPayment_Report) Is Nothing) Then
                Me.tableUSP_Outstanding_PurchaseBillPayment_Report.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "Purchase_OutstandingPayments_Report"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Purchase_OutstandingPayments_Report.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUSP_Outstanding_PurchaseBillPayment_Report = New USP_Outstanding_PurchaseBillPayment_ReportDataTable
        MyBase.Tables.Add(Me.tableUSP_Outstanding_PurchaseBillPayment_Report)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUSP_Outstanding_PurchaseBillPayment_Report() As Boolean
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
        Dim ds As Purchase_OutstandingPayments_Report = New Purchase_OutstandingPayments_Report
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
    
    Public Delegate Sub USP_Outstanding_PurchaseBillPayment_ReportRowChangeEventHandler(ByVal sender As Object, ByVal e As USP_Outstanding_PurchaseBillPayment_ReportRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_Outstanding_PurchaseBillPayment_ReportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnBill_Payment_Detail_Id As Global.System.Data.DataColumn
        
        Private columnBill_Payment_Id As Global.System.Data.DataColumn
        
        Private columnPO_Receipt_Id As Global.System.Data.DataColumn
        
        Private columnPO_Receipt_No As Global.System.Data.DataColumn
        
        Private columnPO_Receipt_Date As Global.System.Data.DataColumn
        
        Private columnSupplier_Id As Global.System.Data.DataColumn
        
        Private columnSupplier_Name As Global.System.Data.DataColumn
        
        Private columnSupplier_Code As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnAlready_Paid_Amount As Global.System.Data.DataColumn
        
        Private columnPay_Now As Global.System.Data.DataColumn
        
        Private columnBalance_Amount As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "USP_Outstanding_PurchaseBillPayment_Report"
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
        Public ReadOnly Property Bill_Payment_Detail_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_Payment_Detail_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Bill_Payment_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_Payment_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PO_Receipt_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO_Receipt_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PO_Receipt_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO_Receipt_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PO_Receipt_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO_Receipt_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Supplier_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupplier_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Supplier_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupplier_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Supplier_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupplier_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Already_Paid_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAlready_Paid_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pay_NowColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPay_Now
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Balance_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBalance_Amount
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As USP_Outstanding_PurchaseBillPayment_ReportRow
            Get
                Return CType(Me.Rows(index),USP_Outstanding_PurchaseBillPayment_ReportRow)
            End Get
        End Property
        
        Public Event USP_Outstanding_PurchaseBillPayment_ReportRowChanging As USP_Outstanding_PurchaseBillPayment_ReportRowChangeEventHandler
        
        Public Event USP_Outstanding_PurchaseBillPayment_ReportRowChanged As USP_Outstanding_PurchaseBillPayment_ReportRowChangeEventHandler
        
        Public Event USP_Outstanding_PurchaseBillPayment_ReportRowDeleting As USP_Outstanding_PurchaseBillPayment_ReportRowChangeEventHandler
        
        Public Event USP_Outstanding_PurchaseBillPayment_ReportRowDeleted As USP_Outstanding_PurchaseBillPayment_ReportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUSP_Outstanding_PurchaseBillPayment_ReportRow(ByVal row As USP_Outstanding_PurchaseBillPayment_ReportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUSP_Outstanding_PurchaseBillPayment_ReportRow( _
                    ByVal Bill_Payment_Id As Long,  _
                    ByVal PO_Receipt_Id As Long,  _
                    ByVal PO_Receipt_No As Long,  _
                    ByVal PO_Receipt_Date As String,  _
                    ByVal Supplier_Id As Long,  _
                    ByVal Supplier_Name As String,  _
                    ByVal Supplier_Code As Long,  _
                    ByVal Amount As Decimal,  _
                    ByVal Already_Paid_Amount As Decimal,  _
                    ByVal Pay_Now As Decimal,  _
                    ByVal Balance_Amount As Decimal) As USP_Outstanding_PurchaseBillPayment_ReportRow
            Dim rowUSP_Outstanding_PurchaseBillPayment_ReportRow As USP_Outstanding_PurchaseBillPayment_ReportRow = CType(Me.NewRow,USP_Outstanding_PurchaseBillPayment_ReportRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Bill_Payment_Id, PO_Receipt_Id, PO_Receipt_No, PO_Receipt_Date, Supplier_Id, Supplier_Name, Supplier_Code, Amount, Already_Paid_Amount, Pay_Now, Balance_Amount}
            rowUSP_Outstanding_PurchaseBillPayment_ReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUSP_Outstanding_PurchaseBillPayment_ReportRow)
            Return rowUSP_Outstanding_PurchaseBillPayment_ReportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As USP_Outstanding_PurchaseBillPayment_ReportDataTable = CType(MyBase.Clone,USP_Outstanding_PurchaseBillPayment_ReportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New USP_Outstanding_PurchaseBillPayment_ReportDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBill_Payment_Detail_Id = MyBase.Columns("Bill_Payment_Detail_Id")
            Me.columnBill_Payment_Id = MyBase.Columns("Bill_Payment_Id")
            Me.columnPO_Receipt_Id = MyBase.Columns("PO_Receipt_Id")
            Me.columnPO_Receipt_No = MyBase.Columns("PO_Receipt_No")
            Me.columnPO_Receipt_Date = MyBase.Columns("PO_Receipt_Date")
            Me.columnSupplier_Id = MyBase.Columns("Supplier_Id")
            Me.columnSupplier_Name = MyBase.Columns("Supplier_Name")
            Me.columnSupplier_Code = MyBase.Columns("Supplier_Code")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnAlready_Paid_Amount = MyBase.Columns("Already_Paid_Amount")
            Me.columnPay_Now = MyBase.Columns("Pay_Now")
            Me.columnBalance_Amount = MyBase.Columns("Balance_Amount")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBill_Payment_Detail_Id = New Global.System.Data.DataColumn("Bill_Payment_Detail_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_Payment_Detail_Id)
            Me.columnBill_Payment_Id = New Global.System.Data.DataColumn("Bill_Payment_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_Payment_Id)
            Me.columnPO_Receipt_Id = New Global.System.Data.DataColumn("PO_Receipt_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO_Receipt_Id)
            Me.columnPO_Receipt_No = New Global.System.Data.DataColumn("PO_Receipt_No", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO_Receipt_No)
            Me.columnPO_Receipt_Date = New Global.System.Data.DataColumn("PO_Receipt_Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO_Receipt_Date)
            Me.columnSupplier_Id = New Global.System.Data.DataColumn("Supplier_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplier_Id)
            Me.columnSupplier_Name = New Global.System.Data.DataColumn("Supplier_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplier_Name)
            Me.columnSupplier_Code = New Global.System.Data.DataColumn("Supplier_Code", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplier_Code)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnAlready_Paid_Amount = New Global.System.Data.DataColumn("Already_Paid_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlready_Paid_Amount)
            Me.columnPay_Now = New Global.System.Data.DataColumn("Pay_Now", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPay_Now)
            Me.columnBalance_Amount = New Global.System.Data.DataColumn("Balance_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalance_Amount)
            Me.columnBill_Payment_Detail_Id.AutoIncrement = true
            Me.columnBill_Payment_Detail_Id.AllowDBNull = false
            Me.columnBill_Payment_Detail_Id.ReadOnly = true
            Me.columnBill_Payment_Id.AllowDBNull = false
            Me.columnPO_Receipt_Id.AllowDBNull = false
            Me.columnPO_Receipt_No.AllowDBNull = false
            Me.columnPO_Receipt_Date.ReadOnly = true
            Me.columnPO_Receipt_Date.MaxLength = 10
            Me.columnSupplier_Id.AllowDBNull = false
            Me.columnSupplier_Name.AllowDBNull = false
            Me.columnSupplier_Name.MaxLength = 50
            Me.columnSupplier_Code.AllowDBNull = false
            Me.columnAmount.AllowDBNull = false
            Me.columnAlready_Paid_Amount.ReadOnly = true
            Me.columnPay_Now.AllowDBNull = false
            Me.columnBalance_Amount.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUSP_Outstanding_PurchaseBillPayment_ReportRow() As USP_Outstanding_PurchaseBillPayment_ReportRow
            Return CType(Me.NewRow,USP_Outstanding_PurchaseBillPayment_ReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New USP_Outstanding_PurchaseBillPayment_ReportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(USP_Outstanding_PurchaseBillPayment_ReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.USP_Outstanding_PurchaseBillPayment_ReportRowChangedEvent) Is Nothing) Then
                RaiseEvent USP_Outstanding_PurchaseBillPayment_ReportRowChanged(Me, New USP_Outstanding_PurchaseBillPayment_ReportRowChangeEvent(CType(e.Row,USP_Outstanding_PurchaseBillPayment_ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.USP_Outstanding_PurchaseBillPayment_ReportRowChangingEvent) Is Nothing) Then
                RaiseEvent USP_Outstanding_PurchaseBillPayment_ReportRowChanging(Me, New USP_Outstanding_PurchaseBillPayment_ReportRowChangeEvent(CType(e.Row,USP_Outstanding_PurchaseBillPayment_ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.USP_Outstanding_PurchaseBillPayment_ReportRowDeletedEvent) Is Nothing) Then
                RaiseEvent USP_Outstanding_PurchaseBillPayment_ReportRowDeleted(Me, New USP_Outstanding_PurchaseBillPayment_ReportRowChangeEvent(CType(e.Row,USP_Outstanding_PurchaseBillPayment_ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.USP_Outstanding_PurchaseBillPayment_ReportRowDeletingEvent) Is Nothing) Then
                RaiseEvent USP_Outstanding_PurchaseBillPayment_ReportRowDeleting(Me, New USP_Outstanding_PurchaseBillPayment_ReportRowChangeEvent(CType(e.Row,USP_Outstanding_PurchaseBillPayment_ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUSP_Outstanding_PurchaseBillPayment_ReportRow(ByVal row As USP_Outstanding_PurchaseBillPayment_ReportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As Purchase_OutstandingPayments_Report = New Purchase_OutstandingPayments_Report
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "USP_Outstanding_PurchaseBillPayment_ReportDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_Outstanding_PurchaseBillPayment_ReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableUSP_Outstanding_PurchaseBillPayment_Report As USP_Outstanding_PurchaseBillPayment_ReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUSP_Outstanding_PurchaseBillPayment_Report = CType(Me.Table,USP_Outstanding_PurchaseBillPayment_ReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bill_Payment_Detail_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Bill_Payment_Detail_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Bill_Payment_Detail_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bill_Payment_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Bill_Payment_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Bill_Payment_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PO_Receipt_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.PO_Receipt_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.PO_Receipt_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PO_Receipt_No() As Long
            Get
                Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.PO_Receipt_NoColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.PO_Receipt_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PO_Receipt_Date() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.PO_Receipt_DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PO_Receipt_Date' in table 'USP_Outstanding_PurchaseBillPay"& _ 
                            "ment_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.PO_Receipt_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Supplier_Id() As Long
            Get
                Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Supplier_IdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Supplier_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Supplier_Name() As String
            Get
                Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Supplier_NameColumn),String)
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Supplier_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Supplier_Code() As Long
            Get
                Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Supplier_CodeColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Supplier_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Decimal
            Get
                Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.AmountColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Already_Paid_Amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Already_Paid_AmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Already_Paid_Amount' in table 'USP_Outstanding_PurchaseBil"& _ 
                            "lPayment_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Already_Paid_AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pay_Now() As Decimal
            Get
                Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Pay_NowColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Pay_NowColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Balance_Amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Balance_AmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Balance_Amount' in table 'USP_Outstanding_PurchaseBillPayme"& _ 
                            "nt_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Balance_AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPO_Receipt_DateNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.PO_Receipt_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPO_Receipt_DateNull()
            Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.PO_Receipt_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAlready_Paid_AmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Already_Paid_AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAlready_Paid_AmountNull()
            Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Already_Paid_AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBalance_AmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Balance_AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBalance_AmountNull()
            Me(Me.tableUSP_Outstanding_PurchaseBillPayment_Report.Balance_AmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_Outstanding_PurchaseBillPayment_ReportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As USP_Outstanding_PurchaseBillPayment_ReportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As USP_Outstanding_PurchaseBillPayment_ReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As USP_Outstanding_PurchaseBillPayment_ReportRow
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
