' Reads and writes teams, players and the officials, clock, site and conference lists in a Jet
' database file, and copies team rosters into shapes of the open Visio drawing. Reads open ADODB
' recordsets directly on cConnString. Writes build one SQL statement, send it through the shared
' cncom on a fresh OleDbConnection kept in cn, and then close that connection. Text values are
' made literal by doubling single quotes and placing them between quotes. The isXExist functions
' let a caller test for a clashing name before an add or an edit. StringToFormula and
' FormulaToString convert between plain text and quoted Visio cell formulas, and the roster
' loaders pass every player name through StringToFormula.
Imports JetOleDb
Imports System.Runtime.InteropServices
Module Database

    ''' <summary>
    ''' Holds the connection most recently created by a write sub. Each write replaces it, and the
    ''' ErrEvent handlers close whichever connection it holds at that moment.
    ''' </summary>
    Dim cn As OleDbConnection
    ''' <summary>
    ''' Serves both as the ADODB connection string for Recordset.Open and as the OleDbConnection
    ''' string, through the Jet 4.0 OLE DB provider. Common.ApplicationPath is joined straight to
    ''' the file name, so it must already end with a path separator for the file to be found.
    ''' </summary>
    Public cConnString As String = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & Common.ApplicationPath & "Information.mdb; Jet OLEDB:database password=YOUR_DATABASE_PASSWORD"
    ''' <summary>
    ''' Created once and reused by every write sub. Each call sets CommandText and Connection before
    ''' executing, so after a call the command still carries that call's statement. Writes are meant
    ''' to run one at a time, since they share this object and cn.
    ''' </summary>
    Dim cncom As New OleDbCommand

    ''' <summary>
    ''' Fills the given ListView with the team's rows from qryPlayersInFloor. The player number
    ''' becomes the item text, and name, position and PlayerID follow as subitems, so a caller can
    ''' read the ID back from the last column of a selected row.
    ''' </summary>
    Public Sub PlayersInFloor(ByVal TeamID As Integer, ByVal Lview As ListView)
        Dim LItem As ListViewItem
        Dim rs As New ADODB.Recordset
        ' TeamID is an Integer, so concatenating it gives a plain number in the WHERE clause with
        ' no quoting needed.
        rs.Open("Select * from qryPlayersInFloor Where TeamID = " & TeamID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        On Error GoTo ErrEvent
        ' The list is cleared before rows are read, so it shows only this team, and an empty
        ' result leaves it empty.
        Lview.Items.Clear()
        With rs
            If .RecordCount > 0 Then
                ' MoveLast followed by MoveFirst leaves the cursor on the first row before the
                ' loop walks forward with MoveNext until EOF.
                .MoveLast()
                .MoveFirst()
                Do Until .EOF
                    ' The Add and SubItems.Add calls fill columns in the order number, name,
                    ' position, ID, so the ListView's columns must be defined in that order.
                    LItem = Lview.Items.Add(.Fields("Player_No").Value)
                    LItem.SubItems.Add(.Fields("Player_Name").Value)
                    LItem.SubItems.Add(.Fields("Position_Name").Value)
                    LItem.SubItems.Add(.Fields("PlayerID").Value)
                    .MoveNext()
                Loop
            End If
        End With
        ' On success the recordset is closed here and execution falls through into ErrEvent. The
        ' State test there then finds it already closed and skips a second Close.
        rs.Close()
ErrEvent:
        ' After an error the same test closes a recordset that is still open. This handler does
        ' not raise the error again, so the caller sees a partly filled or empty list rather than
        ' an exception.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
    End Sub

    ''' <summary>
    ''' Writes each of the team's players into a consecutive pair of shapes on the first page.
    ''' </summary>
    Public Sub LoadPlayersAJ(ByVal TeamID As Integer, ByVal Shape As Microsoft.Office.Interop.Visio.Shape)
        Dim VisioShapeEditBox As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeText As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeID As Integer
        Dim rs As New ADODB.Recordset

        ' The name shape number is 724 plus GetMainShapeID(Shape), and the number shape for the
        ' same row is 18 higher. If GetMainShapeID returns 2, the first player's name goes to
        ' Sheet.726 and number to Sheet.744, and the second player's to Sheet.727 and Sheet.745.
        ' The two ranges stay apart for up to 18 players.
        ShapeID = 724 + GetMainShapeID(Shape)
        On Error GoTo ErrEvent
        ' The query opens after On Error is set, so a failed open also lands in ErrEvent, and the
        ' sub returns without raising anything.
        rs.Open("Select * from qryTeamPlayers Where TeamID = " & TeamID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        With rs
            If .RecordCount > 0 Then
                .MoveLast()
                .MoveFirst()
                Do Until .EOF
                    ' Shapes are looked up by their "Sheet.N" name on the first page, one pair
                    ' per player row, in query order. If the team has more players than the sheet
                    ' has shapes, the lookup fails and jumps to ErrEvent. Players written before
                    ' that stay on the page.
                    ShapeText = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & (ShapeID + 18))
                    VisioShapeEditBox = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & ShapeID)
                    ' The number value is assigned as a bare formula, so Visio evaluates it as a
                    ' number. The name goes through StringToFormula and becomes a quoted string
                    ' literal, so spaces, colons or brackets in a name are not parsed as formula
                    ' syntax.
                    ShapeText.Cells("User.PlayerNo").Formula = .Fields("Player_No").Value
                    VisioShapeEditBox.Cells("User.PlayerName").Formula = StringToFormula(.Fields("Player_Name").Value)
                    ' Both shape numbers are derived from ShapeID, so one increment moves the name
                    ' shape and the number shape to the next pair.
                    ShapeID = ShapeID + 1
                    .MoveNext()
                Loop
            End If
        End With
        rs.Close()
