Option Strict Off
Option Explicit On

Partial Public Class dsPayReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PayEmpHeadersDataTable
        Inherits Global.System.Data.TypedTableBase(Of PayEmpHeadersRow)
        
        Private columnEmployeeId As Global.System.Data.DataColumn
        
        Private columnEmployee As Global.System.Data.DataColumn
        
        Private columnDepartment As Global.System.Data.DataColumn
        
        Private columnWorkingDays As Global.System.Data.DataColumn
        
        Private columnPaidHoursPerWeek As Global.System.Data.DataColumn
        
        Private columnBonusHourlyRate As Global.System.Data.DataColumn
        
        Private columnHourlyRate As Global.System.Data.DataColumn
        
        Private columnReqHoursPerWeek As Global.System.Data.DataColumn
        
        Private columnSuperPercentage As Global.System.Data.DataColumn
        
        Private columnHoursForBonus As Global.System.Data.DataColumn
        
        Private columnBonusHours As Global.System.Data.DataColumn
        
        Private columnRegularHours As Global.System.Data.DataColumn
        
        Private columnOvertimeHours As Global.System.Data.DataColumn
        
        Private columnPaidHours As Global.System.Data.DataColumn
        
        Private columnPaidAmount As Global.System.Data.DataColumn
        
        Private columnPaidSuper As Global.System.Data.DataColumn
        
        Private columnLabourWage As Global.System.Data.DataColumn
        
        Private columnProducedHrs As Global.System.Data.DataColumn
        
        Private columnRequiredHours As Global.System.Data.DataColumn
        
        Private _columnOvertimeMultiplier As Global.System.Data.DataColumn
        
        Private columnHideRates As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddPayEmpHeadersRow( _
                    ByVal EmployeeId As Long,  _
                    ByVal Employee As String,  _
                    ByVal Department As String,  _
                    ByVal WorkingDays As Decimal,  _
                    ByVal PaidHoursPerWeek As Decimal,  _
                    ByVal BonusHourlyRate As Decimal,  _
                    ByVal HourlyRate As Decimal,  _
                    ByVal ReqHoursPerWeek As Decimal,  _
                    ByVal SuperPercentage As Integer,  _
                    ByVal HoursForBonus As Decimal,  _
                    ByVal BonusHours As Decimal,  _
                    ByVal RegularHours As Decimal,  _
                    ByVal OvertimeHours As Decimal,  _
                    ByVal PaidHours As Decimal,  _
                    ByVal PaidAmount As Double,  _
                    ByVal PaidSuper As Double,  _
                    ByVal LabourWage As Double,  _
                    ByVal ProducedHrs As Decimal,  _
                    ByVal RequiredHours As Decimal,  _
                    ByVal _OvertimeMultiplier As Decimal,  _
                    ByVal HideRates As Byte) As PayEmpHeadersRow
            Dim rowPayEmpHeadersRow As PayEmpHeadersRow = CType(Me.NewRow,PayEmpHeadersRow)
            Dim columnValuesArray() As Object = New Object() {EmployeeId, Employee, Department, WorkingDays, PaidHoursPerWeek, BonusHourlyRate, HourlyRate, ReqHoursPerWeek, SuperPercentage, HoursForBonus, BonusHours, RegularHours, OvertimeHours, PaidHours, PaidAmount, PaidSuper, LabourWage, ProducedHrs, RequiredHours, _OvertimeMultiplier, HideRates}
            rowPayEmpHeadersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPayEmpHeadersRow)
            Return rowPayEmpHeadersRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PayEmpHeadersDataTable = CType(MyBase.Clone,PayEmpHeadersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PayEmpHeadersDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnEmployeeId = MyBase.Columns("EmployeeId")
            Me.columnEmployee = MyBase.Columns("Employee")
            Me.columnDepartment = MyBase.Columns("Department")
            Me.columnWorkingDays = MyBase.Columns("WorkingDays")
            Me.columnPaidHoursPerWeek = MyBase.Columns("PaidHoursPerWeek")
            Me.columnBonusHourlyRate = MyBase.Columns("BonusHourlyRate")
            Me.columnHourlyRate = MyBase.Columns("HourlyRate")
            Me.columnReqHoursPerWeek = MyBase.Columns("ReqHoursPerWeek")
            Me.columnSuperPercentage = MyBase.Columns("SuperPercentage")
            Me.columnHoursForBonus = MyBase.Columns("HoursForBonus")
            Me.columnBonusHours = MyBase.Columns("BonusHours")
            Me.columnRegularHours = MyBase.Columns("RegularHours")
            Me.columnOvertimeHours = MyBase.Columns("OvertimeHours")
            Me.columnPaidHours = MyBase.Columns("PaidHours")
            Me.columnPaidAmount = MyBase.Columns("PaidAmount")
            Me.columnPaidSuper = MyBase.Columns("PaidSuper")
            Me.columnLabourWage = MyBase.Columns("LabourWage")
            Me.columnProducedHrs = MyBase.Columns("ProducedHrs")
            Me.columnRequiredHours = MyBase.Columns("RequiredHours")
            Me._columnOvertimeMultiplier = MyBase.Columns("OvertimeMultiplier")
            Me.columnHideRates = MyBase.Columns("HideRates")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnEmployeeId = New Global.System.Data.DataColumn("EmployeeId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeId)
            Me.columnEmployee = New Global.System.Data.DataColumn("Employee", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployee)
            Me.columnDepartment = New Global.System.Data.DataColumn("Department", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartment)
            Me.columnWorkingDays = New Global.System.Data.DataColumn("WorkingDays", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkingDays)
            Me.columnPaidHoursPerWeek = New Global.System.Data.DataColumn("PaidHoursPerWeek", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidHoursPerWeek)
            Me.columnBonusHourlyRate = New Global.System.Data.DataColumn("BonusHourlyRate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBonusHourlyRate)
            Me.columnHourlyRate = New Global.System.Data.DataColumn("HourlyRate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHourlyRate)
            Me.columnReqHoursPerWeek = New Global.System.Data.DataColumn("ReqHoursPerWeek", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReqHoursPerWeek)
            Me.columnSuperPercentage = New Global.System.Data.DataColumn("SuperPercentage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuperPercentage)
            Me.columnHoursForBonus = New Global.System.Data.DataColumn("HoursForBonus", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoursForBonus)
            Me.columnBonusHours = New Global.System.Data.DataColumn("BonusHours", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBonusHours)
            Me.columnRegularHours = New Global.System.Data.DataColumn("RegularHours", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRegularHours)
            Me.columnOvertimeHours = New Global.System.Data.DataColumn("OvertimeHours", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOvertimeHours)
            Me.columnPaidHours = New Global.System.Data.DataColumn("PaidHours", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidHours)
            Me.columnPaidAmount = New Global.System.Data.DataColumn("PaidAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidAmount)
            Me.columnPaidSuper = New Global.System.Data.DataColumn("PaidSuper", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidSuper)
            Me.columnLabourWage = New Global.System.Data.DataColumn("LabourWage", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLabourWage)
            Me.columnProducedHrs = New Global.System.Data.DataColumn("ProducedHrs", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProducedHrs)
            Me.columnRequiredHours = New Global.System.Data.DataColumn("RequiredHours", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRequiredHours)
            Me._columnOvertimeMultiplier = New Global.System.Data.DataColumn("OvertimeMultiplier", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnOvertimeMultiplier.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_OvertimeMultiplier")
            Me._columnOvertimeMultiplier.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "_OvertimeMultiplierColumn")
            Me._columnOvertimeMultiplier.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnOvertimeMultiplier")
            Me._columnOvertimeMultiplier.ExtendedProperties.Add("Generator_UserColumnName", "OvertimeMultiplier")
            MyBase.Columns.Add(Me._columnOvertimeMultiplier)
            Me.columnHideRates = New Global.System.Data.DataColumn("HideRates", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHideRates)
            Me.columnRegularHours.Caption = "RegHrs"
            Me.columnOvertimeHours.Caption = "OTHrs"
            Me.columnPaidHours.Caption = "PaidHrs"
            Me.columnRequiredHours.Caption = "ReqHrs"
            Me._columnOvertimeMultiplier.Caption = "OTRate"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewPayEmpHeadersRow() As PayEmpHeadersRow
            Return CType(Me.NewRow,PayEmpHeadersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PayEmpHeadersRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PayEmpHeadersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PayEmpHeadersRowChangedEvent) Is Nothing) Then
                RaiseEvent PayEmpHeadersRowChanged(Me, New PayEmpHeadersRowChangeEvent(CType(e.Row,PayEmpHeadersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PayEmpHeadersRowChangingEvent) Is Nothing) Then
                RaiseEvent PayEmpHeadersRowChanging(Me, New PayEmpHeadersRowChangeEvent(CType(e.Row,PayEmpHeadersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PayEmpHeadersRowDeletedEvent) Is Nothing) Then
                RaiseEvent PayEmpHeadersRowDeleted(Me, New PayEmpHeadersRowChangeEvent(CType(e.Row,PayEmpHeadersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PayEmpHeadersRowDeletingEvent) Is Nothing) Then
                RaiseEvent PayEmpHeadersRowDeleting(Me, New PayEmpHeadersRowChangeEvent(CType(e.Row,PayEmpHeadersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovePayEmpHeadersRow(ByVal row As PayEmpHeadersRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPayReport = New dsPayReport()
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
            attribute2.FixedValue = "PayEmpHeadersDataTable"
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
        
        Private Sub PayEmpHeadersDataTable_PayEmpHeadersRowChanging(ByVal sender As Object, ByVal e As PayEmpHeadersRowChangeEvent)
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PayslipProductionDataTable
        Inherits Global.System.Data.TypedTableBase(Of PayslipProductionRow)
        
        Private columnEmployeeID As Global.System.Data.DataColumn
        
        Private columnTaskDate As Global.System.Data.DataColumn
        
        Private columnJobNum As Global.System.Data.DataColumn
        
        Private columnTask As Global.System.Data.DataColumn
        
        Private columnVehicle As Global.System.Data.DataColumn
        
        Private columnEntitledHours As Global.System.Data.DataColumn
        
        Private columnJobType As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PayslipProduction"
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
        Public ReadOnly Property EmployeeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TaskDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property JobNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJobNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TaskColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTask
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VehicleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVehicle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EntitledHoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntitledHours
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property JobTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJobType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As PayslipProductionRow
            Get
                Return CType(Me.Rows(index),PayslipProductionRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PayslipProductionRowChanging As PayslipProductionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PayslipProductionRowChanged As PayslipProductionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PayslipProductionRowDeleting As PayslipProductionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PayslipProductionRowDeleted As PayslipProductionRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddPayslipProductionRow(ByVal row As PayslipProductionRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddPayslipProductionRow(ByVal EmployeeID As Long, ByVal TaskDate As Date, ByVal JobNum As Long, ByVal Task As String, ByVal Vehicle As String, ByVal EntitledHours As Double, ByVal JobType As String, ByVal Notes As String) As PayslipProductionRow
            Dim rowPayslipProductionRow As PayslipProductionRow = CType(Me.NewRow,PayslipProductionRow)
            Dim columnValuesArray() As Object = New Object() {EmployeeID, TaskDate, JobNum, Task, Vehicle, EntitledHours, JobType, Notes}
            rowPayslipProductionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPayslipProductionRow)
            Return rowPayslipProductionRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PayslipProductionDataTable = CType(MyBase.Clone,PayslipProductionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PayslipProductionDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnEmployeeID = MyBase.Columns("EmployeeID")
            Me.columnTaskDate = MyBase.Columns("TaskDate")
            Me.columnJobNum = MyBase.Columns("JobNum")
            Me.columnTask = MyBase.Columns("Task")
            Me.columnVehicle = MyBase.Columns("Vehicle")
            Me.columnEntitledHours = MyBase.Columns("EntitledHours")
            Me.columnJobType = MyBase.Columns("JobType")
            Me.columnNotes = MyBase.Columns("Notes")
        End Sub
        
    End Class
    
End Class
