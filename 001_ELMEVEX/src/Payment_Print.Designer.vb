Option Strict Off
Option Explicit On

Namespace ELMEVEX
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("Payment_Print"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Public Class Payment_Print
    Inherits Global.System.Data.DataSet

    Private tableUSP_Payment_Detail_RdlcPrint As USP_Payment_Detail_RdlcPrintDataTable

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
            If (Not (ds.Tables("USP_Payment_Detail_RdlcPrint")) Is Nothing) Then
                MyBase.Tables.Add(New USP_Payment_Detail_RdlcPrintDataTable(ds.Tables("USP_Payment_Detail_RdlcPrint")))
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
    Public ReadOnly Property USP_Payment_Detail_RdlcPrint() As USP_Payment_Detail_RdlcPrintDataTable
        Get
            Return Me.tableUSP_Payment_Detail_RdlcPrint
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

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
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
        Dim cln As Payment_Print = CType(MyBase.Clone, Payment_Print)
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
            If (Not (ds.Tables("USP_Payment_Detail_RdlcPrint")) Is Nothing) Then
                MyBase.Tables.Add(New USP_Payment_Detail_RdlcPrintDataTable(ds.Tables("USP_Payment_Detail_RdlcPrint")))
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
        Me.tableUSP_Payment_Detail_RdlcPrint = CType(MyBase.Tables("USP_Payment_Detail_RdlcPrint"), USP_Payment_Detail_RdlcPrintDataTable)
        If (initTable = True) Then
            If (Not (Me.tableUSP_Payment_Detail_RdlcPrint) Is Nothing) Then
                Me.tableUSP_Payment_Detail_RdlcPrint.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "Payment_Print"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Payment_Print.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUSP_Payment_Detail_RdlcPrint = New USP_Payment_Detail_RdlcPrintDataTable()
        MyBase.Tables.Add(Me.tableUSP_Payment_Detail_RdlcPrint)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeUSP_Payment_Detail_RdlcPrint() As Boolean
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
        Dim ds As Payment_Print = New Payment_Print()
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

    Public Delegate Sub USP_Payment_Detail_RdlcPrintRowChangeEventHandler(ByVal sender As Object, ByVal e As USP_Payment_Detail_RdlcPrintRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class USP_Payment_Detail_RdlcPrintDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnBill_Payment_Detail_Id As Global.System.Data.DataColumn

        Private columnBill_Payment_Id As Global.System.Data.DataColumn

        Private columnPO_Receipt_Id As Global.System.Data.DataColumn

        Private columnPO_Receipt_No As Global.System.Data.DataColumn

        Private columnPO_Rept_No As Global.System.Data.DataColumn

        Private columnBillType As Global.System.Data.DataColumn

        Private columnPO_Receipt_Date As Global.System.Data.DataColumn

        Private columnAmount As Global.System.Data.DataColumn

        Private columnAlready_Paid_Amount As Global.System.Data.DataColumn

        Private columnPay_Now As Global.System.Data.DataColumn

        Private columnBalance_Amount As Global.System.Data.DataColumn

        Private columnColumn12 As Global.System.Data.DataColumn

        Private columnColumn13 As Global.System.Data.DataColumn

        Private columnColumn14 As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "USP_Payment_Detail_RdlcPrint"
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
        Public ReadOnly Property Bill_Payment_Detail_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_Payment_Detail_Id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Bill_Payment_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_Payment_Id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PO_Receipt_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO_Receipt_Id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PO_Receipt_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO_Receipt_No
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PO_Rept_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO_Rept_No
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property BillTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PO_Receipt_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO_Receipt_Date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Already_Paid_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAlready_Paid_Amount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Pay_NowColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPay_Now
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Balance_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBalance_Amount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Column12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColumn12
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Column13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColumn13
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Column14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColumn14
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As USP_Payment_Detail_RdlcPrintRow
            Get
                Return CType(Me.Rows(index), USP_Payment_Detail_RdlcPrintRow)
            End Get
        End Property

        Public Event USP_Payment_Detail_RdlcPrintRowChanging As USP_Payment_Detail_RdlcPrintRowChangeEventHandler

        Public Event USP_Payment_Detail_RdlcPrintRowChanged As USP_Payment_Detail_RdlcPrintRowChangeEventHandler

        Public Event USP_Payment_Detail_RdlcPrintRowDeleting As USP_Payment_Detail_RdlcPrintRowChangeEventHandler

        Public Event USP_Payment_Detail_RdlcPrintRowDeleted As USP_Payment_Detail_RdlcPrintRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddUSP_Payment_Detail_RdlcPrintRow(ByVal row As USP_Payment_Detail_RdlcPrintRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddUSP_Payment_Detail_RdlcPrintRow(ByVal Bill_Payment_Detail_Id As String, ByVal Bill_Payment_Id As String, ByVal PO_Receipt_Id As String, ByVal PO_Receipt_No As String, ByVal PO_Rept_No As String, ByVal BillType As String, ByVal PO_Receipt_Date As String, ByVal Amount As String, ByVal Already_Paid_Amount As String, ByVal Pay_Now As String, ByVal Balance_Amount As String, ByVal Column12 As String, ByVal Column13 As String, ByVal Column14 As String) As USP_Payment_Detail_RdlcPrintRow
            Dim rowUSP_Payment_Detail_RdlcPrintRow As USP_Payment_Detail_RdlcPrintRow = CType(Me.NewRow, USP_Payment_Detail_RdlcPrintRow)
            Dim columnValuesArray() As Object = New Object() {Bill_Payment_Detail_Id, Bill_Payment_Id, PO_Receipt_Id, PO_Receipt_No, PO_Rept_No, BillType, PO_Receipt_Date, Amount, Already_Paid_Amount, Pay_Now, Balance_Amount, Column12, Column13, Column14}
            rowUSP_Payment_Detail_RdlcPrintRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUSP_Payment_Detail_RdlcPrintRow)
            Return rowUSP_Payment_Detail_RdlcPrintRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As USP_Payment_Detail_RdlcPrintDataTable = CType(MyBase.Clone, USP_Payment_Detail_RdlcPrintDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New USP_Payment_Detail_RdlcPrintDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnBill_Payment_Detail_Id = MyBase.Columns("Bill_Payment_Detail_Id")
            Me.columnBill_Payment_Id = MyBase.Columns("Bill_Payment_Id")
            Me.columnPO_Receipt_Id = MyBase.Columns("PO_Receipt_Id")
            Me.columnPO_Receipt_No = MyBase.Columns("PO_Receipt_No")
            Me.columnPO_Rept_No = MyBase.Columns("PO_Rept_No")
            Me.columnBillType = MyBase.Columns("BillType")
            Me.columnPO_Receipt_Date = MyBase.Columns("PO_Receipt_Date")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnAlready_Paid_Amount = MyBase.Columns("Already_Paid_Amount")
            Me.columnPay_Now = MyBase.Columns("Pay_Now")
            Me.columnBalance_Amount = MyBase.Columns("Balance_Amount")
            Me.columnColumn12 = MyBase.Columns("Column12")
            Me.columnColumn13 = MyBase.Columns("Column13")
            Me.columnColumn14 = MyBase.Columns("Column14")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnBill_Payment_Detail_Id = New Global.System.Data.DataColumn("Bill_Payment_Detail_Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_Payment_Detail_Id)
            Me.columnBill_Payment_Id = New Global.System.Data.DataColumn("Bill_Payment_Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_Payment_Id)
            Me.columnPO_Receipt_Id = New Global.System.Data.DataColumn("PO_Receipt_Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO_Receipt_Id)
            Me.columnPO_Receipt_No = New Global.System.Data.DataColumn("PO_Receipt_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO_Receipt_No)
            Me.columnPO_Rept_No = New Global.System.Data.DataColumn("PO_Rept_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO_Rept_No)
            Me.columnBillType = New Global.System.Data.DataColumn("BillType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillType)
            Me.columnPO_Receipt_Date = New Global.System.Data.DataColumn("PO_Receipt_Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO_Receipt_Date)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnAlready_Paid_Amount = New Global.System.Data.DataColumn("Already_Paid_Amount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlready_Paid_Amount)
            Me.columnPay_Now = New Global.System.Data.DataColumn("Pay_Now", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPay_Now)
            Me.columnBalance_Amount = New Global.System.Data.DataColumn("Balance_Amount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalance_Amount)
            Me.columnColumn12 = New Global.System.Data.DataColumn("Column12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColumn12)
            Me.columnColumn13 = New Global.System.Data.DataColumn("Column13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColumn13)
            Me.columnColumn14 = New Global.System.Data.DataColumn("Column14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColumn14)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewUSP_Payment_Detail_RdlcPrintRow() As USP_Payment_Detail_RdlcPrintRow
            Return CType(Me.NewRow, USP_Payment_Detail_RdlcPrintRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New USP_Payment_Detail_RdlcPrintRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(USP_Payment_Detail_RdlcPrintRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent USP_Payment_Detail_RdlcPrintRowChanged(Me, New USP_Payment_Detail_RdlcPrintRowChangeEvent(CType(e.Row, USP_Payment_Detail_RdlcPrintRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent USP_Payment_Detail_RdlcPrintRowChanging(Me, New USP_Payment_Detail_RdlcPrintRowChangeEvent(CType(e.Row, USP_Payment_Detail_RdlcPrintRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent USP_Payment_Detail_RdlcPrintRowDeleted(Me, New USP_Payment_Detail_RdlcPrintRowChangeEvent(CType(e.Row, USP_Payment_Detail_RdlcPrintRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent USP_Payment_Detail_RdlcPrintRowDeleting(Me, New USP_Payment_Detail_RdlcPrintRowChangeEvent(CType(e.Row, USP_Payment_Detail_RdlcPrintRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveUSP_Payment_Detail_RdlcPrintRow(ByVal row As USP_Payment_Detail_RdlcPrintRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Payment_Print = New Payment_Print()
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
            attribute2.FixedValue = "USP_Payment_Detail_RdlcPrintDataTable"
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
    Public Class USP_Payment_Detail_RdlcPrintRow
        Inherits Global.System.Data.DataRow

        Private tableUSP_Payment_Detail_RdlcPrint As USP_Payment_Detail_RdlcPrintDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUSP_Payment_Detail_RdlcPrint = CType(Me.Table, USP_Payment_Detail_RdlcPrintDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Bill_Payment_Detail_Id() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.Bill_Payment_Detail_IdColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bill_Payment_Detail_Id' in table 'USP_Payment_Detail_RdlcPrint'" & _
                            " is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.Bill_Payment_Detail_IdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Bill_Payment_Id() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.Bill_Payment_IdColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bill_Payment_Id' in table 'USP_Payment_Detail_RdlcPrint' is" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.Bill_Payment_IdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PO_Receipt_Id() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_IdColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PO_Receipt_Id' in table 'USP_Payment_Detail_RdlcPrint' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_IdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PO_Receipt_No() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_NoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PO_Receipt_No' in table 'USP_Payment_Detail_RdlcPrint' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_NoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PO_Rept_No() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Rept_NoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PO_Rept_No' in table 'USP_Payment_Detail_RdlcPrint' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Rept_NoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BillType() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.BillTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillType' in table 'USP_Payment_Detail_RdlcPrint' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.BillTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PO_Receipt_Date() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_DateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PO_Receipt_Date' in table 'USP_Payment_Detail_RdlcPrint' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_DateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Amount() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.AmountColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'USP_Payment_Detail_RdlcPrint' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.AmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Already_Paid_Amount() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.Already_Paid_AmountColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Already_Paid_Amount' in table 'USP_Payment_Detail_RdlcPrint'" & _
                            " is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.Already_Paid_AmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Pay_Now() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.Pay_NowColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pay_Now' in table 'USP_Payment_Detail_RdlcPrint' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.Pay_NowColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Balance_Amount() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.Balance_AmountColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Balance_Amount' in table 'USP_Payment_Detail_RdlcPrint' is DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.Balance_AmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Column12() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.Column12Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Column12' in table 'USP_Payment_Detail_RdlcPrint' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.Column12Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Column13() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.Column13Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Column13' in table 'USP_Payment_Detail_RdlcPrint' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.Column13Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Column14() As String
            Get
                Try
                    Return CType(Me(Me.tableUSP_Payment_Detail_RdlcPrint.Column14Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Column14' in table 'USP_Payment_Detail_RdlcPrint' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableUSP_Payment_Detail_RdlcPrint.Column14Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBill_Payment_Detail_IdNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.Bill_Payment_Detail_IdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBill_Payment_Detail_IdNull()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.Bill_Payment_Detail_IdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBill_Payment_IdNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.Bill_Payment_IdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBill_Payment_IdNull()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.Bill_Payment_IdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPO_Receipt_IdNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_IdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPO_Receipt_IdNull()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_IdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPO_Receipt_NoNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_NoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPO_Receipt_NoNull()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_NoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPO_Rept_NoNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Rept_NoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPO_Rept_NoNull()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Rept_NoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBillTypeNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.BillTypeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBillTypeNull()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.BillTypeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPO_Receipt_DateNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_DateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPO_Receipt_DateNull()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.PO_Receipt_DateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.AmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAmountNull()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.AmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlready_Paid_AmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.Already_Paid_AmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlready_Paid_AmountNull()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.Already_Paid_AmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPay_NowNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.Pay_NowColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPay_NowNull()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.Pay_NowColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBalance_AmountNull() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.Balance_AmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBalance_AmountNull()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.Balance_AmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsColumn12Null() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.Column12Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetColumn12Null()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.Column12Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsColumn13Null() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.Column13Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetColumn13Null()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.Column13Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsColumn14Null() As Boolean
            Return Me.IsNull(Me.tableUSP_Payment_Detail_RdlcPrint.Column14Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetColumn14Null()
            Me(Me.tableUSP_Payment_Detail_RdlcPrint.Column14Column) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class USP_Payment_Detail_RdlcPrintRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As USP_Payment_Detail_RdlcPrintRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As USP_Payment_Detail_RdlcPrintRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As USP_Payment_Detail_RdlcPrintRow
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
