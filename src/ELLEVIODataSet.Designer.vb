Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ELLEVIODataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class ELLEVIODataSet
    Inherits Global.System.Data.DataSet
    
    Private tableBalances As BalancesDataTable
    
    Private tableCOA As COADataTable
    
    Private tableCustomers_Details As Customers_DetailsDataTable
    
    Private tableFiscalYears As FiscalYearsDataTable
    
    Private tableGE As GEDataTable
    
    Private tableGL As GLDataTable
    
    Private tableHelp_Index As Help_IndexDataTable
    
    Private tableInitialSettings As InitialSettingsDataTable
    
    Private tableJE_Entries As JE_EntriesDataTable
    
    Private tableMovements As MovementsDataTable
    
    Private tableProfile As ProfileDataTable
    
    Private tableRC As RCDataTable
    
    Private tableRC_Details As RC_DetailsDataTable
    
    Private tableSettings As SettingsDataTable
    
    Private tableSI As SIDataTable
    
    Private tableSI_Details As SI_DetailsDataTable
    
    Private tableSO As SODataTable
    
    Private tableSO_Details As SO_DetailsDataTable
    
    Private tableTimePeriod As TimePeriodDataTable
    
    Private tableTransactions As TransactionsDataTable
    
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
            If (Not (ds.Tables("Balances")) Is Nothing) Then
                MyBase.Tables.Add(New BalancesDataTable(ds.Tables("Balances")))
            End If
            If (Not (ds.Tables("COA")) Is Nothing) Then
                MyBase.Tables.Add(New COADataTable(ds.Tables("COA")))
            End If
            If (Not (ds.Tables("Customers_Details")) Is Nothing) Then
                MyBase.Tables.Add(New Customers_DetailsDataTable(ds.Tables("Customers_Details")))
            End If
            If (Not (ds.Tables("FiscalYears")) Is Nothing) Then
                MyBase.Tables.Add(New FiscalYearsDataTable(ds.Tables("FiscalYears")))
            End If
            If (Not (ds.Tables("GE")) Is Nothing) Then
                MyBase.Tables.Add(New GEDataTable(ds.Tables("GE")))
            End If
            If (Not (ds.Tables("GL")) Is Nothing) Then
                MyBase.Tables.Add(New GLDataTable(ds.Tables("GL")))
            End If
            If (Not (ds.Tables("Help_Index")) Is Nothing) Then
                MyBase.Tables.Add(New Help_IndexDataTable(ds.Tables("Help_Index")))
            End If
            If (Not (ds.Tables("InitialSettings")) Is Nothing) Then
                MyBase.Tables.Add(New InitialSettingsDataTable(ds.Tables("InitialSettings")))
            End If
            If (Not (ds.Tables("JE_Entries")) Is Nothing) Then
                MyBase.Tables.Add(New JE_EntriesDataTable(ds.Tables("JE_Entries")))
            End If
            If (Not (ds.Tables("Movements")) Is Nothing) Then
                MyBase.Tables.Add(New MovementsDataTable(ds.Tables("Movements")))
            End If
            If (Not (ds.Tables("Profile")) Is Nothing) Then
                MyBase.Tables.Add(New ProfileDataTable(ds.Tables("Profile")))
            End If
            If (Not (ds.Tables("RC")) Is Nothing) Then
                MyBase.Tables.Add(New RCDataTable(ds.Tables("RC")))
            End If
            If (Not (ds.Tables("RC_Details")) Is Nothing) Then
                MyBase.Tables.Add(New RC_DetailsDataTable(ds.Tables("RC_Details")))
            End If
            If (Not (ds.Tables("Settings")) Is Nothing) Then
                MyBase.Tables.Add(New SettingsDataTable(ds.Tables("Settings")))
            End If
            If (Not (ds.Tables("SI")) Is Nothing) Then
                MyBase.Tables.Add(New SIDataTable(ds.Tables("SI")))
            End If
            If (Not (ds.Tables("SI_Details")) Is Nothing) Then
                MyBase.Tables.Add(New SI_DetailsDataTable(ds.Tables("SI_Details")))
            End If
            If (Not (ds.Tables("SO")) Is Nothing) Then
                MyBase.Tables.Add(New SODataTable(ds.Tables("SO")))
            End If
            If (Not (ds.Tables("SO_Details")) Is Nothing) Then
                MyBase.Tables.Add(New SO_DetailsDataTable(ds.Tables("SO_Details")))
            End If
            If (Not (ds.Tables("TimePeriod")) Is Nothing) Then
                MyBase.Tables.Add(New TimePeriodDataTable(ds.Tables("TimePeriod")))
            End If
            If (Not (ds.Tables("Transactions")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionsDataTable(ds.Tables("Transactions")))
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
    Public ReadOnly Property Balances() As BalancesDataTable
        Get
            Return Me.tableBalances
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property COA() As COADataTable
        Get
            Return Me.tableCOA
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Customers_Details() As Customers_DetailsDataTable
        Get
            Return Me.tableCustomers_Details
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FiscalYears() As FiscalYearsDataTable
        Get
            Return Me.tableFiscalYears
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GE() As GEDataTable
        Get
            Return Me.tableGE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GL() As GLDataTable
        Get
            Return Me.tableGL
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Help_Index() As Help_IndexDataTable
        Get
            Return Me.tableHelp_Index
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InitialSettings() As InitialSettingsDataTable
        Get
            Return Me.tableInitialSettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property JE_Entries() As JE_EntriesDataTable
        Get
            Return Me.tableJE_Entries
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Movements() As MovementsDataTable
        Get
            Return Me.tableMovements
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Profile() As ProfileDataTable
        Get
            Return Me.tableProfile
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RC() As RCDataTable
        Get
            Return Me.tableRC
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RC_Details() As RC_DetailsDataTable
        Get
            Return Me.tableRC_Details
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Settings() As SettingsDataTable
        Get
            Return Me.tableSettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SI() As SIDataTable
        Get
            Return Me.tableSI
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SI_Details() As SI_DetailsDataTable
        Get
            Return Me.tableSI_Details
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SO() As SODataTable
        Get
            Return Me.tableSO
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SO_Details() As SO_DetailsDataTable
        Get
            Return Me.tableSO_Details
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TimePeriod() As TimePeriodDataTable
        Get
            Return Me.tableTimePeriod
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Transactions() As TransactionsDataTable
        Get
            Return Me.tableTransactions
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
        Dim cln As ELLEVIODataSet = CType(MyBase.Clone,ELLEVIODataSet)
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
            If (Not (ds.Tables("Balances")) Is Nothing) Then
                MyBase.Tables.Add(New BalancesDataTable(ds.Tables("Balances")))
            End If
            If (Not (ds.Tables("COA")) Is Nothing) Then
                MyBase.Tables.Add(New COADataTable(ds.Tables("COA")))
            End If
            If (Not (ds.Tables("Customers_Details")) Is Nothing) Then
                MyBase.Tables.Add(New Customers_DetailsDataTable(ds.Tables("Customers_Details")))
            End If
            If (Not (ds.Tables("FiscalYears")) Is Nothing) Then
                MyBase.Tables.Add(New FiscalYearsDataTable(ds.Tables("FiscalYears")))
            End If
            If (Not (ds.Tables("GE")) Is Nothing) Then
                MyBase.Tables.Add(New GEDataTable(ds.Tables("GE")))
            End If
            If (Not (ds.Tables("GL")) Is Nothing) Then
                MyBase.Tables.Add(New GLDataTable(ds.Tables("GL")))
            End If
            If (Not (ds.Tables("Help_Index")) Is Nothing) Then
                MyBase.Tables.Add(New Help_IndexDataTable(ds.Tables("Help_Index")))
            End If
            If (Not (ds.Tables("InitialSettings")) Is Nothing) Then
                MyBase.Tables.Add(New InitialSettingsDataTable(ds.Tables("InitialSettings")))
            End If
            If (Not (ds.Tables("JE_Entries")) Is Nothing) Then
                MyBase.Tables.Add(New JE_EntriesDataTable(ds.Tables("JE_Entries")))
            End If
            If (Not (ds.Tables("Movements")) Is Nothing) Then
                MyBase.Tables.Add(New MovementsDataTable(ds.Tables("Movements")))
            End If
            If (Not (ds.Tables("Profile")) Is Nothing) Then
                MyBase.Tables.Add(New ProfileDataTable(ds.Tables("Profile")))
            End If
            If (Not (ds.Tables("RC")) Is Nothing) Then
                MyBase.Tables.Add(New RCDataTable(ds.Tables("RC")))
            End If
            If (Not (ds.Tables("RC_Details")) Is Nothing) Then
                MyBase.Tables.Add(New RC_DetailsDataTable(ds.Tables("RC_Details")))
            End If
            If (Not (ds.Tables("Settings")) Is Nothing) Then
                MyBase.Tables.Add(New SettingsDataTable(ds.Tables("Settings")))
            End If
            If (Not (ds.Tables("SI")) Is Nothing) Then
                MyBase.Tables.Add(New SIDataTable(ds.Tables("SI")))
            End If
            If (Not (ds.Tables("SI_Details")) Is Nothing) Then
                MyBase.Tables.Add(New SI_DetailsDataTable(ds.Tables("SI_Details")))
            End If
            If (Not (ds.Tables("SO")) Is Nothing) Then
                MyBase.Tables.Add(New SODataTable(ds.Tables("SO")))
            End If
            If (Not (ds.Tables("SO_Details")) Is Nothing) Then
                MyBase.Tables.Add(New SO_DetailsDataTable(ds.Tables("SO_Details")))
            End If
            If (Not (ds.Tables("TimePeriod")) Is Nothing) Then
                MyBase.Tables.Add(New TimePeriodDataTable(ds.Tables("TimePeriod")))
            End If
            If (Not (ds.Tables("Transactions")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionsDataTable(ds.Tables("Transactions")))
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
        Me.tableBalances = CType(MyBase.Tables("Balances"),BalancesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBalances) Is Nothing) Then
                Me.tableBalances.InitVars
            End If
        End If
        Me.tableCOA = CType(MyBase.Tables("COA"),COADataTable)
        If (initTable = true) Then
            If (Not (Me.tableCOA) Is Nothing) Then
                Me.tableCOA.InitVars
            End If
        End If
        Me.tableCustomers_Details = CType(MyBase.Tables("Customers_Details"),Customers_DetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCustomers_Details) Is Nothing) Then
                Me.tableCustomers_Details.InitVars
            End If
        End If
        Me.tableFiscalYears = CType(MyBase.Tables("FiscalYears"),FiscalYearsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFiscalYears) Is Nothing) Then
                Me.tableFiscalYears.InitVars
            End If
        End If
        Me.tableGE = CType(MyBase.Tables("GE"),GEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGE) Is Nothing) Then
                Me.tableGE.InitVars
            End If
        End If
        Me.tableGL = CType(MyBase.Tables("GL"),GLDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGL) Is Nothing) Then
                Me.tableGL.InitVars
            End If
        End If
        Me.tableHelp_Index = CType(MyBase.Tables("Help_Index"),Help_IndexDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHelp_Index) Is Nothing) Then
                Me.tableHelp_Index.InitVars
            End If
        End If
        Me.tableInitialSettings = CType(MyBase.Tables("InitialSettings"),InitialSettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInitialSettings) Is Nothing) Then
                Me.tableInitialSettings.InitVars
            End If
        End If
        Me.tableJE_Entries = CType(MyBase.Tables("JE_Entries"),JE_EntriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJE_Entries) Is Nothing) Then
                Me.tableJE_Entries.InitVars
            End If
        End If
        Me.tableMovements = CType(MyBase.Tables("Movements"),MovementsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMovements) Is Nothing) Then
                Me.tableMovements.InitVars
            End If
        End If
        Me.tableProfile = CType(MyBase.Tables("Profile"),ProfileDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProfile) Is Nothing) Then
                Me.tableProfile.InitVars
            End If
        End If
        Me.tableRC = CType(MyBase.Tables("RC"),RCDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRC) Is Nothing) Then
                Me.tableRC.InitVars
            End If
        End If
        Me.tableRC_Details = CType(MyBase.Tables("RC_Details"),RC_DetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRC_Details) Is Nothing) Then
                Me.tableRC_Details.InitVars
            End If
        End If
        Me.tableSettings = CType(MyBase.Tables("Settings"),SettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSettings) Is Nothing) Then
                Me.tableSettings.InitVars
            End If
        End If
        Me.tableSI = CType(MyBase.Tables("SI"),SIDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSI) Is Nothing) Then
                Me.tableSI.InitVars
            End If
        End If
        Me.tableSI_Details = CType(MyBase.Tables("SI_Details"),SI_DetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSI_Details) Is Nothing) Then
                Me.tableSI_Details.InitVars
            End If
        End If
        Me.tableSO = CType(MyBase.Tables("SO"),SODataTable)
        If (initTable = true) Then
            If (Not (Me.tableSO) Is Nothing) Then
                Me.tableSO.InitVars
            End If
        End If
        Me.tableSO_Details = CType(MyBase.Tables("SO_Details"),SO_DetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSO_Details) Is Nothing) Then
                Me.tableSO_Details.InitVars
            End If
        End If
        Me.tableTimePeriod = CType(MyBase.Tables("TimePeriod"),TimePeriodDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTimePeriod) Is Nothing) Then
                Me.tableTimePeriod.InitVars
            End If
        End If
        Me.tableTransactions = CType(MyBase.Tables("Transactions"),TransactionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTransactions) Is Nothing) Then
                Me.tableTransactions.InitVars
            End If
        End If
    End Sub
    
End Class
