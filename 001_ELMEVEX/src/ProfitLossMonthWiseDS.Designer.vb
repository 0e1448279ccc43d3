Option Strict Off
Option Explicit On

Namespace ELMEVEX
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ProfitLossMonthWiseDS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class ProfitLossMonthWiseDS
    Inherits Global.System.Data.DataSet
    
    Private tableUSP_MonthWise_ProfitLoss_Report As USP_MonthWise_ProfitLoss_ReportDataTable
    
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
            If (Not (ds.Tables("USP_MonthWise_ProfitLoss_Report")) Is Nothing) Then
                MyBase.Tables.Add(New USP_MonthWise_ProfitLoss_ReportDataTable(ds.Tables("USP_MonthWise_ProfitLoss_Report")))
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
    Public ReadOnly Property USP_MonthWise_ProfitLoss_Report() As USP_MonthWise_ProfitLoss_ReportDataTable
        Get
            Return Me.tableUSP_MonthWise_ProfitLoss_Report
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
        Dim cln As ProfitLossMonthWiseDS = CType(MyBase.Clone,ProfitLossMonthWiseDS)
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
            If (Not (ds.Tables("USP_MonthWise_ProfitLoss_Report")) Is Nothing) Then
                MyBase.Tables.Add(New USP_MonthWise_ProfitLoss_ReportDataTable(ds.Tables("USP_MonthWise_ProfitLoss_Report")))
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
        Me.tableUSP_MonthWise_ProfitLoss_Report = CType(MyBase.Tables("USP_MonthWise_ProfitLoss_Report"),USP_MonthWise_ProfitLoss_ReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUSP_MonthWise_ProfitLoss_Report) Is Nothing) Then
                Me.tableUSP_MonthWise_ProfitLoss_Report.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "ProfitLossMonthWiseDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ProfitLossMonthWiseDS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUSP_MonthWise_ProfitLoss_Report = New USP_MonthWise_ProfitLoss_ReportDataTable()
        MyBase.Tables.Add(Me.tableUSP_MonthWise_ProfitLoss_Report)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUSP_MonthWise_ProfitLoss_Report() As Boolean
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
        Dim ds As ProfitLossMonthWiseDS = New ProfitLossMonthWiseDS()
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
    
    Public Delegate Sub USP_MonthWise_ProfitLoss_ReportRowChangeEventHandler(ByVal sender As Object, ByVal e As USP_MonthWise_ProfitLoss_ReportRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class USP_MonthWise_ProfitLoss_ReportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCustomer_Name As Global.System.Data.DataColumn
        
        Private columnJanS As Global.System.Data.DataColumn
        
        Private columnJanP As Global.System.Data.DataColumn
        
        Private columnFebS As Global.System.Data.DataColumn
        
        Private columnFebP As Global.System.Data.DataColumn
        
        Private columnMarchS As Global.System.Data.DataColumn
        
        Private columnMarchP As Global.System.Data.DataColumn
        
        Private columnAprilS As Global.System.Data.DataColumn
        
        Private columnAprilP As Global.System.Data.DataColumn
        
        Private columnMayS As Global.System.Data.DataColumn
        
        Private columnMayP As Global.System.Data.DataColumn
        
        Private columnJuneS As Global.System.Data.DataColumn
        
        Private columnJuneP As Global.System.Data.DataColumn
        
        Private columnJulyS As Global.System.Data.DataColumn
        
        Private columnJulyP As Global.System.Data.DataColumn
        
        Private columnAugestS As Global.System.Data.DataColumn
        
        Private columnAugestP As Global.System.Data.DataColumn
        
        Private columnSeptS As Global.System.Data.DataColumn
        
        Private columnSeptP As Global.System.Data.DataColumn
        
        Private columnOctS As Global.System.Data.DataColumn
        
        Private columnOctP As Global.System.Data.DataColumn
        
        Private columnNovS As Global.System.Data.DataColumn
        
        Private columnNovP As Global.System.Data.DataColumn
        
        Private columnDecS As Global.System.Data.DataColumn
        
        Private columnDecP As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "USP_MonthWise_ProfitLoss_Report"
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
        Public ReadOnly Property Customer_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JanSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJanS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JanPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJanP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FebSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFebS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FebPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFebP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MarchSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMarchS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MarchPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMarchP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AprilSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAprilS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AprilPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAprilP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaySColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMayS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MayPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMayP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JuneSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJuneS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JunePColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJuneP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JulySColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJulyS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JulyPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJulyP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AugestSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAugestS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AugestPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAugestP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeptSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeptS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeptPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeptP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OctSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOctS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OctPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOctP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NovSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNovS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NovPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNovP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DecSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDecS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DecPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDecP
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As USP_MonthWise_ProfitLoss_ReportRow
            Get
                Return CType(Me.Rows(index),USP_MonthWise_ProfitLoss_ReportRow)
            End Get
        End Property
        
        Public Event USP_MonthWise_ProfitLoss_ReportRowChanging As USP_MonthWise_ProfitLoss_ReportRowChangeEventHandler
        
        Public Event USP_MonthWise_ProfitLoss_ReportRowChanged As USP_MonthWise_ProfitLoss_ReportRowChangeEventHandler
        
        Public Event USP_MonthWise_ProfitLoss_ReportRowDeleting As USP_MonthWise_ProfitLoss_ReportRowChangeEventHandler
        
        Public Event USP_MonthWise_ProfitLoss_ReportRowDeleted As USP_MonthWise_ProfitLoss_ReportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUSP_MonthWise_ProfitLoss_ReportRow(ByVal row As USP_MonthWise_ProfitLoss_ReportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUSP_MonthWise_ProfitLoss_ReportRow( _
                    ByVal Customer_Name As String,  _
                    ByVal JanS As Decimal,  _
                    ByVal JanP As Decimal,  _
                    ByVal FebS As Decimal,  _
                    ByVal FebP As Decimal,  _
                    ByVal MarchS As Decimal,  _
                    ByVal MarchP As Decimal,  _
                    ByVal AprilS As Decimal,  _
                    ByVal AprilP As Decimal,  _
                    ByVal MayS As Decimal,  _
                    ByVal MayP As Decimal,  _
                    ByVal JuneS As Decimal,  _
                    ByVal JuneP As Decimal,  _
                    ByVal JulyS As Decimal,  _
                    ByVal JulyP As Decimal,  _
                    ByVal AugestS As Decimal,  _
                    ByVal AugestP As Decimal,  _
                    ByVal SeptS As Decimal,  _
                    ByVal SeptP As Decimal,  _
                    ByVal OctS As Decimal,  _
                    ByVal OctP As Decimal,  _
                    ByVal NovS As Decimal,  _
                    ByVal NovP As Decimal,  _
                    ByVal DecS As Decimal,  _
                    ByVal DecP As Decimal) As USP_MonthWise_ProfitLoss_ReportRow
            Dim rowUSP_MonthWise_ProfitLoss_ReportRow As USP_MonthWise_ProfitLoss_ReportRow = CType(Me.NewRow,USP_MonthWise_ProfitLoss_ReportRow)
            Dim columnValuesArray() As Object = New Object() {Customer_Name, JanS, JanP, FebS, FebP, MarchS, MarchP, AprilS, AprilP, MayS, MayP, JuneS, JuneP, JulyS, JulyP, AugestS, AugestP, SeptS, SeptP, OctS, OctP, NovS, NovP, DecS, DecP}
            rowUSP_MonthWise_ProfitLoss_ReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUSP_MonthWise_ProfitLoss_ReportRow)
            Return rowUSP_MonthWise_ProfitLoss_ReportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As USP_MonthWise_ProfitLoss_ReportDataTable = CType(MyBase.Clone,USP_MonthWise_ProfitLoss_ReportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New USP_MonthWise_ProfitLoss_ReportDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCustomer_Name = MyBase.Columns("Customer_Name")
            Me.columnJanS = MyBase.Columns("JanS")
            Me.columnJanP = MyBase.Columns("JanP")
            Me.columnFebS = MyBase.Columns("FebS")
            Me.columnFebP = MyBase.Columns("FebP")
            Me.columnMarchS = MyBase.Columns("MarchS")
            Me.columnMarchP = MyBase.Columns("MarchP")
            Me.columnAprilS = MyBase.Columns("AprilS")
            Me.columnAprilP = MyBase.Columns("AprilP")
            Me.columnMayS = MyBase.Columns("MayS")
            Me.columnMayP = MyBase.Columns("MayP")
            Me.columnJuneS = MyBase.Columns("JuneS")
            Me.columnJuneP = MyBase.Columns("JuneP")
            Me.columnJulyS = MyBase.Columns("JulyS")
            Me.columnJulyP = MyBase.Columns("JulyP")
            Me.columnAugestS = MyBase.Columns("AugestS")
            Me.columnAugestP = MyBase.Columns("AugestP")
            Me.columnSeptS = MyBase.Columns("SeptS")
            Me.columnSeptP = MyBase.Columns("SeptP")
            Me.columnOctS = MyBase.Columns("OctS")
            Me.columnOctP = MyBase.Columns("OctP")
            Me.columnNovS = MyBase.Columns("NovS")
            Me.columnNovP = MyBase.Columns("NovP")
            Me.columnDecS = MyBase.Columns("DecS")
            Me.columnDecP = MyBase.Columns("DecP")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCustomer_Name = New Global.System.Data.DataColumn("Customer_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_Name)
            Me.columnJanS = New Global.System.Data.DataColumn("JanS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanS)
            Me.columnJanP = New Global.System.Data.DataColumn("JanP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanP)
            Me.columnFebS = New Global.System.Data.DataColumn("FebS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebS)
            Me.columnFebP = New Global.System.Data.DataColumn("FebP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebP)
            Me.columnMarchS = New Global.System.Data.DataColumn("MarchS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarchS)
            Me.columnMarchP = New Global.System.Data.DataColumn("MarchP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarchP)
            Me.columnAprilS = New Global.System.Data.DataColumn("AprilS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprilS)
            Me.columnAprilP = New Global.System.Data.DataColumn("AprilP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprilP)
            Me.columnMayS = New Global.System.Data.DataColumn("MayS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayS)
            Me.columnMayP = New Global.System.Data.DataColumn("MayP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayP)
            Me.columnJuneS = New Global.System.Data.DataColumn("JuneS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJuneS)
            Me.columnJuneP = New Global.System.Data.DataColumn("JuneP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJuneP)
            Me.columnJulyS = New Global.System.Data.DataColumn("JulyS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulyS)
            Me.columnJulyP = New Global.System.Data.DataColumn("JulyP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulyP)
            Me.columnAugestS = New Global.System.Data.DataColumn("AugestS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugestS)
            Me.columnAugestP = New Global.System.Data.DataColumn("AugestP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugestP)
            Me.columnSeptS = New Global.System.Data.DataColumn("SeptS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeptS)
            Me.columnSeptP = New Global.System.Data.DataColumn("SeptP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeptP)
            Me.columnOctS = New Global.System.Data.DataColumn("OctS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctS)
            Me.columnOctP = New Global.System.Data.DataColumn("OctP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctP)
            Me.columnNovS = New Global.System.Data.DataColumn("NovS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovS)
            Me.columnNovP = New Global.System.Data.DataColumn("NovP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovP)
            Me.columnDecS = New Global.System.Data.DataColumn("DecS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecS)
            Me.columnDecP = New Global.System.Data.DataColumn("DecP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecP)
            Me.columnCustomer_Name.AllowDBNull = false
            Me.columnCustomer_Name.MaxLength = 50
            Me.columnJanS.ReadOnly = true
            Me.columnJanP.ReadOnly = true
            Me.columnFebS.ReadOnly = true
            Me.columnFebP.ReadOnly = true
            Me.columnMarchS.ReadOnly = true
            Me.columnMarchP.ReadOnly = true
            Me.columnAprilS.ReadOnly = true
            Me.columnAprilP.ReadOnly = true
            Me.columnMayS.ReadOnly = true
            Me.columnMayP.ReadOnly = true
            Me.columnJuneS.ReadOnly = true
            Me.columnJuneP.ReadOnly = true
            Me.columnJulyS.ReadOnly = true
            Me.columnJulyP.ReadOnly = true
            Me.columnAugestS.ReadOnly = true
            Me.columnAugestP.ReadOnly = true
            Me.columnSeptS.ReadOnly = true
            Me.columnSeptP.ReadOnly = true
            Me.columnOctS.ReadOnly = true
            Me.columnOctP.ReadOnly = true
            Me.columnNovS.ReadOnly = true
            Me.columnNovP.ReadOnly = true
            Me.columnDecS.ReadOnly = true
            Me.columnDecP.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUSP_MonthWise_ProfitLoss_ReportRow() As USP_MonthWise_ProfitLoss_ReportRow
            Return CType(Me.NewRow,USP_MonthWise_ProfitLoss_ReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New USP_MonthWise_ProfitLoss_ReportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(USP_MonthWise_ProfitLoss_ReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.USP_MonthWise_ProfitLoss_ReportRowChangedEvent) Is Nothing) Then
                RaiseEvent USP_MonthWise_ProfitLoss_ReportRowChanged(Me, New USP_MonthWise_ProfitLoss_ReportRowChangeEvent(CType(e.Row,USP_MonthWise_ProfitLoss_ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.USP_MonthWise_ProfitLoss_ReportRowChangingEvent) Is Nothing) Then
                RaiseEvent USP_MonthWise_ProfitLoss_ReportRowChanging(Me, New USP_MonthWise_ProfitLoss_ReportRowChangeEvent(CType(e.Row,USP_MonthWise_ProfitLoss_ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.USP_MonthWise_ProfitLoss_ReportRowDeletedEvent) Is Nothing) Then
                RaiseEvent USP_MonthWise_ProfitLoss_ReportRowDeleted(Me, New USP_MonthWise_ProfitLoss_ReportRowChangeEvent(CType(e.Row,USP_MonthWise_ProfitLoss_ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.USP_MonthWise_ProfitLoss_ReportRowDeletingEvent) Is Nothing) Then
                RaiseEvent USP_MonthWise_ProfitLoss_ReportRowDeleting(Me, New USP_MonthWise_ProfitLoss_ReportRowChangeEvent(CType(e.Row,USP_MonthWise_ProfitLoss_ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUSP_MonthWise_ProfitLoss_ReportRow(ByVal row As USP_MonthWise_ProfitLoss_ReportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ProfitLossMonthWiseDS = New ProfitLossMonthWiseDS()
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
            attribute2.FixedValue = "USP_MonthWise_ProfitLoss_ReportDataTable"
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
    Partial Public Class USP_MonthWise_ProfitLoss_ReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableUSP_MonthWise_ProfitLoss_Report As USP_MonthWise_ProfitLoss_ReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUSP_MonthWise_ProfitLoss_Report = CType(Me.Table,USP_MonthWise_ProfitLoss_ReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_Name() As String
            Get
                Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.Customer_NameColumn),String)
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.Customer_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JanS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JanSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JanS' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JanSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JanP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JanPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JanP' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JanPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FebS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.FebSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FebS' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.FebSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FebP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.FebPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FebP' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.FebPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MarchS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MarchSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MarchS' in table 'USP_MonthWise_ProfitLoss_Report' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MarchSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MarchP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MarchPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MarchP' in table 'USP_MonthWise_ProfitLoss_Report' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MarchPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AprilS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AprilSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AprilS' in table 'USP_MonthWise_ProfitLoss_Report' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AprilSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AprilP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AprilPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AprilP' in table 'USP_MonthWise_ProfitLoss_Report' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AprilPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MayS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MaySColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MayS' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MaySColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MayP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MayPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MayP' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MayPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JuneS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JuneSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JuneS' in table 'USP_MonthWise_ProfitLoss_Report' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JuneSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JuneP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JunePColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JuneP' in table 'USP_MonthWise_ProfitLoss_Report' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JunePColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JulyS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JulySColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JulyS' in table 'USP_MonthWise_ProfitLoss_Report' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JulySColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JulyP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JulyPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JulyP' in table 'USP_MonthWise_ProfitLoss_Report' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JulyPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AugestS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AugestSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AugestS' in table 'USP_MonthWise_ProfitLoss_Report' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AugestSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AugestP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AugestPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AugestP' in table 'USP_MonthWise_ProfitLoss_Report' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AugestPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SeptS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.SeptSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SeptS' in table 'USP_MonthWise_ProfitLoss_Report' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.SeptSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SeptP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.SeptPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SeptP' in table 'USP_MonthWise_ProfitLoss_Report' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.SeptPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OctS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.OctSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OctS' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.OctSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OctP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.OctPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OctP' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.OctPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NovS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.NovSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NovS' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.NovSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NovP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.NovPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NovP' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.NovPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DecS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.DecSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DecS' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.DecSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DecP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_MonthWise_ProfitLoss_Report.DecPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DecP' in table 'USP_MonthWise_ProfitLoss_Report' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_MonthWise_ProfitLoss_Report.DecPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJanSNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.JanSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJanSNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JanSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJanPNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.JanPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJanPNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JanPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFebSNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.FebSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFebSNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.FebSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFebPNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.FebPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFebPNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.FebPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMarchSNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.MarchSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMarchSNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MarchSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMarchPNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.MarchPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMarchPNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MarchPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAprilSNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.AprilSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAprilSNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AprilSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAprilPNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.AprilPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAprilPNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AprilPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaySNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.MaySColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaySNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MaySColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMayPNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.MayPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMayPNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.MayPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJuneSNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.JuneSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJuneSNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JuneSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJunePNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.JunePColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJunePNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JunePColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJulySNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.JulySColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJulySNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JulySColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJulyPNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.JulyPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJulyPNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.JulyPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAugestSNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.AugestSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAugestSNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AugestSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAugestPNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.AugestPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAugestPNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.AugestPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSeptSNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.SeptSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSeptSNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.SeptSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSeptPNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.SeptPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSeptPNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.SeptPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOctSNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.OctSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOctSNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.OctSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOctPNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.OctPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOctPNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.OctPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNovSNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.NovSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNovSNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.NovSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNovPNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.NovPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNovPNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.NovPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDecSNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.DecSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDecSNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.DecSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDecPNull() As Boolean
            Return Me.IsNull(Me.tableUSP_MonthWise_ProfitLoss_Report.DecPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDecPNull()
            Me(Me.tableUSP_MonthWise_ProfitLoss_Report.DecPColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_MonthWise_ProfitLoss_ReportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As USP_MonthWise_ProfitLoss_ReportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As USP_MonthWise_ProfitLoss_ReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As USP_MonthWise_ProfitLoss_ReportRow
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
