Option Strict Off
Option Explicit On

Partial Public Class InformationDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabletblScorer = CType(MyBase.Tables("tblScorer"),tblScorerDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblScorer) Is Nothing) Then
                Me.tabletblScorer.InitVars
            End If
        End If
        Me.tabletblShotClock = CType(MyBase.Tables("tblShotClock"),tblShotClockDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblShotClock) Is Nothing) Then
                Me.tabletblShotClock.InitVars
            End If
        End If
        Me.tabletblSite = CType(MyBase.Tables("tblSite"),tblSiteDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSite) Is Nothing) Then
                Me.tabletblSite.InitVars
            End If
        End If
        Me.tabletblTimer = CType(MyBase.Tables("tblTimer"),tblTimerDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblTimer) Is Nothing) Then
                Me.tabletblTimer.InitVars
            End If
        End If
        Me.tabletblPlayers = CType(MyBase.Tables("tblPlayers"),tblPlayersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblPlayers) Is Nothing) Then
                Me.tabletblPlayers.InitVars
            End If
        End If
        Me.tabletblTeam = CType(MyBase.Tables("tblTeam"),tblTeamDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblTeam) Is Nothing) Then
                Me.tabletblTeam.InitVars
            End If
        End If
        Me.tabletblTeamPlayers = CType(MyBase.Tables("tblTeamPlayers"),tblTeamPlayersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblTeamPlayers) Is Nothing) Then
                Me.tabletblTeamPlayers.InitVars
            End If
        End If
        Me.tableqryTeamPlayers = CType(MyBase.Tables("qryTeamPlayers"),qryTeamPlayersDataTable)
        If (initTable = true) Then
            If (Not (Me.tableqryTeamPlayers) Is Nothing) Then
                Me.tableqryTeamPlayers.InitVars
            End If
        End If
        Me.tabletblPlayersInFloor = CType(MyBase.Tables("tblPlayersInFloor"),tblPlayersInFloorDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblPlayersInFloor) Is Nothing) Then
                Me.tabletblPlayersInFloor.InitVars
            End If
        End If
        Me.tableqryPlayersInBench = CType(MyBase.Tables("qryPlayersInBench"),qryPlayersInBenchDataTable)
        If (initTable = true) Then
            If (Not (Me.tableqryPlayersInBench) Is Nothing) Then
                Me.tableqryPlayersInBench.InitVars
            End If
        End If
        Me.tabletblConference = CType(MyBase.Tables("tblConference"),tblConferenceDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblConference) Is Nothing) Then
                Me.tabletblConference.InitVars
            End If
        End If
        Me.tableqryPlayersInFloor = CType(MyBase.Tables("qryPlayersInFloor"),qryPlayersInFloorDataTable)
        If (initTable = true) Then
            If (Not (Me.tableqryPlayersInFloor) Is Nothing) Then
                Me.tableqryPlayersInFloor.InitVars
            End If
        End If
        Me.tabletblUmpire = CType(MyBase.Tables("tblUmpire"),tblUmpireDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblUmpire) Is Nothing) Then
                Me.tabletblUmpire.InitVars
            End If
        End If
        Me.tabletblSecondary = CType(MyBase.Tables("tblSecondary"),tblSecondaryDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSecondary) Is Nothing) Then
                Me.tabletblSecondary.InitVars
            End If
        End If
        Me.tabletblAScorer = CType(MyBase.Tables("tblAScorer"),tblAScorerDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblAScorer) Is Nothing) Then
                Me.tabletblAScorer.InitVars
            End If
        End If
        Me.tabletblPlayersStarter = CType(MyBase.Tables("tblPlayersStarter"),tblPlayersStarterDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblPlayersStarter) Is Nothing) Then
                Me.tabletblPlayersStarter.InitVars
            End If
        End If
        Me.tabletblReference = CType(MyBase.Tables("tblReference"),tblReferenceDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblReference) Is Nothing) Then
                Me.tabletblReference.InitVars
            End If
        End If
        Me.tabletblTertiary = CType(MyBase.Tables("tblTertiary"),tblTertiaryDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblTertiary) Is Nothing) Then
                Me.tabletblTertiary.InitVars
            End If
        End If
        Me.tableqryPlayersStarter = CType(MyBase.Tables("qryPlayersStarter"),qryPlayersStarterDataTable)
        If (initTable = true) Then
            If (Not (Me.tableqryPlayersStarter) Is Nothing) Then
                Me.tableqryPlayersStarter.InitVars
            End If
        End If
        Me.tableqryStartingPlayersInBench = CType(MyBase.Tables("qryStartingPlayersInBench"),qryStartingPlayersInBenchDataTable)
        If (initTable = true) Then
            If (Not (Me.tableqryStartingPlayersInBench) Is Nothing) Then
                Me.tableqryStartingPlayersInBench.InitVars
            End If
        End If
        Me.tabletblColors = CType(MyBase.Tables("tblColors"),tblColorsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblColors) Is Nothing) Then
                Me.tabletblColors.InitVars
            End If
        End If
        Me.tableqryColors = CType(MyBase.Tables("qryColors"),qryColorsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableqryColors) Is Nothing) Then
                Me.tableqryColors.InitVars
            End If
        End If
        Me.relationtblPlayerstblTeamPlayers = Me.Relations("tblPlayerstblTeamPlayers")
        Me.relationtblTeamtblTeamPlayers = Me.Relations("tblTeamtblTeamPlayers")
        Me.relationtblPlayerstblPlayersInFloor = Me.Relations("tblPlayerstblPlayersInFloor")
        Me.relationtblPlayerstblPlayersStarter = Me.Relations("tblPlayerstblPlayersStarter")
        Me.relationtblTeamtblPlayersStarter = Me.Relations("tblTeamtblPlayersStarter")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "InformationDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/InformationDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblScorer = New tblScorerDataTable()
        MyBase.Tables.Add(Me.tabletblScorer)
        Me.tabletblShotClock = New tblShotClockDataTable()
        MyBase.Tables.Add(Me.tabletblShotClock)
        Me.tabletblSite = New tblSiteDataTable()
        MyBase.Tables.Add(Me.tabletblSite)
        Me.tabletblTimer = New tblTimerDataTable()
        MyBase.Tables.Add(Me.tabletblTimer)
        Me.tabletblPlayers = New tblPlayersDataTable()
        MyBase.Tables.Add(Me.tabletblPlayers)
        Me.tabletblTeam = New tblTeamDataTable()
        MyBase.Tables.Add(Me.tabletblTeam)
        Me.tabletblTeamPlayers = New tblTeamPlayersDataTable()
        MyBase.Tables.Add(Me.tabletblTeamPlayers)
        Me.tableqryTeamPlayers = New qryTeamPlayersDataTable()
        MyBase.Tables.Add(Me.tableqryTeamPlayers)
        Me.tabletblPlayersInFloor = New tblPlayersInFloorDataTable()
        MyBase.Tables.Add(Me.tabletblPlayersInFloor)
        Me.tableqryPlayersInBench = New qryPlayersInBenchDataTable()
        MyBase.Tables.Add(Me.tableqryPlayersInBench)
        Me.tabletblConference = New tblConferenceDataTable()
        MyBase.Tables.Add(Me.tabletblConference)
        Me.tableqryPlayersInFloor = New qryPlayersInFloorDataTable()
        MyBase.Tables.Add(Me.tableqryPlayersInFloor)
        Me.tabletblUmpire = New tblUmpireDataTable()
        MyBase.Tables.Add(Me.tabletblUmpire)
        Me.tabletblSecondary = New tblSecondaryDataTable()
        MyBase.Tables.Add(Me.tabletblSecondary)
        Me.tabletblAScorer = New tblAScorerDataTable()
        MyBase.Tables.Add(Me.tabletblAScorer)
        Me.tabletblPlayersStarter = New tblPlayersStarterDataTable()
        MyBase.Tables.Add(Me.tabletblPlayersStarter)
        Me.tabletblReference = New tblReferenceDataTable()
        MyBase.Tables.Add(Me.tabletblReference)
        Me.tabletblTertiary = New tblTertiaryDataTable()
        MyBase.Tables.Add(Me.tabletblTertiary)
        Me.tableqryPlayersStarter = New qryPlayersStarterDataTable()
        MyBase.Tables.Add(Me.tableqryPlayersStarter)
        Me.tableqryStartingPlayersInBench = New qryStartingPlayersInBenchDataTable()
        MyBase.Tables.Add(Me.tableqryStartingPlayersInBench)
        Me.tabletblColors = New tblColorsDataTable()
        MyBase.Tables.Add(Me.tabletblColors)
        Me.tableqryColors = New qryColorsDataTable()
        MyBase.Tables.Add(Me.tableqryColors)
        Me.relationtblPlayerstblTeamPlayers = New Global.System.Data.DataRelation("tblPlayerstblTeamPlayers", New Global.System.Data.DataColumn() {Me.tabletblPlayers.PlayerIDColumn}, New Global.System.Data.DataColumn() {Me.tabletblTeamPlayers.PlayerIDColumn}, false)
        Me.Relations.Add(Me.relationtblPlayerstblTeamPlayers)
        Me.relationtblTeamtblTeamPlayers = New Global.System.Data.DataRelation("tblTeamtblTeamPlayers", New Global.System.Data.DataColumn() {Me.tabletblTeam.TeamIDColumn}, New Global.System.Data.DataColumn() {Me.tabletblTeamPlayers.TeamIDColumn}, false)
        Me.Relations.Add(Me.relationtblTeamtblTeamPlayers)
        Me.relationtblPlayerstblPlayersInFloor = New Global.System.Data.DataRelation("tblPlayerstblPlayersInFloor", New Global.System.Data.DataColumn() {Me.tabletblPlayers.PlayerIDColumn}, New Global.System.Data.DataColumn() {Me.tabletblPlayersInFloor.PlayerIDColumn}, false)
        Me.Relations.Add(Me.relationtblPlayerstblPlayersInFloor)
        Me.relationtblPlayerstblPlayersStarter = New Global.System.Data.DataRelation("tblPlayerstblPlayersStarter", New Global.System.Data.DataColumn() {Me.tabletblPlayers.PlayerIDColumn}, New Global.System.Data.DataColumn() {Me.tabletblPlayersStarter.PlayerIDColumn}, false)
        Me.Relations.Add(Me.relationtblPlayerstblPlayersStarter)
        Me.relationtblTeamtblPlayersStarter = New Global.System.Data.DataRelation("tblTeamtblPlayersStarter", New Global.System.Data.DataColumn() {Me.tabletblTeam.TeamIDColumn}, New Global.System.Data.DataColumn() {Me.tabletblPlayersStarter.TeamIDColumn}, false)
        Me.Relations.Add(Me.relationtblTeamtblPlayersStarter)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblScorer() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblShotClock() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblSite() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblTimer() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblPlayers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblTeam() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblTeamPlayers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeqryTeamPlayers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblPlayersInFloor() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeqryPlayersInBench() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblConference() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeqryPlayersInFloor() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblUmpire() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblSecondary() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblAScorer() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblPlayersStarter() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblReference() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblTertiary() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeqryPlayersStarter() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeqryStartingPlayersInBench() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblColors() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeqryColors() As Boolean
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
        Dim ds As InformationDataSet = New InformationDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tblScorerDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnScorerID As Global.System.Data.DataColumn
        
        Private columnScorer_Name As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblScorer"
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
        Public ReadOnly Property ScorerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScorerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Scorer_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScorer_Name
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblScorerRow
            Get
                Return CType(Me.Rows(index),tblScorerRow)
            End Get
        End Property
        
        Public Event tblScorerRowChanging As tblScorerRowChangeEventHandler
        
        Public Event tblScorerRowChanged As tblScorerRowChangeEventHandler
        
        Public Event tblScorerRowDeleting As tblScorerRowChangeEventHandler
        
        Public Event tblScorerRowDeleted As tblScorerRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblScorerRow(ByVal row As tblScorerRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblScorerRow(ByVal Scorer_Name As String) As tblScorerRow
            Dim rowtblScorerRow As tblScorerRow = CType(Me.NewRow,tblScorerRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Scorer_Name}
            rowtblScorerRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblScorerRow)
            Return rowtblScorerRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByScorerID(ByVal ScorerID As Integer) As tblScorerRow
            Return CType(Me.Rows.Find(New Object() {ScorerID}),tblScorerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblScorerDataTable = CType(MyBase.Clone,tblScorerDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblScorerDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnScorerID = MyBase.Columns("ScorerID")
            Me.columnScorer_Name = MyBase.Columns("Scorer_Name")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnScorerID = New Global.System.Data.DataColumn("ScorerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScorerID)
            Me.columnScorer_Name = New Global.System.Data.DataColumn("Scorer_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScorer_Name)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnScorerID}, true))
            Me.columnScorerID.AutoIncrement = true
            Me.columnScorerID.AllowDBNull = false
            Me.columnScorerID.Unique = true
            Me.columnScorer_Name.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblScorerRow() As tblScorerRow
            Return CType(Me.NewRow,tblScorerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblScorerRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblScorerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblScorerRowChanged(Me, New tblScorerRowChangeEvent(CType(e.Row,tblScorerRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblScorerRowChanging(Me, New tblScorerRowChangeEvent(CType(e.Row,tblScorerRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblScorerRowDeleted(Me, New tblScorerRowChangeEvent(CType(e.Row,tblScorerRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblScorerRowDeleting(Me, New tblScorerRowChangeEvent(CType(e.Row,tblScorerRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblScorerRow(ByVal row As tblScorerRow)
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
            attribute2.FixedValue = "tblScorerDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblShotClockDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnShotClockID As Global.System.Data.DataColumn
        
        Private columnShotClock_Name As Global.System.Data.DataColumn
        
        Public Event tblShotClockRowChanging As tblShotClockRowChangeEventHandler
        
        Public Event tblShotClockRowChanged As tblShotClockRowChangeEventHandler
        
        Public Event tblShotClockRowDeleting As tblShotClockRowChangeEventHandler
        
        Public Event tblShotClockRowDeleted As tblShotClockRowChangeEventHandler
        
    End Class
    
End Class
