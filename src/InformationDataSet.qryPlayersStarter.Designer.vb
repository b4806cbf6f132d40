Option Strict Off
Option Explicit On

Partial Public Class InformationDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblTertiaryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblTertiaryRowChanging(Me, New tblTertiaryRowChangeEvent(CType(e.Row,tblTertiaryRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblTertiaryRowDeleted(Me, New tblTertiaryRowChangeEvent(CType(e.Row,tblTertiaryRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblTertiaryRowDeleting(Me, New tblTertiaryRowChangeEvent(CType(e.Row,tblTertiaryRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblTertiaryRow(ByVal row As tblTertiaryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As InformationDataSet = New InformationDataSet()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "tblTertiaryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class qryPlayersStarterDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnPlayerID As Global.System.Data.DataColumn
        
        Private columnPlayer_No As Global.System.Data.DataColumn
        
        Private columnPlayer_Name As Global.System.Data.DataColumn
        
        Private columnPosition_Name As Global.System.Data.DataColumn
        
        Private columnTeamID As Global.System.Data.DataColumn
        
        Private columnTeam_Name As Global.System.Data.DataColumn
        
        Private columnCoach_Name As Global.System.Data.DataColumn
        
        Private columnACoach_Name As Global.System.Data.DataColumn
        
        Private columnPlayerNameNo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "qryPlayersStarter"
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
        Public ReadOnly Property PlayerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlayerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Player_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlayer_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Player_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlayer_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Position_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPosition_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TeamIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeamID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Team_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeam_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Coach_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoach_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ACoach_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACoach_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PlayerNameNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlayerNameNo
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As qryPlayersStarterRow
            Get
                Return CType(Me.Rows(index),qryPlayersStarterRow)
            End Get
        End Property
        
        Public Event qryPlayersStarterRowChanging As qryPlayersStarterRowChangeEventHandler
        
        Public Event qryPlayersStarterRowChanged As qryPlayersStarterRowChangeEventHandler
        
        Public Event qryPlayersStarterRowDeleting As qryPlayersStarterRowChangeEventHandler
        
        Public Event qryPlayersStarterRowDeleted As qryPlayersStarterRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddqryPlayersStarterRow(ByVal row As qryPlayersStarterRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddqryPlayersStarterRow(ByVal PlayerID As Integer, ByVal Player_No As Integer, ByVal Player_Name As String, ByVal Position_Name As String, ByVal TeamID As Integer, ByVal Team_Name As String, ByVal Coach_Name As String, ByVal ACoach_Name As String, ByVal PlayerNameNo As String) As qryPlayersStarterRow
            Dim rowqryPlayersStarterRow As qryPlayersStarterRow = CType(Me.NewRow,qryPlayersStarterRow)
            Dim columnValuesArray() As Object = New Object() {PlayerID, Player_No, Player_Name, Position_Name, TeamID, Team_Name, Coach_Name, ACoach_Name, PlayerNameNo}
            rowqryPlayersStarterRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowqryPlayersStarterRow)
            Return rowqryPlayersStarterRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As qryPlayersStarterDataTable = CType(MyBase.Clone,qryPlayersStarterDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New qryPlayersStarterDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPlayerID = MyBase.Columns("PlayerID")
            Me.columnPlayer_No = MyBase.Columns("Player_No")
            Me.columnPlayer_Name = MyBase.Columns("Player_Name")
            Me.columnPosition_Name = MyBase.Columns("Position_Name")
            Me.columnTeamID = MyBase.Columns("TeamID")
            Me.columnTeam_Name = MyBase.Columns("Team_Name")
            Me.columnCoach_Name = MyBase.Columns("Coach_Name")
            Me.columnACoach_Name = MyBase.Columns("ACoach_Name")
            Me.columnPlayerNameNo = MyBase.Columns("PlayerNameNo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPlayerID = New Global.System.Data.DataColumn("PlayerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlayerID)
            Me.columnPlayer_No = New Global.System.Data.DataColumn("Player_No", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlayer_No)
            Me.columnPlayer_Name = New Global.System.Data.DataColumn("Player_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlayer_Name)
            Me.columnPosition_Name = New Global.System.Data.DataColumn("Position_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPosition_Name)
            Me.columnTeamID = New Global.System.Data.DataColumn("TeamID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeamID)
            Me.columnTeam_Name = New Global.System.Data.DataColumn("Team_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeam_Name)
            Me.columnCoach_Name = New Global.System.Data.DataColumn("Coach_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoach_Name)
            Me.columnACoach_Name = New Global.System.Data.DataColumn("ACoach_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACoach_Name)
            Me.columnPlayerNameNo = New Global.System.Data.DataColumn("PlayerNameNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlayerNameNo)
            Me.columnPlayer_Name.MaxLength = 255
            Me.columnPosition_Name.MaxLength = 50
            Me.columnTeam_Name.MaxLength = 255
            Me.columnCoach_Name.MaxLength = 255
            Me.columnACoach_Name.MaxLength = 50
            Me.columnPlayerNameNo.ReadOnly = true
            Me.columnPlayerNameNo.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewqryPlayersStarterRow() As qryPlayersStarterRow
            Return CType(Me.NewRow,qryPlayersStarterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New qryPlayersStarterRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(qryPlayersStarterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent qryPlayersStarterRowChanged(Me, New qryPlayersStarterRowChangeEvent(CType(e.Row,qryPlayersStarterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent qryPlayersStarterRowChanging(Me, New qryPlayersStarterRowChangeEvent(CType(e.Row,qryPlayersStarterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent qryPlayersStarterRowDeleted(Me, New qryPlayersStarterRowChangeEvent(CType(e.Row,qryPlayersStarterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent qryPlayersStarterRowDeleting(Me, New qryPlayersStarterRowChangeEvent(CType(e.Row,qryPlayersStarterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveqryPlayersStarterRow(ByVal row As qryPlayersStarterRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As InformationDataSet = New InformationDataSet()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "qryPlayersStarterDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class qryStartingPlayersInBenchDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnPlayerID As Global.System.Data.DataColumn
        
        Private columnTeamID As Global.System.Data.DataColumn
        
        Private columnPlayer_No As Global.System.Data.DataColumn
        
        Private columnPlayer_Name As Global.System.Data.DataColumn
        
        Private columnPosition_Name As Global.System.Data.DataColumn
        
        Private columnTeam_Name As Global.System.Data.DataColumn
        
        Private columnCoach_Name As Global.System.Data.DataColumn
        
        Private columnPlayerNameNo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "qryStartingPlayersInBench"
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
        Public ReadOnly Property PlayerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlayerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TeamIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeamID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Player_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlayer_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Player_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlayer_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Position_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPosition_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Team_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeam_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Coach_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoach_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PlayerNameNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlayerNameNo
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As qryStartingPlayersInBenchRow
            Get
                Return CType(Me.Rows(index),qryStartingPlayersInBenchRow)
            End Get
        End Property
        
        Public Event qryStartingPlayersInBenchRowChanging As qryStartingPlayersInBenchRowChangeEventHandler
        
        Public Event qryStartingPlayersInBenchRowChanged As qryStartingPlayersInBenchRowChangeEventHandler
        
        Public Event qryStartingPlayersInBenchRowDeleting As qryStartingPlayersInBenchRowChangeEventHandler
        
        Public Event qryStartingPlayersInBenchRowDeleted As qryStartingPlayersInBenchRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddqryStartingPlayersInBenchRow(ByVal row As qryStartingPlayersInBenchRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddqryStartingPlayersInBenchRow(ByVal PlayerID As Integer, ByVal TeamID As Integer, ByVal Player_No As Integer, ByVal Player_Name As String, ByVal Position_Name As String, ByVal Team_Name As String, ByVal Coach_Name As String, ByVal PlayerNameNo As String) As qryStartingPlayersInBenchRow
            Dim rowqryStartingPlayersInBenchRow As qryStartingPlayersInBenchRow = CType(Me.NewRow,qryStartingPlayersInBenchRow)
            Dim columnValuesArray() As Object = New Object() {PlayerID, TeamID, Player_No, Player_Name, Position_Name, Team_Name, Coach_Name, PlayerNameNo}
            rowqryStartingPlayersInBenchRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowqryStartingPlayersInBenchRow)
            Return rowqryStartingPlayersInBenchRow
        End Function
        
    End Class
    
End Class