ErrEvent:
        ' As in PlayersInFloor, an error stops the fill without being raised again. Shapes written
        ' before the error keep their new values.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
    End Sub

    ''' <summary>
    ''' Follows the same steps as LoadPlayersAJ, but the name shapes start at 916 plus
    ''' GetMainShapeID(Shape). With GetMainShapeID returning 2, the first name goes to Sheet.918 and
    ''' its number to Sheet.936.
    ''' </summary>
    Public Sub LoadPlayersBJ(ByVal TeamID As Integer, ByVal Shape As Microsoft.Office.Interop.Visio.Shape)
        Dim VisioShapeEditBox As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeText As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeID As Integer
        Dim rs As New ADODB.Recordset

        ' The offset of 18 between the name shape and the number shape is the same as in
        ' LoadPlayersAJ, so one player table fills either block of shapes.
        ShapeID = 916 + GetMainShapeID(Shape)
        On Error GoTo ErrEvent
        rs.Open("Select * from qryTeamPlayers Where TeamID = " & TeamID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        With rs
            If .RecordCount > 0 Then
                .MoveLast()
                .MoveFirst()
                Do Until .EOF
                    ShapeText = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & (ShapeID + 18))
                    VisioShapeEditBox = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & ShapeID)
                    ShapeText.Cells("User.PlayerNo").Formula = .Fields("Player_No").Value
                    VisioShapeEditBox.Cells("User.PlayerName").Formula = StringToFormula(.Fields("Player_Name").Value)
                    ShapeID = ShapeID + 1
                    .MoveNext()
                Loop
            End If
        End With
        rs.Close()
ErrEvent:
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
    End Sub

    ''' <summary>
    ''' Writes the team's roster into two fixed runs of shapes on page 1, numbers from Sheet.182 and
    ''' names from Sheet.302, one shape of each per player in query order. For example, the third
    ''' player's number goes to Sheet.184 and name to Sheet.304.
    ''' </summary>
    Public Sub LoadPlayersAE(ByVal TeamID As Integer, ByVal Shape As Microsoft.Office.Interop.Visio.Shape)
        Dim VisioShapeEditBox As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeText As Microsoft.Office.Interop.Visio.Shape
        Dim NumShapeID As Integer
        Dim TextShapeID As Integer
        Dim rs As New ADODB.Recordset

        NumShapeID = 182
        TextShapeID = 302
        On Error GoTo ErrEvent
        ' Any failure from here on, including a missing shape once the roster runs past the
        ' prepared shapes, jumps to ErrEvent and ends the fill quietly.
        rs.Open("Select * from qryTeamPlayers Where TeamID = " & TeamID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        With rs
            If .RecordCount > 0 Then
                .MoveLast()
                .MoveFirst()
                Do Until .EOF
                    ' Here ShapeText holds the number shape and VisioShapeEditBox the name shape.
                    ' The values go into shape data cells, Prop.Number and Prop.PlayerName, rather
                    ' than the User cells used by the AJ and BJ loaders.
                    ShapeText = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & NumShapeID)
                    VisioShapeEditBox = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & TextShapeID)
                    ShapeText.Cells("Prop.Number").Formula = .Fields("Player_No").Value
                    VisioShapeEditBox.Cells("Prop.PlayerName").Formula = StringToFormula(.Fields("Player_Name").Value)
                    ' The two counters always advance together, so the number shape and the name
                    ' shape for one player stay 120 apart.
                    NumShapeID = NumShapeID + 1
                    TextShapeID = TextShapeID + 1
                    .MoveNext()
                Loop
            End If
        End With
        rs.Close()
