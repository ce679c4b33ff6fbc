Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsReportData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsReportData
    Inherits Global.System.Data.DataSet
    
    Private tableVehicleInOut As VehicleInOutDataTable
    
    Private tableHeaderData As HeaderDataDataTable
    
    Private tableProductivity As ProductivityDataTable
    
    Private tableJobDetails As JobDetailsDataTable
    
    Private tableJobTasks As JobTasksDataTable
    
    Private tableStaffPerformance As StaffPerformanceDataTable
    
    Private tableProductivitySummary As ProductivitySummaryDataTable
    
    Private tableJobnotes As JobnotesDataTable
    
    Private tableTimeLogAttendance As TimeLogAttendanceDataTable
    
    Private tableTimeLogTasks As TimeLogTasksDataTable
    
    Private tableJobCosts As JobCostsDataTable
    
    Private tableJobProfits As JobProfitsDataTable
    
    Private tableJobsByDebtor As JobsByDebtorDataTable
    
    Private tableRecordedEfficiency As RecordedEfficiencyDataTable
    
    Private tableProfitByDebtor As ProfitByDebtorDataTable
    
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
            If (Not (ds.Tables("VehicleInOut")) Is Nothing) Then
                MyBase.Tables.Add(New VehicleInOutDataTable(ds.Tables("VehicleInOut")))
            End If
            If (Not (ds.Tables("HeaderData")) Is Nothing) Then
                MyBase.Tables.Add(New HeaderDataDataTable(ds.Tables("HeaderData")))
            End If
            If (Not (ds.Tables("Productivity")) Is Nothing) Then
                MyBase.Tables.Add(New ProductivityDataTable(ds.Tables("Productivity")))
            End If
            If (Not (ds.Tables("JobDetails")) Is Nothing) Then
                MyBase.Tables.Add(New JobDetailsDataTable(ds.Tables("JobDetails")))
            End If
            If (Not (ds.Tables("JobTasks")) Is Nothing) Then
                MyBase.Tables.Add(New JobTasksDataTable(ds.Tables("JobTasks")))
            End If
            If (Not (ds.Tables("StaffPerformance")) Is Nothing) Then
                MyBase.Tables.Add(New StaffPerformanceDataTable(ds.Tables("StaffPerformance")))
            End If
            If (Not (ds.Tables("ProductivitySummary")) Is Nothing) Then
                MyBase.Tables.Add(New ProductivitySummaryDataTable(ds.Tables("ProductivitySummary")))
            End If
            If (Not (ds.Tables("JobNotes")) Is Nothing) Then
                MyBase.Tables.Add(New JobnotesDataTable(ds.Tables("JobNotes")))
            End If
            If (Not (ds.Tables("TimeLogAttendance")) Is Nothing) Then
                MyBase.Tables.Add(New TimeLogAttendanceDataTable(ds.Tables("TimeLogAttendance")))
            End If
            If (Not (ds.Tables("TimeLogTasks")) Is Nothing) Then
                MyBase.Tables.Add(New TimeLogTasksDataTable(ds.Tables("TimeLogTasks")))
            End If
            If (Not (ds.Tables("JobCosts")) Is Nothing) Then
                MyBase.Tables.Add(New JobCostsDataTable(ds.Tables("JobCosts")))
            End If
            If (Not (ds.Tables("JobProfits")) Is Nothing) Then
                MyBase.Tables.Add(New JobProfitsDataTable(ds.Tables("JobProfits")))
            End If
            If (Not (ds.Tables("JobsByDebtor")) Is Nothing) Then
                MyBase.Tables.Add(New JobsByDebtorDataTable(ds.Tables("JobsByDebtor")))
            End If
            If (Not (ds.Tables("RecordedEfficiency")) Is Nothing) Then
                MyBase.Tables.Add(New RecordedEfficiencyDataTable(ds.Tables("RecordedEfficiency")))
            End If
            If (Not (ds.Tables("ProfitByDebtor")) Is Nothing) Then
                MyBase.Tables.Add(New ProfitByDebtorDataTable(ds.Tables("ProfitByDebtor")))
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
    Public ReadOnly Property VehicleInOut() As VehicleInOutDataTable
        Get
            Return Me.tableVehicleInOut
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HeaderData() As HeaderDataDataTable
        Get
            Return Me.tableHeaderData
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Productivity() As ProductivityDataTable
        Get
            Return Me.tableProductivity
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property JobDetails() As JobDetailsDataTable
        Get
            Return Me.tableJobDetails
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property JobTasks() As JobTasksDataTable
        Get
            Return Me.tableJobTasks
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property StaffPerformance() As StaffPerformanceDataTable
        Get
            Return Me.tableStaffPerformance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ProductivitySummary() As ProductivitySummaryDataTable
        Get
            Return Me.tableProductivitySummary
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Jobnotes() As JobnotesDataTable
        Get
            Return Me.tableJobnotes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TimeLogAttendance() As TimeLogAttendanceDataTable
        Get
            Return Me.tableTimeLogAttendance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TimeLogTasks() As TimeLogTasksDataTable
        Get
            Return Me.tableTimeLogTasks
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property JobCosts() As JobCostsDataTable
        Get
            Return Me.tableJobCosts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property JobProfits() As JobProfitsDataTable
        Get
            Return Me.tableJobProfits
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property JobsByDebtor() As JobsByDebtorDataTable
        Get
            Return Me.tableJobsByDebtor
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RecordedEfficiency() As RecordedEfficiencyDataTable
        Get
            Return Me.tableRecordedEfficiency
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ProfitByDebtor() As ProfitByDebtorDataTable
        Get
            Return Me.tableProfitByDebtor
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
        Dim cln As dsReportData = CType(MyBase.Clone,dsReportData)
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
            If (Not (ds.Tables("VehicleInOut")) Is Nothing) Then
                MyBase.Tables.Add(New VehicleInOutDataTable(ds.Tables("VehicleInOut")))
            End If
            If (Not (ds.Tables("HeaderData")) Is Nothing) Then
                MyBase.Tables.Add(New HeaderDataDataTable(ds.Tables("HeaderData")))
            End If
            If (Not (ds.Tables("Productivity")) Is Nothing) Then
                MyBase.Tables.Add(New ProductivityDataTable(ds.Tables("Productivity")))
            End If
            If (Not (ds.Tables("JobDetails")) Is Nothing) Then
                MyBase.Tables.Add(New JobDetailsDataTable(ds.Tables("JobDetails")))
            End If
            If (Not (ds.Tables("JobTasks")) Is Nothing) Then
                MyBase.Tables.Add(New JobTasksDataTable(ds.Tables("JobTasks")))
            End If
            If (Not (ds.Tables("StaffPerformance")) Is Nothing) Then
                MyBase.Tables.Add(New StaffPerformanceDataTable(ds.Tables("StaffPerformance")))
            End If
            If (Not (ds.Tables("ProductivitySummary")) Is Nothing) Then
                MyBase.Tables.Add(New ProductivitySummaryDataTable(ds.Tables("ProductivitySummary")))
            End If
            If (Not (ds.Tables("JobNotes")) Is Nothing) Then
                MyBase.Tables.Add(New JobnotesDataTable(ds.Tables("JobNotes")))
            End If
            If (Not (ds.Tables("TimeLogAttendance")) Is Nothing) Then
                MyBase.Tables.Add(New TimeLogAttendanceDataTable(ds.Tables("TimeLogAttendance")))
            End If
            If (Not (ds.Tables("TimeLogTasks")) Is Nothing) Then
                MyBase.Tables.Add(New TimeLogTasksDataTable(ds.Tables("TimeLogTasks")))
            End If
            If (Not (ds.Tables("JobCosts")) Is Nothing) Then
                MyBase.Tables.Add(New JobCostsDataTable(ds.Tables("JobCosts")))
            End If
            If (Not (ds.Tables("JobProfits")) Is Nothing) Then
                MyBase.Tables.Add(New JobProfitsDataTable(ds.Tables("JobProfits")))
            End If
            If (Not (ds.Tables("JobsByDebtor")) Is Nothing) Then
                MyBase.Tables.Add(New JobsByDebtorDataTable(ds.Tables("JobsByDebtor")))
            End If
            If (Not (ds.Tables("RecordedEfficiency")) Is Nothing) Then
                MyBase.Tables.Add(New RecordedEfficiencyDataTable(ds.Tables("RecordedEfficiency")))
            End If
            If (Not (ds.Tables("ProfitByDebtor")) Is Nothing) Then
                MyBase.Tables.Add(New ProfitByDebtorDataTable(ds.Tables("ProfitByDebtor")))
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
        Me.tableVehicleInOut = CType(MyBase.Tables("VehicleInOut"),VehicleInOutDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVehicleInOut) Is Nothing) Then
                Me.tableVehicleInOut.InitVars
            End If
        End If
        Me.tableHeaderData = CType(MyBase.Tables("HeaderData"),HeaderDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHeaderData) Is Nothing) Then
                Me.tableHeaderData.InitVars
            End If
        End If
        Me.tableProductivity = CType(MyBase.Tables("Productivity"),ProductivityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProductivity) Is Nothing) Then
                Me.tableProductivity.InitVars
            End If
        End If
        Me.tableJobDetails = CType(MyBase.Tables("JobDetails"),JobDetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJobDetails) Is Nothing) Then
                Me.tableJobDetails.InitVars
            End If
        End If
        Me.tableJobTasks = CType(MyBase.Tables("JobTasks"),JobTasksDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJobTasks) Is Nothing) Then
                Me.tableJobTasks.InitVars
            End If
        End If
        Me.tableStaffPerformance = CType(MyBase.Tables("StaffPerformance"),StaffPerformanceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStaffPerformance) Is Nothing) Then
                Me.tableStaffPerformance.InitVars
            End If
        End If
        Me.tableProductivitySummary = CType(MyBase.Tables("ProductivitySummary"),ProductivitySummaryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProductivitySummary) Is Nothing) Then
                Me.tableProductivitySummary.InitVars
            End If
        End If
        Me.tableJobnotes = CType(MyBase.Tables("JobNotes"),JobnotesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJobnotes) Is Nothing) Then
                Me.tableJobnotes.InitVars
            End If
        End If
        Me.tableTimeLogAttendance = CType(MyBase.Tables("TimeLogAttendance"),TimeLogAttendanceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTimeLogAttendance) Is Nothing) Then
                Me.tableTimeLogAttendance.InitVars
            End If
        End If
        Me.tableTimeLogTasks = CType(MyBase.Tables("TimeLogTasks"),TimeLogTasksDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTimeLogTasks) Is Nothing) Then
                Me.tableTimeLogTasks.InitVars
            End If
        End If
        Me.tableJobCosts = CType(MyBase.Tables("JobCosts"),JobCostsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJobCosts) Is Nothing) Then
                Me.tableJobCosts.InitVars
            End If
        End If
        Me.tableJobProfits = CType(MyBase.Tables("JobProfits"),JobProfitsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJobProfits) Is Nothing) Then
                Me.tableJobProfits.InitVars
            End If
        End If
        Me.tableJobsByDebtor = CType(MyBase.Tables("JobsByDebtor"),JobsByDebtorDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJobsByDebtor) Is Nothing) Then
                Me.tableJobsByDebtor.InitVars
            End If
        End If
        Me.tableRecordedEfficiency = CType(MyBase.Tables("RecordedEfficiency"),RecordedEfficiencyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecordedEfficiency) Is Nothing) Then
                Me.tableRecordedEfficiency.InitVars
            End If
        End If
        Me.tableProfitByDebtor = CType(MyBase.Tables("ProfitByDebtor"),ProfitByDebtorDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProfitByDebtor) Is Nothing) Then
                Me.tableProfitByDebtor.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsReportData"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsReportData.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableVehicleInOut = New VehicleInOutDataTable()
        MyBase.Tables.Add(Me.tableVehicleInOut)
        Me.tableHeaderData = New HeaderDataDataTable()
        MyBase.Tables.Add(Me.tableHeaderData)
        Me.tableProductivity = New ProductivityDataTable()
        MyBase.Tables.Add(Me.tableProductivity)
        Me.tableJobDetails = New JobDetailsDataTable()
        MyBase.Tables.Add(Me.tableJobDetails)
        Me.tableJobTasks = New JobTasksDataTable()
        MyBase.Tables.Add(Me.tableJobTasks)
        Me.tableStaffPerformance = New StaffPerformanceDataTable()
        MyBase.Tables.Add(Me.tableStaffPerformance)
        Me.tableProductivitySummary = New ProductivitySummaryDataTable()
        MyBase.Tables.Add(Me.tableProductivitySummary)
        Me.tableJobnotes = New JobnotesDataTable()
        MyBase.Tables.Add(Me.tableJobnotes)
        Me.tableTimeLogAttendance = New TimeLogAttendanceDataTable()
        MyBase.Tables.Add(Me.tableTimeLogAttendance)
        Me.tableTimeLogTasks = New TimeLogTasksDataTable()
        MyBase.Tables.Add(Me.tableTimeLogTasks)
        Me.tableJobCosts = New JobCostsDataTable()
        MyBase.Tables.Add(Me.tableJobCosts)
        Me.tableJobProfits = New JobProfitsDataTable()
        MyBase.Tables.Add(Me.tableJobProfits)
        Me.tableJobsByDebtor = New JobsByDebtorDataTable()
        MyBase.Tables.Add(Me.tableJobsByDebtor)
        Me.tableRecordedEfficiency = New RecordedEfficiencyDataTable()
        MyBase.Tables.Add(Me.tableRecordedEfficiency)
        Me.tableProfitByDebtor = New ProfitByDebtorDataTable()
        MyBase.Tables.Add(Me.tableProfitByDebtor)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeVehicleInOut() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeHeaderData() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeProductivity() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeJobDetails() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeJobTasks() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeStaffPerformance() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeProductivitySummary() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeJobnotes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTimeLogAttendance() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTimeLogTasks() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeJobCosts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeJobProfits() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeJobsByDebtor() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRecordedEfficiency() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeProfitByDebtor() As Boolean
        Return false
    End Function
    
End Class
