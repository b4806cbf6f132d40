Option Strict Off
Option Explicit On

Partial Public Class InformationDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblAScorerRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AScorer_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAScorer.AScorer_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AScorer_Name' in table 'tblAScorer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAScorer.AScorer_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAScorer_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblAScorer.AScorer_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAScorer_NameNull()
            Me(Me.tabletblAScorer.AScorer_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblPlayersStarterRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblPlayersStarter As tblPlayersStarterDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblPlayersStarter = CType(Me.Table,tblPlayersStarterDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblPlayersStarter.PlayerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerID' in table 'tblPlayersStarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPlayersStarter.PlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeamID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblPlayersStarter.TeamIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeamID' in table 'tblPlayersStarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPlayersStarter.TeamIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblPlayersRow() As tblPlayersRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblPlayerstblPlayersStarter")),tblPlayersRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblPlayerstblPlayersStarter"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblTeamRow() As tblTeamRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblTeamtblPlayersStarter")),tblTeamRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblTeamtblPlayersStarter"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayerIDNull() As Boolean
            Return Me.IsNull(Me.tabletblPlayersStarter.PlayerIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayerIDNull()
            Me(Me.tabletblPlayersStarter.PlayerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamIDNull() As Boolean
            Return Me.IsNull(Me.tabletblPlayersStarter.TeamIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamIDNull()
            Me(Me.tabletblPlayersStarter.TeamIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblReferenceRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblReference As tblReferenceDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblReference = CType(Me.Table,tblReferenceDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsActivated() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblReference.IsActivatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsActivated' in table 'tblReference' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReference.IsActivatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property eMailAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblReference.eMailAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'eMailAddress' in table 'tblReference' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReference.eMailAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ActivationCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblReference.ActivationCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActivationCode' in table 'tblReference' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReference.ActivationCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExpiryDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblReference.ExpiryDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExpiryDate' in table 'tblReference' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReference.ExpiryDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsActivatedNull() As Boolean
            Return Me.IsNull(Me.tabletblReference.IsActivatedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsActivatedNull()
            Me(Me.tabletblReference.IsActivatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IseMailAddressNull() As Boolean
            Return Me.IsNull(Me.tabletblReference.eMailAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SeteMailAddressNull()
            Me(Me.tabletblReference.eMailAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActivationCodeNull() As Boolean
            Return Me.IsNull(Me.tabletblReference.ActivationCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActivationCodeNull()
            Me(Me.tabletblReference.ActivationCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExpiryDateNull() As Boolean
            Return Me.IsNull(Me.tabletblReference.ExpiryDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExpiryDateNull()
            Me(Me.tabletblReference.ExpiryDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblTertiaryRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblTertiary As tblTertiaryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblTertiary = CType(Me.Table,tblTertiaryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TertiaryID() As Integer
            Get
                Return CType(Me(Me.tabletblTertiary.TertiaryIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblTertiary.TertiaryIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tertiary_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblTertiary.Tertiary_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tertiary_Name' in table 'tblTertiary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTertiary.Tertiary_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTertiary_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblTertiary.Tertiary_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTertiary_NameNull()
            Me(Me.tabletblTertiary.Tertiary_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class qryPlayersStarterRow
        Inherits Global.System.Data.DataRow
        
        Private tableqryPlayersStarter As qryPlayersStarterDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableqryPlayersStarter = CType(Me.Table,qryPlayersStarterDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersStarter.PlayerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerID' in table 'qryPlayersStarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersStarter.PlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_No() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersStarter.Player_NoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_No' in table 'qryPlayersStarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersStarter.Player_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersStarter.Player_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_Name' in table 'qryPlayersStarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersStarter.Player_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Position_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersStarter.Position_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Position_Name' in table 'qryPlayersStarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersStarter.Position_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeamID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersStarter.TeamIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeamID' in table 'qryPlayersStarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersStarter.TeamIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Team_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersStarter.Team_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Team_Name' in table 'qryPlayersStarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersStarter.Team_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Coach_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersStarter.Coach_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Coach_Name' in table 'qryPlayersStarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersStarter.Coach_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ACoach_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersStarter.ACoach_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ACoach_Name' in table 'qryPlayersStarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersStarter.ACoach_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerNameNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryPlayersStarter.PlayerNameNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerNameNo' in table 'qryPlayersStarter' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryPlayersStarter.PlayerNameNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayerIDNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersStarter.PlayerIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayerIDNull()
            Me(Me.tableqryPlayersStarter.PlayerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NoNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersStarter.Player_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NoNull()
            Me(Me.tableqryPlayersStarter.Player_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersStarter.Player_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NameNull()
            Me(Me.tableqryPlayersStarter.Player_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosition_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersStarter.Position_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPosition_NameNull()
            Me(Me.tableqryPlayersStarter.Position_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamIDNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersStarter.TeamIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamIDNull()
            Me(Me.tableqryPlayersStarter.TeamIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeam_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersStarter.Team_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeam_NameNull()
            Me(Me.tableqryPlayersStarter.Team_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoach_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersStarter.Coach_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoach_NameNull()
            Me(Me.tableqryPlayersStarter.Coach_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsACoach_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersStarter.ACoach_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetACoach_NameNull()
            Me(Me.tableqryPlayersStarter.ACoach_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayerNameNoNull() As Boolean
            Return Me.IsNull(Me.tableqryPlayersStarter.PlayerNameNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayerNameNoNull()
            Me(Me.tableqryPlayersStarter.PlayerNameNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class qryStartingPlayersInBenchRow
        Inherits Global.System.Data.DataRow
        
        Private tableqryStartingPlayersInBench As qryStartingPlayersInBenchDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableqryStartingPlayersInBench = CType(Me.Table,qryStartingPlayersInBenchDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryStartingPlayersInBench.PlayerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerID' in table 'qryStartingPlayersInBench' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryStartingPlayersInBench.PlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeamID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryStartingPlayersInBench.TeamIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeamID' in table 'qryStartingPlayersInBench' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryStartingPlayersInBench.TeamIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_No() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableqryStartingPlayersInBench.Player_NoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_No' in table 'qryStartingPlayersInBench' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryStartingPlayersInBench.Player_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Player_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryStartingPlayersInBench.Player_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player_Name' in table 'qryStartingPlayersInBench' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryStartingPlayersInBench.Player_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Position_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryStartingPlayersInBench.Position_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Position_Name' in table 'qryStartingPlayersInBench' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryStartingPlayersInBench.Position_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Team_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryStartingPlayersInBench.Team_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Team_Name' in table 'qryStartingPlayersInBench' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryStartingPlayersInBench.Team_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Coach_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryStartingPlayersInBench.Coach_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Coach_Name' in table 'qryStartingPlayersInBench' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryStartingPlayersInBench.Coach_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerNameNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableqryStartingPlayersInBench.PlayerNameNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlayerNameNo' in table 'qryStartingPlayersInBench' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableqryStartingPlayersInBench.PlayerNameNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayerIDNull() As Boolean
            Return Me.IsNull(Me.tableqryStartingPlayersInBench.PlayerIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayerIDNull()
            Me(Me.tableqryStartingPlayersInBench.PlayerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamIDNull() As Boolean
            Return Me.IsNull(Me.tableqryStartingPlayersInBench.TeamIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamIDNull()
            Me(Me.tableqryStartingPlayersInBench.TeamIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NoNull() As Boolean
            Return Me.IsNull(Me.tableqryStartingPlayersInBench.Player_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NoNull()
            Me(Me.tableqryStartingPlayersInBench.Player_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlayer_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryStartingPlayersInBench.Player_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlayer_NameNull()
            Me(Me.tableqryStartingPlayersInBench.Player_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosition_NameNull() As Boolean
            Return Me.IsNull(Me.tableqryStartingPlayersInBench.Position_NameColumn)
        End Function
        
    End Class
    
End Class
