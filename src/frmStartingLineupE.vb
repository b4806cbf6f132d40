' Lets the user choose five players on the floor for one team, picked from a bench list, and
' writes that choice back through the Database module. The load handler fills listFloor from saved
' floor players, or from starters when none are saved, and fills listBench to match. cmdRL moves
' or swaps players between the two lists. listFloorID and listBenchID are hidden twins of the
' visible lists that must stay aligned with them row by row. OkClick checks the five slots, then
' replaces the saved floor players, and also the saved starters when LoadCND is 1.
Imports ADODB

Public Class frmStartingLineupE
    'Purpose: Fill starting lineup into database. Database will be used to 
    'create match box in vb form.
    'Starting line up represents the players that will start the game among the players
    'in the team player roster. From this list, five players will be put in the players
    'in floor, the only players allows to shoot in a game.
    Public TeamID As Int32, TeamName As String, LoadCND As Integer, PlayerNo As Int32
   
    ''' <summary>
    ''' A slot holding a single space is empty. Only the first five rows are checked, so listFloor
    ''' must hold at least five items or Items(i) throws.
    ''' </summary>
    Public Function isPlayerComplete() As Boolean
        Dim i As Integer

        isPlayerComplete = True

        For i = 0 To 4
            If listFloor.Items(i).ToString = " " Then
                isPlayerComplete = False
                Exit For
            End If
        Next

    End Function
    Public Function isThereGraduate() As Boolean

    End Function
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OkClick()
    End Sub
    Public Sub OkClick()
        If isPlayerComplete() = False Then
            MsgBox("All player positions must have player assigned to each. Please complete player to continue...", MsgBoxStyle.Critical, "間違い")
            listFloor.Focus()
            Exit Sub
        End If

        If isThereGraduate() = True Then
            MsgBox("You have included a fouled out player in the list of players in floor! Please check selection to continue.", MsgBoxStyle.Critical, "間違い")
            listFloor.Focus()
            Exit Sub
        End If

        ' Set only after both checks pass, so a rejected OK leaves isCanceled unchanged.
        isCanceled = False

        ' The saved floor players are deleted before the save, so the saved set becomes exactly
        ' the current non-blank slots rather than old rows plus new ones.
        DeletePlayersInFloor(TeamID)
        SavePlayersInFloor()

        If LoadCND = 1 Then
            DeleteStartingPlayers(TeamID)
            SaveStartingPlayers()
        End If

        Me.Close()
    End Sub
    Public Sub SavePlayersInFloor()
        Dim i As Integer

        Dim PlayerID As Int32

        ' Blank slots are skipped, so fewer than five rows can be saved if the list was built from
        ' fewer records.
        For i = 0 To 4
            If listFloor.Items(i).ToString <> " " Then
                PlayerID = GetPPlayerID(listFloor.Items(i).ToString)
                Database.SavePlayersInFloor(TeamID, PlayerID)
            End If
        Next

    End Sub
    Public Sub SaveStartingPlayers()
        Dim i As Integer
        Dim PlayerID As Int32
        For i = 0 To 4
            If listFloor.Items(i).ToString <> " " Then
                PlayerID = GetPPlayerID(listFloor.Items(i).ToString)
                Database.SaveStartingPlayers(TeamID, PlayerID)
            End If
        Next
    End Sub
    Private Sub frmStartingLineup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to end 50 pixels below cmdCancel.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        Me.Text = "Starting Lineups/Players in floor (" & TeamName & ")"
        listFloor.SelectedIndex = 0

        ' Saved floor players take priority. When the team has none, starters fill the floor and
        ' the bench is built from the starting-bench query instead.
        If LoadFloorPlayers() = False Then
            LoadStartingPlayers()
            LoadStartingBenchPlayers()
        Else
            LoadBenchPlayers()
            LoadFloorPlayers()
        End If
        ' With LoadCND 1 the lineup must be confirmed through OK, because Cancel is unavailable.
        If LoadCND = 1 Then
            cmdCancel.Enabled = False
        Else
            cmdCancel.Enabled = True
        End If
    End Sub
    Public Sub LoadBenchPlayers()
        Dim rs As Recordset
        Dim rsX As Recordset

        rs = New Recordset


        ' TeamID is an Int32 concatenated into the query, so the text can only hold its digits.
        rs.Open("Select * from qryPlayersInBench Where TeamID = " & TeamID, cConnstring, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        On Error Resume Next
        rsX = rs

        listBench.Items.Clear()
        listBenchID.Items.Clear()
        ' Each row appends a name to listBench and its Player_No to listBenchID at the same index,
        ' which keeps the two lists aligned.
        If rsX.RecordCount > 0 Then
            rsX.MoveLast()
            rsX.MoveFirst()
            While rsX.EOF = False
                listBench.Items.Add(rsX.Fields("PlayerNameNo").Value)
                listBenchID.Items.Add(rsX.Fields("Player_No").Value)
                rsX.MoveNext()
            End While
        End If


        rsX = Nothing
        ' Selects the first bench row so cmdRL has a bench player ready. With an empty bench this
        ' assignment errors, and Resume Next carries on past it.
        listBench.SelectedIndex = 0

        rs.Close()

    End Sub
    Public Sub LoadStartingBenchPlayers()
        Dim rs As Recordset
        Dim rsX As Recordset

        rs = New Recordset


        rs.Open("Select * from qryStartingPlayersInBench Where TeamID = " & TeamID, cConnstring, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        On Error Resume Next
        rsX = rs

        listBench.Items.Clear()
        listBenchID.Items.Clear()
        If rsX.RecordCount > 0 Then
            rsX.MoveLast()
            rsX.MoveFirst()
            While rsX.EOF = False
                listBench.Items.Add(rsX.Fields("PlayerNameNo").Value)
                listBenchID.Items.Add(rsX.Fields("Player_No").Value)
                rsX.MoveNext()
            End While
        End If


        rsX = Nothing
        listBench.SelectedIndex = 0

        rs.Close()

    End Sub
    Public Sub ClearPlayers()
        Dim i As Integer
        ' Writes a single space into each of the first five slots, the same marker
        ' isPlayerComplete treats as empty.
        For i = 0 To 4
            listFloor.Items(i) = " "
        Next
    End Sub
    Public Function LoadFloorPlayers() As Boolean
        Dim rs As Recordset
        Dim rsX As Recordset
        Dim i As Integer
        Dim S As Integer

        rs = New Recordset

        rs.Open("Select * from qryPlayersInFloor Where TeamID = " & TeamID, cConnstring, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        On Error GoTo Bula

        LoadFloorPlayers = False

        rsX = rs

        ' Blanks the slots first, so if there are no records the list keeps five empty slots and
        ' the function returns False.
        ClearPlayers()
        If rsX.RecordCount > 0 Then
            LoadFloorPlayers = True
            ' With records, both lists are rebuilt from scratch, so the floor holds one row per
            ' record rather than exactly five.
            listFloor.Items.Clear()
            listFloorID.Items.Clear()
            rsX.MoveLast()
            rsX.MoveFirst()
            While rsX.EOF = False
                listFloor.Items.Add(rsX.Fields("PlayerNameNo").Value)
                listFloorID.Items.Add(rsX.Fields("Player_No").Value)
                ' i counts rows from 0, so S is the index of the row matching PlayerNo. For
                ' example, a match on the third record gives S = 2. With no match S stays 0,
                ' selecting the first row.
                If CInt(rsX.Fields("Player_No").Value) = PlayerNo Then
                    S = i
                End If
                rsX.MoveNext()
                i = i + 1
            End While

            If LoadCND = 3 Then
                listFloor.SelectedIndex = S
            End If
        End If

        rsX = Nothing

        rs.Close()
        Exit Function
Bula:
        ' Errors raised after the open land here. The return value is then whatever was set before
        ' the error.
        MsgBox(Err.Description)
        If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()

    End Function
    Public Sub LoadStartingPlayers()
        Dim rs As Recordset
        Dim rsX As Recordset
        Dim i As Integer
        Dim S As Integer

        rs = New Recordset

        rs.Open("Select * from qryPlayersStarter Where TeamID = " & TeamID, cConnstring, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        On Error GoTo Bula

        rsX = rs

        ClearPlayers()

        If rsX.RecordCount > 0 Then
            listFloor.Items.Clear()
            listFloorID.Items.Clear()
            rsX.MoveLast()
            rsX.MoveFirst()
            While rsX.EOF = False
                listFloor.Items.Add(rsX.Fields("PlayerNameNo").Value)
                listFloorID.Items.Add(rsX.Fields("Player_No").Value)
                If CInt(rsX.Fields("Player_No").Value) = PlayerNo Then
                    S = i
                End If
                rsX.MoveNext()
                i = i + 1
            End While

            If LoadCND = 3 Then
                listFloor.SelectedIndex = S
            End If
        End If

        rsX = Nothing

        rs.Close()
        Exit Sub
Bula:
        MsgBox(Err.Description)
        If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()

    End Sub
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' In mode 3 Cancel behaves like OK, so the same checks and saves run and the form closes
        ' only when they pass.
        If LoadCND = 3 Then
            OkClick()
            Exit Sub
        End If
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdRL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRL.Click
        Dim S1 As String, S2 As String
        Dim I1 As Integer, I2 As Integer
        Dim SID1 As String, SID2 As String
        Dim I1ID As Integer, I2ID As Integer

        ' Positions in the ID lists follow the visible lists through the SelectedIndexChanged
        ' handlers below, so I1ID normally equals I1 and I2ID equals I2.
        S1 = listFloor.SelectedItem
        S2 = listBench.SelectedItem
        I1 = listFloor.SelectedIndex
        I2 = listBench.SelectedIndex

        SID1 = listFloorID.SelectedItem
        SID2 = listBenchID.SelectedItem
        I1ID = listFloorID.SelectedIndex
        I2ID = listBenchID.SelectedIndex

        On Error GoTo Bula
        ' Filling an empty slot moves the bench player out of the bench. Selection then advances
        ' to the next floor slot, with the bench back at its first row. For example, filling slot
        ' 2 from bench row 3 leaves slot 3 and bench row 0 selected. Nothing advances after the
        ' last slot, index 4.
        If S1 = " " Then 'Non players
            listFloorID.Items(I1ID) = SID2
            listBenchID.Items.Remove(listBenchID.SelectedItem)

            listFloor.Items(I1) = S2
            listBench.Items.Remove(listBench.SelectedItem)
            If I1 < 4 Then
                listFloor.SelectedIndex = I1 + 1
                listBench.SelectedIndex = 0

                listFloorID.SelectedIndex = I1ID + 1
                listBenchID.SelectedIndex = 0

            End If

        Else

            ' An occupied slot is swapped in place with the selected bench row, in both the name
            ' lists and the ID lists.
            listFloor.Items(I1) = S2
            listBench.Items(I2) = S1

            listFloorID.Items(I1ID) = SID2
            listBenchID.Items(I2ID) = SID1
        End If
        Exit Sub
Bula:
        ' Error 5 is reported as a missing selection on the floor or the bench.
        If Err.Number = 5 Then
            MsgBox("Please select player from the bench and floor first!", MsgBoxStyle.Critical, "Alert")
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Alert")

        End If

    End Sub

    Private Sub listFloor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listFloor.SelectedIndexChanged
        ' Mirrors the visible selection onto the hidden ID list, so cmdRL reads the matching
        ' Player_No.
        listFloorID.SelectedIndex = listFloor.SelectedIndex
    End Sub

    Private Sub listBench_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listBench.SelectedIndexChanged
        listBenchID.SelectedIndex = listBench.SelectedIndex
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddPlayers.Click

        Dim F As New frmPlayers
        F.TeamId = TeamID
        ' Hands the team name to the frmPlayers form through GetTeam, and locks the team box so
        ' new players go to this team only.
        GetTeam = TeamName
        F.cboTeams.Text = TeamName
        F.cboTeams.Enabled = False

        F.LoadCnd = 1
        F.ClickNew()
        F.ShowDialog()

        ' After the dialog closes, both lists are rebuilt from the starter queries. This replaces
        ' any unsaved moves made on this form.
        LoadStartingPlayers()
        LoadStartingBenchPlayers()
        listFloor.SelectedIndex = 0

    End Sub

End Class
