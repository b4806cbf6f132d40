'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("InformationDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class InformationDataSet
    Inherits Global.System.Data.DataSet
    
    Private tabletblScorer As tblScorerDataTable
    
    Private tabletblShotClock As tblShotClockDataTable
    
    Private tabletblSite As tblSiteDataTable
    
    Private tabletblTimer As tblTimerDataTable
    
    Private tabletblPlayers As tblPlayersDataTable
    
    Private tabletblTeam As tblTeamDataTable
    
    Private tabletblTeamPlayers As tblTeamPlayersDataTable
    
    Private tableqryTeamPlayers As qryTeamPlayersDataTable
    
    Private tabletblPlayersInFloor As tblPlayersInFloorDataTable
    
    Private tableqryPlayersInBench As qryPlayersInBenchDataTable
    
    Private tabletblConference As tblConferenceDataTable
    
    Private tableqryPlayersInFloor As qryPlayersInFloorDataTable
    
    Private tabletblUmpire As tblUmpireDataTable
    
    Private tabletblSecondary As tblSecondaryDataTable
    
    Private tabletblAScorer As tblAScorerDataTable
    
    Private tabletblPlayersStarter As tblPlayersStarterDataTable
    
    Private tabletblReference As tblReferenceDataTable
    
    Private tabletblTertiary As tblTertiaryDataTable
    
    Private tableqryPlayersStarter As qryPlayersStarterDataTable
    
    Private tableqryStartingPlayersInBench As qryStartingPlayersInBenchDataTable
    
    Private tabletblColors As tblColorsDataTable
    
    Private tableqryColors As qryColorsDataTable
    
    Private relationtblPlayerstblTeamPlayers As Global.System.Data.DataRelation
    
    Private relationtblTeamtblTeamPlayers As Global.System.Data.DataRelation
    
    Private relationtblPlayerstblPlayersInFloor As Global.System.Data.DataRelation
    
    Private relationtblPlayerstblPlayersStarter As Global.System.Data.DataRelation
    
    Private relationtblTeamtblPlayersStarter As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("tblScorer")) Is Nothing) Then
                MyBase.Tables.Add(New tblScorerDataTable(ds.Tables("tblScorer")))
            End If
            If (Not (ds.Tables("tblShotClock")) Is Nothing) Then
                MyBase.Tables.Add(New tblShotClockDataTable(ds.Tables("tblShotClock")))
            End If
            If (Not (ds.Tables("tblSite")) Is Nothing) Then
                MyBase.Tables.Add(New tblSiteDataTable(ds.Tables("tblSite")))
            End If
            If (Not (ds.Tables("tblTimer")) Is Nothing) Then
                MyBase.Tables.Add(New tblTimerDataTable(ds.Tables("tblTimer")))
            End If
            If (Not (ds.Tables("tblPlayers")) Is Nothing) Then
                MyBase.Tables.Add(New tblPlayersDataTable(ds.Tables("tblPlayers")))
            End If
            If (Not (ds.Tables("tblTeam")) Is Nothing) Then
                MyBase.Tables.Add(New tblTeamDataTable(ds.Tables("tblTeam")))
            End If
            If (Not (ds.Tables("tblTeamPlayers")) Is Nothing) Then
                MyBase.Tables.Add(New tblTeamPlayersDataTable(ds.Tables("tblTeamPlayers")))
            End If
            If (Not (ds.Tables("qryTeamPlayers")) Is Nothing) Then
                MyBase.Tables.Add(New qryTeamPlayersDataTable(ds.Tables("qryTeamPlayers")))
            End If
            If (Not (ds.Tables("tblPlayersInFloor")) Is Nothing) Then
                MyBase.Tables.Add(New tblPlayersInFloorDataTable(ds.Tables("tblPlayersInFloor")))
            End If
            If (Not (ds.Tables("qryPlayersInBench")) Is Nothing) Then
                MyBase.Tables.Add(New qryPlayersInBenchDataTable(ds.Tables("qryPlayersInBench")))
            End If
            If (Not (ds.Tables("tblConference")) Is Nothing) Then
                MyBase.Tables.Add(New tblConferenceDataTable(ds.Tables("tblConference")))
            End If
            If (Not (ds.Tables("qryPlayersInFloor")) Is Nothing) Then
                MyBase.Tables.Add(New qryPlayersInFloorDataTable(ds.Tables("qryPlayersInFloor")))
            End If
            If (Not (ds.Tables("tblUmpire")) Is Nothing) Then
                MyBase.Tables.Add(New tblUmpireDataTable(ds.Tables("tblUmpire")))
            End If
            If (Not (ds.Tables("tblSecondary")) Is Nothing) Then
                MyBase.Tables.Add(New tblSecondaryDataTable(ds.Tables("tblSecondary")))
            End If
            If (Not (ds.Tables("tblAScorer")) Is Nothing) Then
                MyBase.Tables.Add(New tblAScorerDataTable(ds.Tables("tblAScorer")))
            End If
            If (Not (ds.Tables("tblPlayersStarter")) Is Nothing) Then
                MyBase.Tables.Add(New tblPlayersStarterDataTable(ds.Tables("tblPlayersStarter")))
            End If
            If (Not (ds.Tables("tblReference")) Is Nothing) Then
                MyBase.Tables.Add(New tblReferenceDataTable(ds.Tables("tblReference")))
            End If
            If (Not (ds.Tables("tblTertiary")) Is Nothing) Then
                MyBase.Tables.Add(New tblTertiaryDataTable(ds.Tables("tblTertiary")))
            End If
            If (Not (ds.Tables("qryPlayersStarter")) Is Nothing) Then
                MyBase.Tables.Add(New qryPlayersStarterDataTable(ds.Tables("qryPlayersStarter")))
            End If
            If (Not (ds.Tables("qryStartingPlayersInBench")) Is Nothing) Then
                MyBase.Tables.Add(New qryStartingPlayersInBenchDataTable(ds.Tables("qryStartingPlayersInBench")))
            End If
            If (Not (ds.Tables("tblColors")) Is Nothing) Then
                MyBase.Tables.Add(New tblColorsDataTable(ds.Tables("tblColors")))
            End If
            If (Not (ds.Tables("qryColors")) Is Nothing) Then
                MyBase.Tables.Add(New qryColorsDataTable(ds.Tables("qryColors")))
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
    Public ReadOnly Property tblScorer() As tblScorerDataTable
        Get
            Return Me.tabletblScorer
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblShotClock() As tblShotClockDataTable
        Get
            Return Me.tabletblShotClock
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSite() As tblSiteDataTable
        Get
            Return Me.tabletblSite
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblTimer() As tblTimerDataTable
        Get
            Return Me.tabletblTimer
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblPlayers() As tblPlayersDataTable
        Get
            Return Me.tabletblPlayers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblTeam() As tblTeamDataTable
        Get
            Return Me.tabletblTeam
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblTeamPlayers() As tblTeamPlayersDataTable
        Get
            Return Me.tabletblTeamPlayers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property qryTeamPlayers() As qryTeamPlayersDataTable
        Get
            Return Me.tableqryTeamPlayers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblPlayersInFloor() As tblPlayersInFloorDataTable
        Get
            Return Me.tabletblPlayersInFloor
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property qryPlayersInBench() As qryPlayersInBenchDataTable
        Get
            Return Me.tableqryPlayersInBench
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblConference() As tblConferenceDataTable
        Get
            Return Me.tabletblConference
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property qryPlayersInFloor() As qryPlayersInFloorDataTable
        Get
            Return Me.tableqryPlayersInFloor
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblUmpire() As tblUmpireDataTable
        Get
            Return Me.tabletblUmpire
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSecondary() As tblSecondaryDataTable
        Get
            Return Me.tabletblSecondary
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblAScorer() As tblAScorerDataTable
        Get
            Return Me.tabletblAScorer
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblPlayersStarter() As tblPlayersStarterDataTable
        Get
            Return Me.tabletblPlayersStarter
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblReference() As tblReferenceDataTable
        Get
            Return Me.tabletblReference
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblTertiary() As tblTertiaryDataTable
        Get
            Return Me.tabletblTertiary
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property qryPlayersStarter() As qryPlayersStarterDataTable
        Get
            Return Me.tableqryPlayersStarter
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property qryStartingPlayersInBench() As qryStartingPlayersInBenchDataTable
        Get
            Return Me.tableqryStartingPlayersInBench
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblColors() As tblColorsDataTable
        Get
            Return Me.tabletblColors
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property qryColors() As qryColorsDataTable
        Get
            Return Me.tableqryColors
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
        Dim cln As InformationDataSet = CType(MyBase.Clone,InformationDataSet)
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
            If (Not (ds.Tables("tblScorer")) Is Nothing) Then
                MyBase.Tables.Add(New tblScorerDataTable(ds.Tables("tblScorer")))
            End If
            If (Not (ds.Tables("tblShotClock")) Is Nothing) Then
                MyBase.Tables.Add(New tblShotClockDataTable(ds.Tables("tblShotClock")))
            End If
            If (Not (ds.Tables("tblSite")) Is Nothing) Then
                MyBase.Tables.Add(New tblSiteDataTable(ds.Tables("tblSite")))
            End If
            If (Not (ds.Tables("tblTimer")) Is Nothing) Then
                MyBase.Tables.Add(New tblTimerDataTable(ds.Tables("tblTimer")))
            End If
            If (Not (ds.Tables("tblPlayers")) Is Nothing) Then
                MyBase.Tables.Add(New tblPlayersDataTable(ds.Tables("tblPlayers")))
            End If
            If (Not (ds.Tables("tblTeam")) Is Nothing) Then
                MyBase.Tables.Add(New tblTeamDataTable(ds.Tables("tblTeam")))
            End If
            If (Not (ds.Tables("tblTeamPlayers")) Is Nothing) Then
                MyBase.Tables.Add(New tblTeamPlayersDataTable(ds.Tables("tblTeamPlayers")))
            End If
            If (Not (ds.Tables("qryTeamPlayers")) Is Nothing) Then
                MyBase.Tables.Add(New qryTeamPlayersDataTable(ds.Tables("qryTeamPlayers")))
            End If
            If (Not (ds.Tables("tblPlayersInFloor")) Is Nothing) Then
                MyBase.Tables.Add(New tblPlayersInFloorDataTable(ds.Tables("tblPlayersInFloor")))
            End If
            If (Not (ds.Tables("qryPlayersInBench")) Is Nothing) Then
                MyBase.Tables.Add(New qryPlayersInBenchDataTable(ds.Tables("qryPlayersInBench")))
            End If
            If (Not (ds.Tables("tblConference")) Is Nothing) Then
                MyBase.Tables.Add(New tblConferenceDataTable(ds.Tables("tblConference")))
            End If
            If (Not (ds.Tables("qryPlayersInFloor")) Is Nothing) Then
                MyBase.Tables.Add(New qryPlayersInFloorDataTable(ds.Tables("qryPlayersInFloor")))
            End If
            If (Not (ds.Tables("tblUmpire")) Is Nothing) Then
                MyBase.Tables.Add(New tblUmpireDataTable(ds.Tables("tblUmpire")))
            End If
            If (Not (ds.Tables("tblSecondary")) Is Nothing) Then
                MyBase.Tables.Add(New tblSecondaryDataTable(ds.Tables("tblSecondary")))
            End If
            If (Not (ds.Tables("tblAScorer")) Is Nothing) Then
                MyBase.Tables.Add(New tblAScorerDataTable(ds.Tables("tblAScorer")))
            End If
            If (Not (ds.Tables("tblPlayersStarter")) Is Nothing) Then
                MyBase.Tables.Add(New tblPlayersStarterDataTable(ds.Tables("tblPlayersStarter")))
            End If
            If (Not (ds.Tables("tblReference")) Is Nothing) Then
                MyBase.Tables.Add(New tblReferenceDataTable(ds.Tables("tblReference")))
            End If
            If (Not (ds.Tables("tblTertiary")) Is Nothing) Then
                MyBase.Tables.Add(New tblTertiaryDataTable(ds.Tables("tblTertiary")))
            End If
            If (Not (ds.Tables("qryPlayersStarter")) Is Nothing) Then
                MyBase.Tables.Add(New qryPlayersStarterDataTable(ds.Tables("qryPlayersStarter")))
            End If
            If (Not (ds.Tables("qryStartingPlayersInBench")) Is Nothing) Then
                MyBase.Tables.Add(New qryStartingPlayersInBenchDataTable(ds.Tables("qryStartingPlayersInBench")))
            End If
            If (Not (ds.Tables("tblColors")) Is Nothing) Then
                MyBase.Tables.Add(New tblColorsDataTable(ds.Tables("tblColors")))
            End If
            If (Not (ds.Tables("qryColors")) Is Nothing) Then
                MyBase.Tables.Add(New qryColorsDataTable(ds.Tables("qryColors")))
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
    
End Class
