Namespace ELMEVEX
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Purchase_bill_Details_Rdlc"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class Purchase_bill_Details_Rdlc
    Inherits Global.System.Data.DataSet
    
    Private tableUSP_PurchaseBill_Retrive_Edit As USP_PurchaseBill_Retrive_EditDataTable
    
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
            If (Not (ds.Tables("USP_PurchaseBill_Retrive_Edit")) Is Nothing) Then
                MyBase.Tables.Add(New USP_PurchaseBill_Retrive_EditDataTable(ds.Tables("USP_PurchaseBill_Retrive_Edit")))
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
    Public ReadOnly Property USP_PurchaseBill_Retrive_Edit() As USP_PurchaseBill_Retrive_EditDataTable
        Get
            Return Me.tableUSP_PurchaseBill_Retrive_Edit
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
        Dim cln As Purchase_bill_Details_Rdlc = CType(MyBase.Clone,Purchase_bill_Details_Rdlc)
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
            If (Not (ds.Tables("USP_PurchaseBill_Retrive_Edit")) Is Nothing) Then
                MyBase.Tables.Add(New USP_PurchaseBill_Retrive_EditDataTable(ds.Tables("USP_PurchaseBill_Retrive_Edit")))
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
        Me.tableUSP_PurchaseBill_Retrive_Edit = CType(MyBase.Tables("USP_PurchaseBill_Retrive_Edit"),USP_PurchaseBill_Retrive_EditDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUSP_PurchaseBill_Retrive_Edit) Is Nothing) Then
                Me.tableUSP_PurchaseBill_Retrive_Edit.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "Purchase_bill_Details_Rdlc"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Purchase_bill_Details_Rdlc.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUSP_PurchaseBill_Retrive_Edit = New USP_PurchaseBill_Retrive_EditDataTable()
        MyBase.Tables.Add(Me.tableUSP_PurchaseBill_Retrive_Edit)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUSP_PurchaseBill_Retrive_Edit() As Boolean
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
        Dim ds As Purchase_bill_Details_Rdlc = New Purchase_bill_Details_Rdlc()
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
    
    Public Delegate Sub USP_PurchaseBill_Retrive_EditRowChangeEventHandler(ByVal sender As Object, ByVal e As USP_PurchaseBill_Retrive_EditRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_PurchaseBill_Retrive_EditDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnPurId As Global.System.Data.DataColumn
        
        Private columnGRNId As Global.System.Data.DataColumn
        
        Private columnGRNNo As Global.System.Data.DataColumn
        
        Private columnGRNDate As Global.System.Data.DataColumn
        
        Private columnVATAmt As Global.System.Data.DataColumn
        
        Private columnCSTAmt As Global.System.Data.DataColumn
        
        Private columnDiscAmt As Global.System.Data.DataColumn
        
        Private columnNetAmt As Global.System.Data.DataColumn
        
        Private columnVat5 As Global.System.Data.DataColumn
        
        Private columnVat14 As Global.System.Data.DataColumn
        
        Private columnCst2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "USP_PurchaseBill_Retrive_Edit"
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
        Public ReadOnly Property PurIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GRNIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGRNId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GRNNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGRNNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GRNDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGRNDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VATAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVATAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSTAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSTAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiscAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NetAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Vat5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVat5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Vat14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVat14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cst2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCst2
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As USP_PurchaseBill_Retrive_EditRow
            Get
                Return CType(Me.Rows(index),USP_PurchaseBill_Retrive_EditRow)
            End Get
        End Property
        
        Public Event USP_PurchaseBill_Retrive_EditRowChanging As USP_PurchaseBill_Retrive_EditRowChangeEventHandler
        
        Public Event USP_PurchaseBill_Retrive_EditRowChanged As USP_PurchaseBill_Retrive_EditRowChangeEventHandler
        
        Public Event USP_PurchaseBill_Retrive_EditRowDeleting As USP_PurchaseBill_Retrive_EditRowChangeEventHandler
        
        Public Event USP_PurchaseBill_Retrive_EditRowDeleted As USP_PurchaseBill_Retrive_EditRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUSP_PurchaseBill_Retrive_EditRow(ByVal row As USP_PurchaseBill_Retrive_EditRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUSP_PurchaseBill_Retrive_EditRow( _
                    ByVal PurId As Long,  _
                    ByVal GRNId As Long,  _
                    ByVal GRNNo As Long,  _
                    ByVal GRNDate As String,  _
                    ByVal VATAmt As Decimal,  _
                    ByVal CSTAmt As Decimal,  _
                    ByVal DiscAmt As Decimal,  _
                    ByVal NetAmt As Decimal,  _
                    ByVal Vat5 As Decimal,  _
                    ByVal Vat14 As Decimal,  _
                    ByVal Cst2 As Decimal) As USP_PurchaseBill_Retrive_EditRow
            Dim rowUSP_PurchaseBill_Retrive_EditRow As USP_PurchaseBill_Retrive_EditRow = CType(Me.NewRow,USP_PurchaseBill_Retrive_EditRow)
            Dim columnValuesArray() As Object = New Object() {PurId, GRNId, GRNNo, GRNDate, VATAmt, CSTAmt, DiscAmt, NetAmt, Vat5, Vat14, Cst2}
            rowUSP_PurchaseBill_Retrive_EditRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUSP_PurchaseBill_Retrive_EditRow)
            Return rowUSP_PurchaseBill_Retrive_EditRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As USP_PurchaseBill_Retrive_EditDataTable = CType(MyBase.Clone,USP_PurchaseBill_Retrive_EditDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New USP_PurchaseBill_Retrive_EditDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPurId = MyBase.Columns("PurId")
            Me.columnGRNId = MyBase.Columns("GRNId")
            Me.columnGRNNo = MyBase.Columns("GRNNo")
            Me.columnGRNDate = MyBase.Columns("GRNDate")
            Me.columnVATAmt = MyBase.Columns("VATAmt")
            Me.columnCSTAmt = MyBase.Columns("CSTAmt")
            Me.columnDiscAmt = MyBase.Columns("DiscAmt")
            Me.columnNetAmt = MyBase.Columns("NetAmt")
            Me.columnVat5 = MyBase.Columns("Vat5")
            Me.columnVat14 = MyBase.Columns("Vat14")
            Me.columnCst2 = MyBase.Columns("Cst2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPurId = New Global.System.Data.DataColumn("PurId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurId)
            Me.columnGRNId = New Global.System.Data.DataColumn("GRNId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRNId)
            Me.columnGRNNo = New Global.System.Data.DataColumn("GRNNo", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRNNo)
            Me.columnGRNDate = New Global.System.Data.DataColumn("GRNDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRNDate)
            Me.columnVATAmt = New Global.System.Data.DataColumn("VATAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVATAmt)
            Me.columnCSTAmt = New Global.System.Data.DataColumn("CSTAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSTAmt)
            Me.columnDiscAmt = New Global.System.Data.DataColumn("DiscAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscAmt)
            Me.columnNetAmt = New Global.System.Data.DataColumn("NetAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetAmt)
            Me.columnVat5 = New Global.System.Data.DataColumn("Vat5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVat5)
            Me.columnVat14 = New Global.System.Data.DataColumn("Vat14", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVat14)
            Me.columnCst2 = New Global.System.Data.DataColumn("Cst2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCst2)
            Me.columnPurId.AllowDBNull = false
            Me.columnGRNId.AllowDBNull = false
            Me.columnGRNNo.AllowDBNull = false
            Me.columnGRNDate.ReadOnly = true
            Me.columnGRNDate.MaxLength = 10
            Me.columnVATAmt.AllowDBNull = false
            Me.columnCSTAmt.AllowDBNull = false
            Me.columnDiscAmt.AllowDBNull = false
            Me.columnNetAmt.AllowDBNull = false
            Me.columnVat5.AllowDBNull = false
            Me.columnVat14.AllowDBNull = false
            Me.columnCst2.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUSP_PurchaseBill_Retrive_EditRow() As USP_PurchaseBill_Retrive_EditRow
            Return CType(Me.NewRow,USP_PurchaseBill_Retrive_EditRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New USP_PurchaseBill_Retrive_EditRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(USP_PurchaseBill_Retrive_EditRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent USP_PurchaseBill_Retrive_EditRowChanged(Me, New USP_PurchaseBill_Retrive_EditRowChangeEvent(CType(e.Row,USP_PurchaseBill_Retrive_EditRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent USP_PurchaseBill_Retrive_EditRowChanging(Me, New USP_PurchaseBill_Retrive_EditRowChangeEvent(CType(e.Row,USP_PurchaseBill_Retrive_EditRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent USP_PurchaseBill_Retrive_EditRowDeleted(Me, New USP_PurchaseBill_Retrive_EditRowChangeEvent(CType(e.Row,USP_PurchaseBill_Retrive_EditRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent USP_PurchaseBill_Retrive_EditRowDeleting(Me, New USP_PurchaseBill_Retrive_EditRowChangeEvent(CType(e.Row,USP_PurchaseBill_Retrive_EditRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUSP_PurchaseBill_Retrive_EditRow(ByVal row As USP_PurchaseBill_Retrive_EditRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Purchase_bill_Details_Rdlc = New Purchase_bill_Details_Rdlc()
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
            attribute2.FixedValue = "USP_PurchaseBill_Retrive_EditDataTable"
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
    Public Class USP_PurchaseBill_Retrive_EditRow
        Inherits Global.System.Data.DataRow
        
        Private tableUSP_PurchaseBill_Retrive_Edit As USP_PurchaseBill_Retrive_EditDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUSP_PurchaseBill_Retrive_Edit = CType(Me.Table,USP_PurchaseBill_Retrive_EditDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurId() As Long
            Get
                Return CType(Me(Me.tableUSP_PurchaseBill_Retrive_Edit.PurIdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PurchaseBill_Retrive_Edit.PurIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GRNId() As Long
            Get
                Return CType(Me(Me.tableUSP_PurchaseBill_Retrive_Edit.GRNIdColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PurchaseBill_Retrive_Edit.GRNIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GRNNo() As Long
            Get
                Return CType(Me(Me.tableUSP_PurchaseBill_Retrive_Edit.GRNNoColumn),Long)
            End Get
            Set
                Me(Me.tableUSP_PurchaseBill_Retrive_Edit.GRNNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GRNDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_PurchaseBill_Retrive_Edit.GRNDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GRNDate' in table 'USP_PurchaseBill_Retrive_Edit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_PurchaseBill_Retrive_Edit.GRNDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VATAmt() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PurchaseBill_Retrive_Edit.VATAmtColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PurchaseBill_Retrive_Edit.VATAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSTAmt() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PurchaseBill_Retrive_Edit.CSTAmtColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PurchaseBill_Retrive_Edit.CSTAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiscAmt() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PurchaseBill_Retrive_Edit.DiscAmtColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PurchaseBill_Retrive_Edit.DiscAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetAmt() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PurchaseBill_Retrive_Edit.NetAmtColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PurchaseBill_Retrive_Edit.NetAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vat5() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PurchaseBill_Retrive_Edit.Vat5Column),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PurchaseBill_Retrive_Edit.Vat5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vat14() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PurchaseBill_Retrive_Edit.Vat14Column),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PurchaseBill_Retrive_Edit.Vat14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cst2() As Decimal
            Get
                Return CType(Me(Me.tableUSP_PurchaseBill_Retrive_Edit.Cst2Column),Decimal)
            End Get
            Set
                Me(Me.tableUSP_PurchaseBill_Retrive_Edit.Cst2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGRNDateNull() As Boolean
            Return Me.IsNull(Me.tableUSP_PurchaseBill_Retrive_Edit.GRNDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGRNDateNull()
            Me(Me.tableUSP_PurchaseBill_Retrive_Edit.GRNDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_PurchaseBill_Retrive_EditRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As USP_PurchaseBill_Retrive_EditRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As USP_PurchaseBill_Retrive_EditRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As USP_PurchaseBill_Retrive_EditRow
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
