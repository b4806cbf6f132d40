Option Strict Off
Option Explicit On

Partial Public Class InformationDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class qryTeamPlayersRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NoNull() As Boolean
            Return Me.IsNull(Me.tableqryTeamPlayers.Player_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NoNull()
            Me(Me.tableqryTeamPlayers.Player_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryTeamPlayers.Player_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NameNull()
            Me(Me.tableqryTeamPlayers.Player_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosition_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryTeamPlayers.Position_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPosition_NameNull()
            Me(Me.tableqryTeamPlayers.Position_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeam_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryTeamPlayers.Team_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeam_NameNull()
            Me(Me.tableqryTeamPlayers.Team_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoach_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryTeamPlayers.Coach_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoach_NameNull()
            Me(Me.tableqryTeamPlayers.Coach_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblPlayersInFloorRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblPlayersInFloor As tblPlayersInFloorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblPlayersInFloor = CType(Me.Table,tblPlayersInFloorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblPlayersInFloor.PlayerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerID' in table 'tblPlayersInFloor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPlayersInFloor.PlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblPlayersRow() As tblPlayersRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblPlayerstblPlayersInFloor")),tblPlayersRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblPlayerstblPlayersInFloor"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayerIDNull() As Boolean
            Return Me.IsNull(Me.tabletblPlayersInFloor.PlayerIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayerIDNull()
            Me(Me.tabletblPlayersInFloor.PlayerIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class qryPlayersInBenchRow
        Inherits Global.System.Data.DataRow
        
        Private tableqryPlayersInBench As qryPlayersInBenchDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableqryPlayersInBench = CType(Me.Table,qryPlayersInBenchDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInBench.PlayerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerID' in table 'qryPlayersInBench' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInBench.PlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeamID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInBench.TeamIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeamID' in table 'qryPlayersInBench' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInBench.TeamIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_No() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInBench.Player_NoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_No' in table 'qryPlayersInBench' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInBench.Player_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInBench.Player_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_Name' in table 'qryPlayersInBench' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInBench.Player_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Position_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInBench.Position_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Position_Name' in table 'qryPlayersInBench' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInBench.Position_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Team_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInBench.Team_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Team_Name' in table 'qryPlayersInBench' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInBench.Team_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Coach_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInBench.Coach_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Coach_Name' in table 'qryPlayersInBench' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInBench.Coach_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerNameNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInBench.PlayerNameNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerNameNo' in table 'qryPlayersInBench' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInBench.PlayerNameNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayerIDNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInBench.PlayerIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayerIDNull()
            Me(Me.tableqryPlayersInBench.PlayerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamIDNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInBench.TeamIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamIDNull()
            Me(Me.tableqryPlayersInBench.TeamIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NoNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInBench.Player_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NoNull()
            Me(Me.tableqryPlayersInBench.Player_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInBench.Player_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NameNull()
            Me(Me.tableqryPlayersInBench.Player_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosition_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInBench.Position_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPosition_NameNull()
            Me(Me.tableqryPlayersInBench.Position_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeam_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInBench.Team_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeam_NameNull()
            Me(Me.tableqryPlayersInBench.Team_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoach_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInBench.Coach_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoach_NameNull()
            Me(Me.tableqryPlayersInBench.Coach_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayerNameNoNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInBench.PlayerNameNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayerNameNoNull()
            Me(Me.tableqryPlayersInBench.PlayerNameNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblConferenceRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblConference As tblConferenceDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblConference = CType(Me.Table,tblConferenceDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ConferenceID() As Integer
            Get
                Return CType(Me(Me.tabletblConference.ConferenceIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblConference.ConferenceIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Conference_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblConference.Conference_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Conference_Name' in table 'tblConference' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblConference.Conference_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConference_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblConference.Conference_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConference_NameNull()
            Me(Me.tabletblConference.Conference_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class qryPlayersInFloorRow
        Inherits Global.System.Data.DataRow
        
        Private tableqryPlayersInFloor As qryPlayersInFloorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableqryPlayersInFloor = CType(Me.Table,qryPlayersInFloorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInFloor.PlayerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerID' in table 'qryPlayersInFloor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInFloor.PlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeamID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInFloor.TeamIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeamID' in table 'qryPlayersInFloor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInFloor.TeamIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_No() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInFloor.Player_NoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_No' in table 'qryPlayersInFloor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInFloor.Player_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInFloor.Player_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_Name' in table 'qryPlayersInFloor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInFloor.Player_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Position_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInFloor.Position_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Position_Name' in table 'qryPlayersInFloor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInFloor.Position_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Team_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInFloor.Team_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Team_Name' in table 'qryPlayersInFloor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInFloor.Team_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Coach_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInFloor.Coach_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Coach_Name' in table 'qryPlayersInFloor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInFloor.Coach_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerNameNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersInFloor.PlayerNameNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerNameNo' in table 'qryPlayersInFloor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersInFloor.PlayerNameNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayerIDNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInFloor.PlayerIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayerIDNull()
            Me(Me.tableqryPlayersInFloor.PlayerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamIDNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInFloor.TeamIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamIDNull()
            Me(Me.tableqryPlayersInFloor.TeamIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NoNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInFloor.Player_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NoNull()
            Me(Me.tableqryPlayersInFloor.Player_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInFloor.Player_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NameNull()
            Me(Me.tableqryPlayersInFloor.Player_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosition_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInFloor.Position_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPosition_NameNull()
            Me(Me.tableqryPlayersInFloor.Position_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeam_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInFloor.Team_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeam_NameNull()
            Me(Me.tableqryPlayersInFloor.Team_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoach_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInFloor.Coach_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoach_NameNull()
            Me(Me.tableqryPlayersInFloor.Coach_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayerNameNoNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersInFloor.PlayerNameNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayerNameNoNull()
            Me(Me.tableqryPlayersInFloor.PlayerNameNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblUmpireRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblUmpire As tblUmpireDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblUmpire = CType(Me.Table,tblUmpireDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UmpireID() As Integer
            Get
                Return CType(Me(Me.tabletblUmpire.UmpireIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblUmpire.UmpireIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Umpire_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblUmpire.Umpire_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Umpire_Name' in table 'tblUmpire' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblUmpire.Umpire_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUmpire_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblUmpire.Umpire_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUmpire_NameNull()
            Me(Me.tabletblUmpire.Umpire_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblSecondaryRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSecondary As tblSecondaryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSecondary = CType(Me.Table,tblSecondaryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SecondaryID() As Integer
            Get
                Return CType(Me(Me.tabletblSecondary.SecondaryIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblSecondary.SecondaryIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Secondary_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSecondary.Secondary_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Secondary_Name' in table 'tblSecondary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSecondary.Secondary_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSecondary_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblSecondary.Secondary_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSecondary_NameNull()
            Me(Me.tabletblSecondary.Secondary_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblAScorerRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblAScorer As tblAScorerDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblAScorer = CType(Me.Table,tblAScorerDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AScorerID() As Integer
            Get
                Return CType(Me(Me.tabletblAScorer.AScorerIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblAScorer.AScorerIDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