ErrEvent:
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
    End Sub

    ''' <summary>
    ''' Has the same layout and shape numbers as LoadPlayersAE, but every lookup goes to page 2 of
    ''' the active document. Pages.Item is indexed from 1, so Item(2) is the second page.
    ''' </summary>
    Public Sub LoadPlayersBE(ByVal TeamID As Integer, ByVal Shape As Microsoft.Office.Interop.Visio.Shape)
        Dim VisioShapeEditBox As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeText As Microsoft.Office.Interop.Visio.Shape
        Dim NumShapeID As Integer
        Dim TextShapeID As Integer
        Dim rs As New ADODB.Recordset

        NumShapeID = 182
        TextShapeID = 302
        On Error GoTo ErrEvent
        rs.Open("Select * from qryTeamPlayers Where TeamID = " & TeamID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        With rs
            If .RecordCount > 0 Then
                .MoveLast()
                .MoveFirst()
                Do Until .EOF
                    ' Both lookups name page 2. Changing the page here without changing the next
                    ' line would split a player's number and name across pages.
                    ShapeText = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Sheet." & NumShapeID)
                    VisioShapeEditBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Sheet." & TextShapeID)
                    ShapeText.Cells("Prop.Number").Formula = .Fields("Player_No").Value
                    VisioShapeEditBox.Cells("Prop.PlayerName").Formula = StringToFormula(.Fields("Player_Name").Value)
                    NumShapeID = NumShapeID + 1
                    TextShapeID = TextShapeID + 1
                    .MoveNext()
                Loop
            End If
        End With
        rs.Close()
ErrEvent:
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
    End Sub

    ''' <summary>
    ''' Inserts one (TeamID, PlayerID) row. Nothing here checks for an existing pair, so calling it
    ''' twice for the same player adds a second row unless the table itself refuses it.
    ''' </summary>
    Public Sub SavePlayersInFloor(ByVal TeamID As Integer, ByVal PlayerID As Integer)
        ' Any error jumps to ErrEvent, which closes the connection and raises the error again, so
        ' the caller learns that the row was not written. Every write sub here behaves this way
        ' except ActivateProduct, which shows the error itself.
        On Error GoTo ErrEvent
        ' A new connection is made for every call. cncom.Connection then refers to this same
        ' object, so closing cn closes the connection the command used.
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Insert Into tblPlayersInFloor(TeamID, PlayerID) Values (" & TeamID & "," & PlayerID & ")"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        ' On success execution runs on into ErrEvent. Closing an already closed OleDbConnection
        ' does nothing, and Err.Number is 0 there, so nothing is raised.
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        ' Err.Raise passes on the original error number, source and description, so callers can
        ' test for the same Jet error they would have seen directly.
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Mirrors SavePlayersInFloor but writes to tblPlayersStarter. The same rule about duplicate
    ''' pairs applies.
    ''' </summary>
    Public Sub SaveStartingPlayers(ByVal TeamID As Integer, ByVal PlayerID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Insert Into tblPlayersStarter(TeamID, PlayerID) Values (" & TeamID & "," & PlayerID & ")"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Removes every on-floor row for the team in one statement. A following series of
    ''' SavePlayersInFloor calls can then rebuild the list without leaving old rows behind.
    ''' </summary>
    Public Sub DeletePlayersInFloor(ByVal TeamID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ' Jet SQL accepts the Delete * form. Because the filter is only TeamID, a TeamID with no
        ' rows simply deletes nothing and raises no error.
        cncom.CommandText = "Delete * from tblPlayersInFloor Where TeamID = " & TeamID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Does for tblPlayersStarter what DeletePlayersInFloor does for the on-floor table, clearing
    ''' all rows for the team before new starters are saved.
    ''' </summary>
    Public Sub DeleteStartingPlayers(ByVal TeamID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Delete * from tblPlayersStarter Where TeamID = " & TeamID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Links an existing player to a team by inserting the pair into tblTeamPlayers. Both IDs are
    ''' Integers and go into the SQL unquoted.
    ''' </summary>
    Public Sub AddTeamPlayer(ByVal TeamID As Integer, ByVal PlayerID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Insert Into tblTeamPlayers(TeamID, PlayerID) Values (" & TeamID & "," & PlayerID & ")"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Moves a player to another team by rewriting TeamID on every tblTeamPlayers row with that
    ''' PlayerID. A player linked to several teams ends up with all of those rows pointing at
    ''' Team_ID.
    ''' </summary>
    Public Sub EditTeamPlayer(ByVal Team_ID As Integer, ByVal Player_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Update tblTeamPlayers Set TeamID = " & Team_ID & " Where PlayerID = " & Player_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves new team to database
    Public Sub AddTeam(ByVal Team_Name As String, ByVal Coach_Name As String, ByVal ACoach_Name As String)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ' Doubling single quotes keeps a name valid inside a quoted SQL literal. For example,
        ' Bears' Den becomes Bears'' Den, which Jet reads back as one quote.
        Team_Name = Replace(Team_Name, "'", "''")
        Coach_Name = Replace(Coach_Name, "'", "''")
        ACoach_Name = Replace(ACoach_Name, "'", "''")
        ' The three text values are placed between single quotes. No ID is supplied, so the new
        ' row's TeamID comes from the database, and GetTeamID can fetch it by name afterwards.
        cncom.CommandText = "Insert Into tblTeam(Team_Name, Coach_Name, ACoach_Name) Values ('" & Team_Name & "','" & Coach_Name & "','" & ACoach_Name & "')"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function save edited team to database
    Public Sub EditTeam(ByVal Team_ID As Integer, ByVal Team_Name As String, ByVal Coach_Name As String, ByVal ACoach_Name As String)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        Team_Name = Replace(Team_Name, "'", "''")
        Coach_Name = Replace(Coach_Name, "'", "''")
        ACoach_Name = Replace(ACoach_Name, "'", "''")
        ' The update is keyed on TeamID, so a team can be renamed. isTeamExist with the same ID is
        ' the matching check that the new name is not already taken by another team.
        cncom.CommandText = "Update tblTeam Set Team_Name = '" & Team_Name & "', Coach_Name = '" & Coach_Name & "', ACoach_Name = '" & ACoach_Name & "' Where TeamID = " & Team_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function deletes team from database
    Public Sub DeleteTeam(ByVal Team_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ' Only rows of tblTeam are named in this statement. Player links in other tables are not
        ' removed by this code.
        cncom.CommandText = "Delete * from tblTeam Where TeamID = " & Team_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves new player to database
    Public Sub AddPlayer(ByVal Player_No As Integer, ByVal Player_Name As String, ByVal Position_Name As String)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        Player_Name = Replace(Player_Name, "'", "''")
        Position_Name = Replace(Position_Name, "'", "''")
        ' Player_No is an Integer and goes in unquoted, while the name and position are
        ' quote-doubled and go between single quotes.
        cncom.CommandText = "Insert Into tblPlayers(Player_No, Player_Name, Position_Name) Values (" & Player_No & ",'" & Player_Name & "','" & Position_Name & "')"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function save edited player to database
    Public Sub EditPlayer(ByVal Player_No As Integer, ByVal Player_Name As String, ByVal Position_Name As String, ByVal Player_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        Player_Name = Replace(Player_Name, "'", "''")
        Position_Name = Replace(Position_Name, "'", "''")
        ' All three editable columns are written together, keyed on PlayerID, so a caller must
        ' pass the current values of any field it does not mean to change.
        cncom.CommandText = "Update tblPlayers Set Player_Name = '" & Player_Name & "', Player_No = " & Player_No & ", Position_Name = '" & Position_Name & "' Where PlayerID = " & Player_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function deletes player from database
    Public Sub DeletePlayer(ByVal Player_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ' The row is removed only from tblPlayers. Team links keyed on the same PlayerID are not
        ' named in this statement.
        cncom.CommandText = "Delete * from tblPlayers Where PlayerID = " & Player_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves new Timer to database
    Public Sub AddTimer(ByVal Timer_Name As String)
        On Error GoTo ErrEvent
        ' Quote doubling happens before the connection is created. The order does not matter,
        ' since the text is only used once the statement is built.
        Timer_Name = Replace(Timer_Name, "'", "''")
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Insert Into tblTimer(Timer_Name) Values ('" & Timer_Name & "')"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves edited Timer to database
    Public Sub EditTimer(ByVal Timer_Name As String, ByVal Timer_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        Timer_Name = Replace(Timer_Name, "'", "''")
        ' The timer is found by TimerID, so renaming works even when the old name contains quotes.
        cncom.CommandText = "Update tblTimer Set Timer_Name = '" & Timer_Name & "' Where TimerID = " & Timer_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function deletes Timer from database
    Public Sub DeleteTimer(ByVal Timer_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ' Deletes the timer by its ID. An ID with no row deletes nothing and raises no error.
        cncom.CommandText = "Delete * from tblTimer Where TimerID = " & Timer_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves new Scorer to database
    Public Sub AddScorer(ByVal Scorer_Name As String)
        On Error GoTo ErrEvent
        Scorer_Name = Replace(Scorer_Name, "'", "''")
        cn = New OleDbConnection(cConnString)
        ' Follows the same single-column insert pattern as AddTimer, here for tblScorer.
        cncom.CommandText = "Insert Into tblScorer(Scorer_Name) Values ('" & Scorer_Name & "')"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves edited Scorer to database
    Public Sub EditScorer(ByVal Scorer_Name As String, ByVal Scorer_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        Scorer_Name = Replace(Scorer_Name, "'", "''")
        ' Follows the same rename-by-ID pattern as EditTimer, keyed on ScorerID.
        cncom.CommandText = "Update tblScorer Set Scorer_Name = '" & Scorer_Name & "' Where ScorerID = " & Scorer_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function deletes Scorer from database
    Public Sub DeleteScorer(ByVal Scorer_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Delete * from tblScorer Where ScorerID = " & Scorer_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub
    'This function saves new ShotClock to database
    Public Sub AddShotClock(ByVal ShotClock_Name As String)
        On Error GoTo ErrEvent
        ShotClock_Name = Replace(ShotClock_Name, "'", "''")
        cn = New OleDbConnection(cConnString)
        ' Follows the same single-column insert pattern, here for tblShotClock.
        cncom.CommandText = "Insert Into tblShotClock(ShotClock_Name) Values ('" & ShotClock_Name & "')"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves edited ShotClock to database
    Public Sub EditShotClock(ByVal ShotClock_Name As String, ByVal ShotClock_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ShotClock_Name = Replace(ShotClock_Name, "'", "''")
        ' Renames the shot clock row whose ShotClockID matches. The new name is quote-doubled
        ' first.
        cncom.CommandText = "Update tblShotClock Set ShotClock_Name = '" & ShotClock_Name & "' Where ShotClockID = " & ShotClock_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function deletes ShotClock from database
    Public Sub DeleteShotClock(ByVal ShotClock_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Delete * from tblShotClock Where ShotClockID = " & ShotClock_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves new Site to database
    Public Sub AddSite(ByVal Site_Name As String)
        On Error GoTo ErrEvent
        Site_Name = Replace(Site_Name, "'", "''")
        cn = New OleDbConnection(cConnString)
        ' Follows the same single-column insert pattern, here for tblSite.
        cncom.CommandText = "Insert Into tblSite(Site_Name) Values ('" & Site_Name & "')"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves edited Site to database
    Public Sub EditSite(ByVal Site_Name As String, ByVal Site_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        Site_Name = Replace(Site_Name, "'", "''")
        ' Renames the site row whose SiteID matches. A pre-check with isSiteExist and the same ID
        ' keeps names distinct.
        cncom.CommandText = "Update tblSite Set Site_Name = '" & Site_Name & "' Where SiteID = " & Site_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function deletes Site from database
    Public Sub DeleteSite(ByVal Site_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ' Deletes the site by its ID. An ID with no row deletes nothing and raises no error.
        cncom.CommandText = "Delete * from tblSite Where SiteID = " & Site_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function checks if Team exists
    Public Function isTeamExist(ByVal Team_Name As String, ByVal Team_ID As Integer) As Boolean
        ' A Team_ID of 0 means the team is not saved yet, so any row with the name counts as a
        ' clash. Otherwise the team's own row is left out. If team 7 is named Hawks, then
        ' ("Hawks", 7) gives False, so an edit can keep its name, while ("Hawks", 0) gives True.
        Dim rs As New ADODB.Recordset
        Team_Name = Replace(Team_Name, "'", "''")
        If Team_ID = 0 Then
            rs.Open("Select * from tblTeam Where Team_Name = '" & Team_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("Select * from tblTeam Where Team_Name = '" & Team_Name & "' And TeamID <> " & Team_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isTeamExist = False
        With rs
            ' The result rests only on RecordCount, since rows are never read. Any count above
            ' zero means at least one other row already has the name.
            If .RecordCount > 0 Then
                isTeamExist = True
            End If
        End With
        rs.Close()
    End Function

    'This function check if Player exists
    Public Function isPlayerExist(ByVal Player_Name As String, ByVal Player_ID As Integer) As Boolean
        ' Applies the same rule as isTeamExist to tblPlayers: an ID of 0 checks every row, and a
        ' real ID leaves the player's own row out.
        Dim rs As New ADODB.Recordset
        Player_Name = Replace(Player_Name, "'", "''")
        If Player_ID = 0 Then
            rs.Open("Select * from tblPlayers Where Player_Name = '" & Player_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("Select * from tblPlayers Where Player_Name = '" & Player_Name & "' And PlayerID <> " & Player_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isPlayerExist = False
        With rs
            If .RecordCount > 0 Then
                isPlayerExist = True
            End If
        End With
        rs.Close()
    End Function

    'This function check if Player Number exists
    Public Function isPlayerNoExist(ByVal Player_No As Integer, ByVal Player_Name As String, ByVal Player_ID As Integer, ByVal Team_ID As Integer) As Boolean
        ' Looks in qryTeamPlayers for a player of the same team, with a different name, already
        ' wearing Player_No. If player A on team 3 has number 10, then checking A with 10 gives
        ' False, while checking player B with 10, ID 0 and team 3 gives True.
        Dim rs As New ADODB.Recordset
        Player_Name = Replace(Player_Name, "'", "''")

        If Player_ID = 0 Then
            rs.Open("Select * from qryTeamPlayers Where Player_Name <> '" & Player_Name & "' And Player_No = " & Player_No & " And TeamID = " & Team_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            ' With a real Player_ID, the player's own row is left out by ID as well as by name. A
            ' renamed player therefore does not clash with their own earlier row.
            rs.Open("Select * from qryTeamPlayers Where Player_Name <> '" & Player_Name & "' And Player_No = " & Player_No & " And TeamID = " & Team_ID & " And PlayerID <> " & Player_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isPlayerNoExist = False
        With rs
            If .RecordCount > 0 Then
                isPlayerNoExist = True
            End If
        End With
        rs.Close()
    End Function

    'This function checks if Timer exists
    Public Function isTimerExist(ByVal Timer_Name As String, ByVal Timer_ID As Integer) As Boolean
        ' Applies the same duplicate-name rule as isTeamExist to tblTimer, with 0 meaning a timer
        ' that is not saved yet.
        Dim rs As New ADODB.Recordset
        Timer_Name = Replace(Timer_Name, "'", "''")
        If Timer_ID = 0 Then
            rs.Open("Select * from tblTimer Where Timer_Name = '" & Timer_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("Select * from tblTimer Where Timer_Name = '" & Timer_Name & "' And TimerID <> " & Timer_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isTimerExist = False
        With rs
            If .RecordCount > 0 Then
                isTimerExist = True
            End If
        End With
        rs.Close()
    End Function

    'This function checks if Scorer exists
    Public Function isScorerExist(ByVal Scorer_Name As String, ByVal Scorer_ID As Integer) As Boolean
        ' Applies the same duplicate-name rule to tblScorer.
        Dim rs As New ADODB.Recordset
        Scorer_Name = Replace(Scorer_Name, "'", "''")
        If Scorer_ID = 0 Then
            rs.Open("Select * from tblScorer Where Scorer_Name = '" & Scorer_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("Select * from tblScorer Where Scorer_Name = '" & Scorer_Name & "' And ScorerID <> " & Scorer_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isScorerExist = False
        With rs
            If .RecordCount > 0 Then
                isScorerExist = True
            End If
        End With
        rs.Close()
    End Function
    'This function checks if ShotClock exists
    Public Function isShotClockExist(ByVal ShotClock_Name As String, ByVal ShotClock_ID As Integer) As Boolean
        ' Applies the same duplicate-name rule to tblShotClock.
        Dim rs As New ADODB.Recordset
        ShotClock_Name = Replace(ShotClock_Name, "'", "''")
        If ShotClock_ID = 0 Then
            rs.Open("Select * from tblShotClock Where ShotClock_Name = '" & ShotClock_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("Select * from tblShotClock Where ShotClock_Name = '" & ShotClock_Name & "' And ShotClockID <> " & ShotClock_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isShotClockExist = False
        With rs
            If .RecordCount > 0 Then
                isShotClockExist = True
            End If
        End With
        rs.Close()
    End Function

    'This function checks if Site exists
    Public Function isSiteExist(ByVal Site_Name As String, ByVal Site_ID As Integer) As Boolean
        ' Applies the same duplicate-name rule to tblSite.
        Dim rs As New ADODB.Recordset
        Site_Name = Replace(Site_Name, "'", "''")
        If Site_ID = 0 Then
            rs.Open("Select * from tblSite Where Site_Name = '" & Site_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("Select * from tblSite Where Site_Name = '" & Site_Name & "' And SiteID <> " & Site_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isSiteExist = False
        With rs
            If .RecordCount > 0 Then
                isSiteExist = True
            End If
        End With
        rs.Close()
    End Function

    'Get TeamID
    Public Function GetTeamID(ByVal Team_Name As String) As Integer
        ' Returns the TeamID of the first row the recordset opens on. When no team has the name,
        ' the assignment never runs and the function returns the Integer default, 0.
        Dim rs As New ADODB.Recordset
        Team_Name = Replace(Team_Name, "'", "''")
        rs.Open("Select * from tblTeam Where Team_Name = '" & Team_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        With rs
            If .RecordCount > 0 Then
                GetTeamID = .Fields("TeamID").Value
            End If
        End With
        rs.Close()
    End Function

    'Get Team Coach
    Public Function GetTeamCoach(ByVal Team_Name As String) As String
        ' Returns the Coach_Name of the first matching team. Because the result is set to ""
        ' before the check, an unknown team gives an empty string rather than Nothing.
        Dim rs As New ADODB.Recordset
        Team_Name = Replace(Team_Name, "'", "''")
        rs.Open("Select * from tblTeam Where Team_Name = '" & Team_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        GetTeamCoach = ""
        With rs
            If .RecordCount > 0 Then
                GetTeamCoach = .Fields("Coach_Name").Value
            End If
        End With
        rs.Close()
    End Function

    'Get PlayerID
    Public Function GetPlayerID(ByVal Player_Name As String) As Integer
        ' Looks the player up by name in tblPlayers and returns 0 when no row matches, as
        ' GetTeamID does.
        Dim rs As New ADODB.Recordset
        Player_Name = Replace(Player_Name, "'", "''")
        rs.Open("Select * from tblPlayers Where Player_Name = '" & Player_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        With rs
            If .RecordCount > 0 Then
                GetPlayerID = .Fields("PlayerID").Value
            End If
        End With
        rs.Close()
    End Function

    'Get Player ID for player in players table
    Public Function GetPPlayerID(ByVal Player_Name As String) As Integer
        ' Looks the player up through qryTeamPlayers, matching on its PName column rather than
        ' Player_Name. A player with no team link is not found here and gives 0.
        Dim rs As New ADODB.Recordset
        Player_Name = Replace(Player_Name, "'", "''")
        rs.Open("Select * from qryTeamPlayers Where PName = '" & Player_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        With rs
            If .RecordCount > 0 Then
                GetPPlayerID = .Fields("PlayerID").Value
            End If
        End With
        rs.Close()
    End Function
#Region "Conference Operations"
    'This function saves new Conference to database
    Public Sub AddConference(ByVal Conference_Name As String)
        ' Follows the same single-column insert pattern, here for tblConference. Errors are raised
        ' again to the caller after the connection is closed.
        On Error GoTo ErrEvent
        Conference_Name = Replace(Conference_Name, "'", "''")
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Insert Into tblConference(Conference_Name) Values ('" & Conference_Name & "')"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves edited Conference to database
    Public Sub EditConference(ByVal Conference_Name As String, ByVal Conference_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        Conference_Name = Replace(Conference_Name, "'", "''")
        ' Renames the conference row whose ConferenceID matches.
        cncom.CommandText = "Update tblConference Set Conference_Name = '" & Conference_Name & "' Where ConferenceID = " & Conference_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function deletes Conference from database
    Public Sub DeleteConference(ByVal Conference_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ' Deletes the conference by its ID. An ID with no row deletes nothing and raises no error.
        cncom.CommandText = "Delete * from tblConference Where ConferenceID = " & Conference_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub
#End Region

    'This function saves new Umpire to database
    Public Sub AddUmpire(ByVal Umpire_Name As String)
        ' Follows the same single-column insert pattern, here for tblUmpire.
        On Error GoTo ErrEvent
        Umpire_Name = Replace(Umpire_Name, "'", "''")
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Insert Into tblUmpire(Umpire_Name) Values ('" & Umpire_Name & "')"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves edited Umpire to database
    Public Sub EditUmpire(ByVal Umpire_Name As String, ByVal Umpire_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        Umpire_Name = Replace(Umpire_Name, "'", "''")
        ' Renames the umpire row whose UmpireID matches.
        cncom.CommandText = "Update tblUmpire Set Umpire_Name = '" & Umpire_Name & "' Where UmpireID = " & Umpire_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function deletes Umpire from database
    Public Sub DeleteUmpire(ByVal Umpire_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ' Deletes the umpire by its ID. An ID with no row deletes nothing and raises no error.
        cncom.CommandText = "Delete * from tblUmpire Where UmpireID = " & Umpire_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

#Region "2nd Umpire Option"
    'This function saves new Secondary to database
    Public Sub AddSecondary(ByVal Secondary_Name As String)
        ' Follows the same single-column insert pattern, here for tblSecondary.
        On Error GoTo ErrEvent
        Secondary_Name = Replace(Secondary_Name, "'", "''")
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Insert Into tblSecondary(Secondary_Name) Values ('" & Secondary_Name & "')"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves edited Secondary to database
    Public Sub EditSecondary(ByVal Secondary_Name As String, ByVal Secondary_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        Secondary_Name = Replace(Secondary_Name, "'", "''")
        ' Renames the row whose SecondaryID matches.
        cncom.CommandText = "Update tblSecondary Set Secondary_Name = '" & Secondary_Name & "' Where SecondaryID = " & Secondary_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function deletes Secondary from database
    Public Sub DeleteSecondary(ByVal Secondary_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ' Deletes the row by SecondaryID. An ID with no row deletes nothing and raises no error.
        cncom.CommandText = "Delete * from tblSecondary Where SecondaryID = " & Secondary_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This section contain subs and functions, which are very
    'close to the functions above. Actually second umpire
    'is just shadow (copy) of the main umpire table, and therefore
    'functions below seems a bit "stupid" duplicates of the
    'main umpire functions... Why couldn't we use the same table
    'as for the main umpire? Because for the second umpire
    'we have added option "None", which is not applicable
    'for main umpire and we dont want to allow it for the main
    'umpire.

    'This function saves new Secondary Umpire to database
    Public Sub AddSecondUmpire(ByVal Umpire_Name As String)
        ' Writes to tblTertiary, whose column is Tertiary_Name, even though the parameter is
        ' called Umpire_Name. isTertiaryExist is the matching duplicate check.
        On Error GoTo ErrEvent
        Umpire_Name = Replace(Umpire_Name, "'", "''")
        cn = New OleDbConnection(cConnString)
        cncom.CommandText = "Insert Into tblTertiary(Tertiary_Name) Values ('" & Umpire_Name & "')"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves edited Secondary Umpire to database
    Public Sub EditSecondUmpire(ByVal Umpire_Name As String, ByVal Umpire_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        Umpire_Name = Replace(Umpire_Name, "'", "''")
        ' The ID parameter is matched against TertiaryID, the key of tblTertiary.
        cncom.CommandText = "Update tblTertiary Set Tertiary_Name = '" & Umpire_Name & "' Where TertiaryID = " & Umpire_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function deletes Secondary Umpire from database
    Public Sub DeleteSecondUmpire(ByVal Umpire_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ' Deletes from tblTertiary by TertiaryID, in step with AddSecondUmpire and
        ' EditSecondUmpire.
        cncom.CommandText = "Delete * from tblTertiary Where TertiaryID = " & Umpire_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves new AScorer to database
    Public Sub AddAScorer(ByVal AScorer_Name As String)
        On Error GoTo ErrEvent
        AScorer_Name = Replace(AScorer_Name, "'", "''")
        cn = New OleDbConnection(cConnString)
        ' Follows the same single-column insert pattern, here for tblAScorer.
        cncom.CommandText = "Insert Into tblAScorer(AScorer_Name) Values ('" & AScorer_Name & "')"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function saves edited AScorer to database
    Public Sub EditAScorer(ByVal AScorer_Name As String, ByVal AScorer_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        AScorer_Name = Replace(AScorer_Name, "'", "''")
        ' Renames the row whose AScorerID matches.
        cncom.CommandText = "Update tblAScorer Set AScorer_Name = '" & AScorer_Name & "' Where AScorerID = " & AScorer_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    'This function deletes AScorer from database
    Public Sub DeleteAScorer(ByVal AScorer_ID As Integer)
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        ' Deletes the row by AScorerID. An ID with no row deletes nothing and raises no error.
        cncom.CommandText = "Delete * from tblAScorer Where AScorerID = " & AScorer_ID
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
ErrEvent:
        If cn IsNot Nothing Then cn.Close()
        If Err.Number <> 0 Then Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub
#End Region

    'This function checks if Conference exists
    Public Function isConferenceExist(ByVal Conference_Name As String, ByVal Conference_ID As Integer) As Boolean
        ' Applies the same duplicate-name rule to tblConference, with 0 meaning a conference that
        ' is not saved yet.
        Dim rs As New ADODB.Recordset
        Conference_Name = Replace(Conference_Name, "'", "''")
        If Conference_ID = 0 Then
            rs.Open("Select * from tblConference Where Conference_Name = '" & Conference_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("Select * from tblConference Where Conference_Name = '" & Conference_Name & "' And ConferenceID <> " & Conference_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isConferenceExist = False
        With rs
            If .RecordCount > 0 Then
                isConferenceExist = True
            End If
        End With
        rs.Close()
    End Function

    'This function checks if Umpire exists
    Public Function isUmpireExist(ByVal Umpire_Name As String, ByVal Umpire_ID As Integer) As Boolean
        ' Applies the same duplicate-name rule to tblUmpire.
        Dim rs As New ADODB.Recordset
        Umpire_Name = Replace(Umpire_Name, "'", "''")
        If Umpire_ID = 0 Then
            rs.Open("Select * from tblUmpire Where Umpire_Name = '" & Umpire_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("Select * from tblUmpire Where Umpire_Name = '" & Umpire_Name & "' And UmpireID <> " & Umpire_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isUmpireExist = False
        With rs
            If .RecordCount > 0 Then
                isUmpireExist = True
            End If
        End With
        rs.Close()
    End Function

    'This function checks if Secondary exists
    Public Function isSecondaryExist(ByVal Secondary_Name As String, ByVal Secondary_ID As Integer) As Boolean
        ' Applies the same duplicate-name rule to tblSecondary.
        Dim rs As New ADODB.Recordset
        Secondary_Name = Replace(Secondary_Name, "'", "''")
        If Secondary_ID = 0 Then
            rs.Open("Select * from tblSecondary Where Secondary_Name = '" & Secondary_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("Select * from tblSecondary Where Secondary_Name = '" & Secondary_Name & "' And SecondaryID <> " & Secondary_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isSecondaryExist = False
        With rs
            If .RecordCount > 0 Then
                isSecondaryExist = True
            End If
        End With
        rs.Close()
    End Function

    'This function checks if 2nd Umpire exists
    Public Function isTertiaryExist(ByVal Secondary_Name As String, ByVal Secondary_ID As Integer) As Boolean
        ' Checks tblTertiary, the table AddSecondUmpire writes to, even though the parameters
        ' carry Secondary names. A Secondary_ID of 0 checks every row.
        Dim rs As New ADODB.Recordset
        Secondary_Name = Replace(Secondary_Name, "'", "''")
        If Secondary_ID = 0 Then
            rs.Open("Select * from tblTertiary Where Tertiary_Name = '" & Secondary_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("Select * from tblTertiary Where Tertiary_Name = '" & Secondary_Name & "' And TertiaryID <> " & Secondary_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isTertiaryExist = False
        With rs
            If .RecordCount > 0 Then
                isTertiaryExist = True
            End If
        End With
        rs.Close()
    End Function

    'This function checks if AScorer exists
    Public Function isAScorerExist(ByVal AScorer_Name As String, ByVal AScorer_ID As Integer) As Boolean
        ' Applies the same duplicate-name rule to tblAScorer.
        Dim rs As New ADODB.Recordset
        AScorer_Name = Replace(AScorer_Name, "'", "''")
        If AScorer_ID = 0 Then
            rs.Open("Select * from tblAScorer Where AScorer_Name = '" & AScorer_Name & "'", cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("Select * from tblAScorer Where AScorer_Name = '" & AScorer_Name & "' And AScorerID <> " & AScorer_ID, cConnString, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        isAScorerExist = False
        With rs
            If .RecordCount > 0 Then
                isAScorerExist = True
            End If
        End With
        rs.Close()
    End Function

    ''' <summary>
    ''' Reverses StringToFormula. When the formula is wrapped in double quotes, the outer pair is
    ''' removed and each doubled quote inside becomes one. A formula such as a bare number does not
    ''' start and end with a quote, so it comes back unchanged.
    ''' </summary>
    Public Function FormulaToString(ByVal formula As String) As String
        Dim inputValue As String = ""
        Try
            inputValue = formula

            ' Both ends must be quotes. A value quoted at only one end is returned as it was.
            If inputValue.StartsWith("""") And inputValue.EndsWith("""") Then
                ' Substring(1, Length - 2) drops exactly the first and last characters. For
                ' example, "x ""y""" in outer quotes becomes x ""y"" here and then x "y" after the
                ' next line.
                inputValue = inputValue.Substring(1, inputValue.Length - 2)
                inputValue = inputValue.Replace("""" & """", """")
            End If
        Catch ex As COMException
            ' Only a COMException is caught here, and it gives an empty string. Other exceptions
            ' pass on to the caller.
            inputValue = ""
            Debug.WriteLine(ex.Message)
        End Try

        Return inputValue
    End Function

    'helper function which will put double quotes near the string, so
    'odd characters like colons, squarebrackets and so forth will not
    'cause the problem in formulas.
    Public Function StringToFormula(ByVal inputValue As String) As String

        Try
            ' For example, the text Ann "B" becomes "Ann ""B""" including the outer quotes, which
            ' Visio reads as the string Ann "B". Single quotes are left alone, since only double
            ' quotes delimit a formula string.
            StringToFormula = inputValue
            'put two double quotes instead of one
            StringToFormula = Replace(StringToFormula, """", """" & """")
            'and put one pair of double quotes in the beginning and one in end
            StringToFormula = """" & StringToFormula & """"

        Catch ex As COMException
            Debug.WriteLine(ex.Message)
            ' On a COMException the result is an empty string rather than Nothing.
            StringToFormula = ""
        End Try


    End Function

    'This function activates/deactivates the product
    Public Sub ActivateProduct(ByVal isActivated As Boolean, ByVal email As String, ByVal activationcode As String, ByVal expirydate As Date)
        ' Always inserts a new tblReference row, so repeated calls add rows rather than update
        ' one.
        On Error GoTo ErrEvent
        cn = New OleDbConnection(cConnString)
        email = Replace(email, "'", "''")
        activationcode = Replace(activationcode, "'", "''")
        ' isActivated is concatenated as True or False, which Jet SQL reads as boolean literals.
        ' The expiry date goes in as its OLE Automation number, a day count whose fraction is the
        ' time of day, so noon adds .5.
        cncom.CommandText = "Insert Into tblReference(IsActivated, eMailAddress, ActivationCode,ExpiryDate) Values (" & isActivated & ",'" & email & "','" & activationcode & "'," & expirydate.ToOADate & ")"
        cncom.Connection = cn
        cncom.Connection.Open()
        cncom.ExecuteNonQuery()
        cn.Close()
        ' Exit Sub keeps the success path from running on into the message box below.
        Exit Sub
ErrEvent:
        ' Unlike the other write subs, this one shows the error text to the user and does not
        ' raise it again. The caller therefore cannot tell from an exception whether the row was
        ' written.
        MsgBox(Err.Description)
    End Sub


End Module
