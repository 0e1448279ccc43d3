Namespace ELMEVEX
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("VATCSTRegisterReportDS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class VATCSTRegisterReportDS
    Inherits Global.System.Data.DataSet
    
    Private tableUSP_VATCST_Register_RdlcReport As USP_VATCST_Register_RdlcReportDataTable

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
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("USP_VATCST_Register_RdlcReport")) Is Nothing) Then
                MyBase.Tables.Add(New USP_VATCST_Register_RdlcReportDataTable(ds.Tables("USP_VATCST_Register_RdlcReport")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property USP_VATCST_Register_RdlcReport() As USP_VATCST_Register_RdlcReportDataTable
        Get
            Return Me.tableUSP_VATCST_Register_RdlcReport
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As VATCSTRegisterReportDS = CType(MyBase.Clone, VATCSTRegisterReportDS)
        cln.InitVars()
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
            If (Not (ds.Tables("USP_VATCST_Register_RdlcReport")) Is Nothing) Then
                MyBase.Tables.Add(New USP_VATCST_Register_RdlcReportDataTable(ds.Tables("USP_VATCST_Register_RdlcReport")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableUSP_VATCST_Register_RdlcReport = CType(MyBase.Tables("USP_VATCST_Register_RdlcReport"), USP_VATCST_Register_RdlcReportDataTable)
        If (initTable = True) Then
            If (Not (Me.tableUSP_VATCST_Register_RdlcReport) Is Nothing) Then
                Me.tableUSP_VATCST_Register_RdlcReport.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "VATCSTRegisterReportDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/VATCSTRegisterReportDS.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUSP_VATCST_Register_RdlcReport = New USP_VATCST_Register_RdlcReportDataTable()
        MyBase.Tables.Add(Me.tableUSP_VATCST_Register_RdlcReport)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeUSP_VATCST_Register_RdlcReport() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As VATCSTRegisterReportDS = New VATCSTRegisterReportDS()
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
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    Public Delegate Sub USP_VATCST_Register_RdlcReportRowChangeEventHandler(ByVal sender As Object, ByVal e As USP_VATCST_Register_RdlcReportRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class USP_VATCST_Register_RdlcReportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnVoucharNo As Global.System.Data.DataColumn

        Private columnVoucharID As Global.System.Data.DataColumn

        Private columnVoucharDate As Global.System.Data.DataColumn

        Private columnPartyName As Global.System.Data.DataColumn

        Private columnPartyID As Global.System.Data.DataColumn

        Private columnPurVat1 As Global.System.Data.DataColumn

        Private columnPurVat2 As Global.System.Data.DataColumn

        Private columnPurVatAmount1 As Global.System.Data.DataColumn

        Private columnPurVatAmount2 As Global.System.Data.DataColumn

        Private columnPurNonTaxAmount As Global.System.Data.DataColumn

        Private columnPurTotal_VatAmount As Global.System.Data.DataColumn

        Private columnSalesVat1 As Global.System.Data.DataColumn

        Private columnSalesVAT2 As Global.System.Data.DataColumn

        Private columnSalesVATAmount1 As Global.System.Data.DataColumn

        Private columnSalesVATAmount2 As Global.System.Data.DataColumn

        Private columnSalesNonTaxAmount As Global.System.Data.DataColumn

        Private columnSalesTotal_VatAmount As Global.System.Data.DataColumn

        Private columnCST_Amount As Global.System.Data.DataColumn

        Private columnTotalAmount As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "USP_VATCST_Register_RdlcReport"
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
        Public ReadOnly Property VoucharNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoucharNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VoucharIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoucharID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VoucharDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoucharDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PartyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPartyName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PartyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPartyID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PurVat1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurVat1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PurVat2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurVat2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PurVatAmount1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurVatAmount1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PurVatAmount2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurVatAmount2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PurNonTaxAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurNonTaxAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PurTotal_VatAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurTotal_VatAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SalesVat1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesVat1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SalesVAT2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesVAT2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SalesVATAmount1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesVATAmount1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SalesVATAmount2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesVATAmount2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SalesNonTaxAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesNonTaxAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SalesTotal_VatAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesTotal_VatAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CST_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Amount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TotalAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As USP_VATCST_Register_RdlcReportRow
            Get
                Return CType(Me.Rows(index), USP_VATCST_Register_RdlcReportRow)
            End Get
        End Property

        Public Event USP_VATCST_Register_RdlcReportRowChanging As USP_VATCST_Register_RdlcReportRowChangeEventHandler

        Public Event USP_VATCST_Register_RdlcReportRowChanged As USP_VATCST_Register_RdlcReportRowChangeEventHandler

        Public Event USP_VATCST_Register_RdlcReportRowDeleting As USP_VATCST_Register_RdlcReportRowChangeEventHandler

        Public Event USP_VATCST_Register_RdlcReportRowDeleted As USP_VATCST_Register_RdlcReportRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddUSP_VATCST_Register_RdlcReportRow(ByVal row As USP_VATCST_Register_RdlcReportRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddUSP_VATCST_Register_RdlcReportRow(ByVal VoucharNo As Long, ByVal VoucharID As Long, ByVal VoucharDate As String, ByVal PartyName As String, ByVal PartyID As Long, ByVal PurVat1 As Decimal, ByVal PurVat2 As Decimal, ByVal PurVatAmount1 As Decimal, ByVal PurVatAmount2 As Decimal, ByVal PurNonTaxAmount As Decimal, ByVal PurTotal_VatAmount As Decimal, ByVal SalesVat1 As Decimal, ByVal SalesVAT2 As Decimal, ByVal SalesVATAmount1 As Decimal, ByVal SalesVATAmount2 As Decimal, ByVal SalesNonTaxAmount As Decimal, ByVal SalesTotal_VatAmount As Decimal, ByVal CST_Amount As Decimal, ByVal TotalAmount As Decimal) As USP_VATCST_Register_RdlcReportRow
            Dim rowUSP_VATCST_Register_RdlcReportRow As USP_VATCST_Register_RdlcReportRow = CType(Me.NewRow, USP_VATCST_Register_RdlcReportRow)
            Dim columnValuesArray() As Object = New Object() {VoucharNo, VoucharID, VoucharDate, PartyName, PartyID, PurVat1, PurVat2, PurVatAmount1, PurVatAmount2, PurNonTaxAmount, PurTotal_VatAmount, SalesVat1, SalesVAT2, SalesVATAmount1, SalesVATAmount2, SalesNonTaxAmount, SalesTotal_VatAmount, CST_Amount, TotalAmount}
            rowUSP_VATCST_Register_RdlcReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUSP_VATCST_Register_RdlcReportRow)
            Return rowUSP_VATCST_Register_RdlcReportRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As USP_VATCST_Register_RdlcReportDataTable = CType(MyBase.Clone, USP_VATCST_Register_RdlcReportDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New USP_VATCST_Register_RdlcReportDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnVoucharNo = MyBase.Columns("VoucharNo")
            Me.columnVoucharID = MyBase.Columns("VoucharID")
            Me.columnVoucharDate = MyBase.Columns("VoucharDate")
            Me.columnPartyName = MyBase.Columns("PartyName")
            Me.columnPartyID = MyBase.Columns("PartyID")
            Me.columnPurVat1 = MyBase.Columns("PurVat1")
            Me.columnPurVat2 = MyBase.Columns("PurVat2")
            Me.columnPurVatAmount1 = MyBase.Columns("PurVatAmount1")
            Me.columnPurVatAmount2 = MyBase.Columns("PurVatAmount2")
            Me.columnPurNonTaxAmount = MyBase.Columns("PurNonTaxAmount")
            Me.columnPurTotal_VatAmount = MyBase.Columns("PurTotal_VatAmount")
            Me.columnSalesVat1 = MyBase.Columns("SalesVat1")
            Me.columnSalesVAT2 = MyBase.Columns("SalesVAT2")
            Me.columnSalesVATAmount1 = MyBase.Columns("SalesVATAmount1")
            Me.columnSalesVATAmount2 = MyBase.Columns("SalesVATAmount2")
            Me.columnSalesNonTaxAmount = MyBase.Columns("SalesNonTaxAmount")
            Me.columnSalesTotal_VatAmount = MyBase.Columns("SalesTotal_VatAmount")
            Me.columnCST_Amount = MyBase.Columns("CST_Amount")
            Me.columnTotalAmount = MyBase.Columns("TotalAmount")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnVoucharNo = New Global.System.Data.DataColumn("VoucharNo", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucharNo)
            Me.columnVoucharID = New Global.System.Data.DataColumn("VoucharID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucharID)
            Me.columnVoucharDate = New Global.System.Data.DataColumn("VoucharDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucharDate)
            Me.columnPartyName = New Global.System.Data.DataColumn("PartyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPartyName)
            Me.columnPartyID = New Global.System.Data.DataColumn("PartyID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPartyID)
            Me.columnPurVat1 = New Global.System.Data.DataColumn("PurVat1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurVat1)
            Me.columnPurVat2 = New Global.System.Data.DataColumn("PurVat2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurVat2)
            Me.columnPurVatAmount1 = New Global.System.Data.DataColumn("PurVatAmount1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurVatAmount1)
            Me.columnPurVatAmount2 = New Global.System.Data.DataColumn("PurVatAmount2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurVatAmount2)
            Me.columnPurNonTaxAmount = New Global.System.Data.DataColumn("PurNonTaxAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurNonTaxAmount)
            Me.columnPurTotal_VatAmount = New Global.System.Data.DataColumn("PurTotal_VatAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurTotal_VatAmount)
            Me.columnSalesVat1 = New Global.System.Data.DataColumn("SalesVat1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesVat1)
            Me.columnSalesVAT2 = New Global.System.Data.DataColumn("SalesVAT2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesVAT2)
            Me.columnSalesVATAmount1 = New Global.System.Data.DataColumn("SalesVATAmount1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesVATAmount1)
            Me.columnSalesVATAmount2 = New Global.System.Data.DataColumn("SalesVATAmount2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesVATAmount2)
            Me.columnSalesNonTaxAmount = New Global.System.Data.DataColumn("SalesNonTaxAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesNonTaxAmount)
            Me.columnSalesTotal_VatAmount = New Global.System.Data.DataColumn("SalesTotal_VatAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesTotal_VatAmount)
            Me.columnCST_Amount = New Global.System.Data.DataColumn("CST_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_Amount)
            Me.columnTotalAmount = New Global.System.Data.DataColumn("TotalAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmount)
            Me.columnVoucharNo.ReadOnly = True
            Me.columnVoucharID.ReadOnly = True
            Me.columnVoucharDate.ReadOnly = True
            Me.columnVoucharDate.MaxLength = 10
            Me.columnPartyName.ReadOnly = True
            Me.columnPartyName.MaxLength = 50
            Me.columnPartyID.ReadOnly = True
            Me.columnPurVat1.ReadOnly = True
            Me.columnPurVat2.ReadOnly = True
            Me.columnPurVatAmount1.ReadOnly = True
            Me.columnPurVatAmount2.ReadOnly = True
            Me.columnPurNonTaxAmount.ReadOnly = True
            Me.columnPurTotal_VatAmount.ReadOnly = True
            Me.columnSalesVat1.ReadOnly = True
            Me.columnSalesVAT2.ReadOnly = True
            Me.columnSalesVATAmount1.ReadOnly = True
            Me.columnSalesVATAmount2.ReadOnly = True
            Me.columnSalesNonTaxAmount.ReadOnly = True
            Me.columnSalesTotal_VatAmount.ReadOnly = True
            Me.columnCST_Amount.ReadOnly = True
            Me.columnTotalAmount.ReadOnly = True
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewUSP_VATCST_Register_RdlcReportRow() As USP_VATCST_Register_RdlcReportRow
            Return CType(Me.NewRow, USP_VATCST_Register_RdlcReportRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New USP_VATCST_Register_RdlcReportRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(USP_VATCST_Register_RdlcReportRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent USP_VATCST_Register_RdlcReportRowChanged(Me, New USP_VATCST_Register_RdlcReportRowChangeEvent(CType(e.Row, USP_VATCST_Register_RdlcReportRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent USP_VATCST_Register_RdlcReportRowChanging(Me, New USP_VATCST_Register_RdlcReportRowChangeEvent(CType(e.Row, USP_VATCST_Register_RdlcReportRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent USP_VATCST_Register_RdlcReportRowDeleted(Me, New USP_VATCST_Register_RdlcReportRowChangeEvent(CType(e.Row, USP_VATCST_Register_RdlcReportRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent USP_VATCST_Register_RdlcReportRowDeleting(Me, New USP_VATCST_Register_RdlcReportRowChangeEvent(CType(e.Row, USP_VATCST_Register_RdlcReportRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveUSP_VATCST_Register_RdlcReportRow(ByVal row As USP_VATCST_Register_RdlcReportRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As VATCSTRegisterReportDS = New VATCSTRegisterReportDS()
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
            attribute2.FixedValue = "USP_VATCST_Register_RdlcReportDataTable"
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
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class USP_VATCST_Register_RdlcReportRow
        Inherits Global.System.Data.DataRow

        Private tableUSP_VATCST_Register_RdlcReport As USP_VATCST_Register_RdlcReportDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUSP_VATCST_Register_RdlcReport = CType(Me.Table, USP_VATCST_Register_RdlcReportDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VoucharNo() As Long
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.VoucharNoColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucharNo' in table 'USP_VATCST_Register_RdlcReport' is DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.VoucharNoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VoucharID() As Long
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.VoucharIDColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucharID' in table 'USP_VATCST_Register_RdlcReport' is DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.VoucharIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VoucharDate() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.VoucharDateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucharDate' in table 'USP_VATCST_Register_RdlcReport' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.VoucharDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PartyName() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.PartyNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PartyName' in table 'USP_VATCST_Register_RdlcReport' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.PartyNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PartyID() As Long
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.PartyIDColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PartyID' in table 'USP_VATCST_Register_RdlcReport' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.PartyIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PurVat1() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVat1Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurVat1' in table 'USP_VATCST_Register_RdlcReport' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVat1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PurVat2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVat2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurVat2' in table 'USP_VATCST_Register_RdlcReport' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVat2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PurVatAmount1() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVatAmount1Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurVatAmount1' in table 'USP_VATCST_Register_RdlcReport' is " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVatAmount1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PurVatAmount2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVatAmount2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurVatAmount2' in table 'USP_VATCST_Register_RdlcReport' is " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVatAmount2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PurNonTaxAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.PurNonTaxAmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurNonTaxAmount' in table 'USP_VATCST_Register_RdlcReport' is " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.PurNonTaxAmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PurTotal_VatAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.PurTotal_VatAmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurTotal_VatAmount' in table 'USP_VATCST_Register_RdlcReport' " & _
                            "is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.PurTotal_VatAmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SalesVat1() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVat1Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesVat1' in table 'USP_VATCST_Register_RdlcReport' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVat1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SalesVAT2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVAT2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesVAT2' in table 'USP_VATCST_Register_RdlcReport' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVAT2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SalesVATAmount1() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVATAmount1Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesVATAmount1' in table 'USP_VATCST_Register_RdlcReport' is" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVATAmount1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SalesVATAmount2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVATAmount2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesVATAmount2' in table 'USP_VATCST_Register_RdlcReport' is" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVATAmount2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SalesNonTaxAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesNonTaxAmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesNonTaxAmount' in table 'USP_VATCST_Register_RdlcReport' i" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesNonTaxAmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SalesTotal_VatAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesTotal_VatAmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesTotal_VatAmount' in table 'USP_VATCST_Register_RdlcRepor" & _
                            "t' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesTotal_VatAmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CST_Amount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.CST_AmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST_Amount' in table 'USP_VATCST_Register_RdlcReport' is DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.CST_AmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TotalAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUSP_VATCST_Register_RdlcReport.TotalAmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalAmount' in table 'USP_VATCST_Register_RdlcReport' is DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableUSP_VATCST_Register_RdlcReport.TotalAmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVoucharNoNull() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.VoucharNoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVoucharNoNull()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.VoucharNoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVoucharIDNull() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.VoucharIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVoucharIDNull()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.VoucharIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVoucharDateNull() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.VoucharDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVoucharDateNull()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.VoucharDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPartyNameNull() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.PartyNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPartyNameNull()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.PartyNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPartyIDNull() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.PartyIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPartyIDNull()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.PartyIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPurVat1Null() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.PurVat1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPurVat1Null()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVat1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPurVat2Null() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.PurVat2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPurVat2Null()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVat2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPurVatAmount1Null() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.PurVatAmount1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPurVatAmount1Null()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVatAmount1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPurVatAmount2Null() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.PurVatAmount2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPurVatAmount2Null()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.PurVatAmount2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPurNonTaxAmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.PurNonTaxAmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPurNonTaxAmountNull()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.PurNonTaxAmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPurTotal_VatAmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.PurTotal_VatAmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPurTotal_VatAmountNull()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.PurTotal_VatAmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSalesVat1Null() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.SalesVat1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSalesVat1Null()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVat1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSalesVAT2Null() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.SalesVAT2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSalesVAT2Null()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVAT2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSalesVATAmount1Null() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.SalesVATAmount1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSalesVATAmount1Null()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVATAmount1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSalesVATAmount2Null() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.SalesVATAmount2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSalesVATAmount2Null()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesVATAmount2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSalesNonTaxAmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.SalesNonTaxAmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSalesNonTaxAmountNull()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesNonTaxAmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSalesTotal_VatAmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.SalesTotal_VatAmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSalesTotal_VatAmountNull()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.SalesTotal_VatAmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCST_AmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.CST_AmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCST_AmountNull()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.CST_AmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTotalAmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_VATCST_Register_RdlcReport.TotalAmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTotalAmountNull()
            Me(Me.tableUSP_VATCST_Register_RdlcReport.TotalAmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class USP_VATCST_Register_RdlcReportRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As USP_VATCST_Register_RdlcReportRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As USP_VATCST_Register_RdlcReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As USP_VATCST_Register_RdlcReportRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
