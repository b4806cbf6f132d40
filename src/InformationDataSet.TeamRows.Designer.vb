Partial Public Class InformationDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class qryColorsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.qryColorsRowDeletedEvent) Is Nothing) Then
                RaiseEvent qryColorsRowDeleted(Me, New qryColorsRowChangeEvent(CType(e.Row,qryColorsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.qryColorsRowDeletingEvent) Is Nothing) Then
                RaiseEvent qryColorsRowDeleting(Me, New qryColorsRowChangeEvent(CType(e.Row,qryColorsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveqryColorsRow(ByVal row As qryColorsRow)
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
            attribute2.FixedValue = "qryColorsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblScorerRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblScorer As tblScorerDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblScorer = CType(Me.Table,tblScorerDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScorerID() As Integer
            Get
                Return CType(Me(Me.tabletblScorer.ScorerIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblScorer.ScorerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Scorer_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblScorer.Scorer_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Scorer_Name' in table 'tblScorer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblScorer.Scorer_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScorer_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblScorer.Scorer_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScorer_NameNull()
            Me(Me.tabletblScorer.Scorer_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblShotClockRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblShotClock As tblShotClockDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblShotClock = CType(Me.Table,tblShotClockDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShotClockID() As Integer
            Get
                Return CType(Me(Me.tabletblShotClock.ShotClockIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblShotClock.ShotClockIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShotClock_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblShotClock.ShotClock_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShotClock_Name' in table 'tblShotClock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblShotClock.ShotClock_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShotClock_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblShotClock.ShotClock_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShotClock_NameNull()
            Me(Me.tabletblShotClock.ShotClock_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblSiteRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSite As tblSiteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSite = CType(Me.Table,tblSiteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteID() As Integer
            Get
                Return CType(Me(Me.tabletblSite.SiteIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblSite.SiteIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Site_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.Site_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Site_Name' in table 'tblSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.Site_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSite_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.Site_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSite_NameNull()
            Me(Me.tabletblSite.Site_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblTimerRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblTimer As tblTimerDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblTimer = CType(Me.Table,tblTimerDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TimerID() As Integer
            Get
                Return CType(Me(Me.tabletblTimer.TimerIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblTimer.TimerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Timer_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblTimer.Timer_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Timer_Name' in table 'tblTimer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTimer.Timer_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimer_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblTimer.Timer_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimer_NameNull()
            Me(Me.tabletblTimer.Timer_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblPlayersRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblPlayers As tblPlayersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblPlayers = CType(Me.Table,tblPlayersDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerID() As Integer
            Get
                Return CType(Me(Me.tabletblPlayers.PlayerIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblPlayers.PlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_No() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblPlayers.Player_NoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_No' in table 'tblPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPlayers.Player_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPlayers.Player_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_Name' in table 'tblPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPlayers.Player_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Position_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPlayers.Position_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Position_Name' in table 'tblPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPlayers.Position_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NoNull() As Boolean
            Return Me.IsNull(Me.tabletblPlayers.Player_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NoNull()
            Me(Me.tabletblPlayers.Player_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblPlayers.Player_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NameNull()
            Me(Me.tabletblPlayers.Player_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosition_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblPlayers.Position_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPosition_NameNull()
            Me(Me.tabletblPlayers.Position_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblTeamPlayersRows() As tblTeamPlayersRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("tblPlayerstblTeamPlayers")),tblTeamPlayersRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblPlayersInFloorRows() As tblPlayersInFloorRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("tblPlayerstblPlayersInFloor")),tblPlayersInFloorRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblPlayersStarterRows() As tblPlayersStarterRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("tblPlayerstblPlayersStarter")),tblPlayersStarterRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblTeamRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblTeam As tblTeamDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblTeam = CType(Me.Table,tblTeamDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeamID() As Integer
            Get
                Return CType(Me(Me.tabletblTeam.TeamIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblTeam.TeamIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Team_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblTeam.Team_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Team_Name' in table 'tblTeam' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTeam.Team_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Coach_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblTeam.Coach_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Coach_Name' in table 'tblTeam' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTeam.Coach_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ACoach_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblTeam.ACoach_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ACoach_Name' in table 'tblTeam' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTeam.ACoach_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeam_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblTeam.Team_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeam_NameNull()
            Me(Me.tabletblTeam.Team_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoach_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblTeam.Coach_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoach_NameNull()
            Me(Me.tabletblTeam.Coach_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsACoach_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblTeam.ACoach_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetACoach_NameNull()
            Me(Me.tabletblTeam.ACoach_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblTeamPlayersRows() As tblTeamPlayersRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("tblTeamtblTeamPlayers")),tblTeamPlayersRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblPlayersStarterRows() As tblPlayersStarterRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("tblTeamtblPlayersStarter")),tblPlayersStarterRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblTeamPlayersRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblTeamPlayers As tblTeamPlayersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblTeamPlayers = CType(Me.Table,tblTeamPlayersDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblTeamPlayers.PlayerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerID' in table 'tblTeamPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTeamPlayers.PlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeamID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblTeamPlayers.TeamIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeamID' in table 'tblTeamPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTeamPlayers.TeamIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblPlayersRow() As tblPlayersRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblPlayerstblTeamPlayers")),tblPlayersRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblPlayerstblTeamPlayers"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblTeamRow() As tblTeamRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblTeamtblTeamPlayers")),tblTeamRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblTeamtblTeamPlayers"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayerIDNull() As Boolean
            Return Me.IsNull(Me.tabletblTeamPlayers.PlayerIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayerIDNull()
            Me(Me.tabletblTeamPlayers.PlayerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamIDNull() As Boolean
            Return Me.IsNull(Me.tabletblTeamPlayers.TeamIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamIDNull()
            Me(Me.tabletblTeamPlayers.TeamIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class qryTeamPlayersRow
        Inherits Global.System.Data.DataRow
        
        Private tableqryTeamPlayers As qryTeamPlayersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableqryTeamPlayers = CType(Me.Table,qryTeamPlayersDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryTeamPlayers.PlayerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerID' in table 'qryTeamPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryTeamPlayers.PlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeamID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryTeamPlayers.TeamIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeamID' in table 'qryTeamPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryTeamPlayers.TeamIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_No() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryTeamPlayers.Player_NoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_No' in table 'qryTeamPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryTeamPlayers.Player_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryTeamPlayers.Player_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_Name' in table 'qryTeamPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryTeamPlayers.Player_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Position_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryTeamPlayers.Position_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Position_Name' in table 'qryTeamPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryTeamPlayers.Position_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Team_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryTeamPlayers.Team_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Team_Name' in table 'qryTeamPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryTeamPlayers.Team_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Coach_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryTeamPlayers.Coach_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Coach_Name' in table 'qryTeamPlayers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryTeamPlayers.Coach_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayerIDNull() As Boolean
            Return Me.IsNull(Me.tableqryTeamPlayers.PlayerIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayerIDNull()
            Me(Me.tableqryTeamPlayers.PlayerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamIDNull() As Boolean
            Return Me.IsNull(Me.tableqryTeamPlayers.TeamIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamIDNull()
            Me(Me.tableqryTeamPlayers.TeamIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
