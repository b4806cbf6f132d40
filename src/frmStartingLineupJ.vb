' A form for picking the five players on the floor for one team from that team's bench, keeping a
' hidden ID list paired with each visible name list. On load, the floor is filled from the saved
' floor query when that query has rows; otherwise the floor comes from the starters query and the
' bench from the starting-bench query. The swap button moves or exchanges the selected floor and
' bench entries. OK requires all five slots to be filled, then deletes and rewrites the team's
' floor records, and also its starting records when LoadCND is 1. LoadCND also decides whether
' Cancel is enabled and whether Cancel saves instead of discarding.
Imports System.Windows.Forms.ListBox
Imports System.Math
Imports System.Array

Public Class frmStartingLineupJ
    ''' <summary>
    ''' Used in every query's WHERE clause and in every delete and save call, so it must be set
    ''' before the form loads.
    ''' </summary>
    Public TeamID As Integer
    Public TeamName As String
    ''' <summary>
    ''' Mode flag checked against 1 and 3: 1 disables Cancel and makes OK also rewrite the starting
    ''' players; 3 preselects the floor row of PlayerNo and makes Cancel run OkClick.
    ''' </summary>
    Public LoadCND As Integer
    ''' <summary>
    ''' Compared with each row's Player_No to choose the floor row selected when LoadCND is 3.
    ''' </summary>
    Public PlayerNo As Integer
    '============================================================================================
    '       Purpose : This module checks if all starting lineup players are complete
    '       This can be done by counting all the players in the floor. If there are only less
    '       than five players then, we conclude that the list is incomplete and we should be
    '       throwing out an error. This function returns at TRUE if all positions have players
    '============================================================================================
    Public Function isPlayerComplete() As Boolean
        Dim i As Integer
        isPlayerComplete = True
        ' Only slots 0 to 4 are checked; a single space is the empty-slot marker written by
        ' ClearPlayers.
        For i = 0 To 4
            If listFloor.Items(i).ToString = " " Then
                isPlayerComplete = False
                Exit For
            End If
        Next i
    End Function

    Public Function isThereGraduate() As Boolean

    End Function
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OkClick()
    End Sub
    '=====================================================================================================
    '       Purpose : This module, saves all players in the floor, deletes the outdated player
    '       lists and inserts the new ones
    '=====================================================================================================
    Public Sub OkClick()
        If Not isPlayerComplete() Then
            MsgBox("All player positions must have player assigned to each. Please" & _
                    " complete player to continue...", MsgBoxStyle.Critical, "間違い")
            listFloor.Focus()
            Exit Sub
        End If

        If isThereGraduate() Then
            MsgBox("You have included a fouled out player in the list of players in floor!" & _
                    " Please check selection to continue.", MsgBoxStyle.Critical, "間違い")
            listFloor.Focus()
            Exit Sub
        End If

        ' Cleared here and set True only by the Cancel path, so it tells whether this form closed
        ' after a save.
        isCanceled = False

        ' Existing floor rows for the team are deleted before the five are inserted, so the saved
        ' set is replaced rather than added to.
        DeletePlayersInFloor(TeamID)
        SavePlayersInFloor()
        ' Starting records are rewritten only in mode 1; in other modes only the floor records
        ' change.
        If LoadCND = 1 Then
            DeleteStartingPlayers(TeamID)
            SaveStartingPlayers()
        End If
        Me.Close()
    End Sub
    '=======================================================================================================
    '       Purpose : This routine will be responsible for saving all starting players both in the
    '       starting players table and players in floor table.
    '=======================================================================================================
    Public Sub SavePlayersInFloor()
        Dim i As Integer, PlayerID As Integer
        For i = 0 To 4
            If Not listFloor.Items(i).ToString = " " Then
                ' The ID is looked up from the visible name text through GetPPlayerID, not read
                ' from listFloorID.
                PlayerID = GetPPlayerID(listFloor.Items(i).ToString)
                Database.SavePlayersInFloor(TeamID, PlayerID)
            End If

        Next i
    End Sub
    '=======================================================================================================
    '       Purpose : This sub will be responsible for saving all starting players both in the
    '       starting players table 
    '=======================================================================================================
    Public Sub SaveStartingPlayers()
        Dim i As Integer, PlayerID As Integer
        For i = 0 To 4
            If Not listFloor.Items(i).ToString = " " Then
                PlayerID = GetPPlayerID(listFloor.Items(i).ToString)
                Database.SaveStartingPlayers(TeamID, PlayerID)
            End If

        Next i
    End Sub

    Private Sub frmStartingLineup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to end 40 pixels below the Cancel button.
        Me.Height = Me.cmdCancel.Location.Y + Me.cmdCancel.Height + 40
        Me.Text = "スターティング　ラインアップ (" & TeamName & ")"

        listFloor.SelectedIndex = 0

        ' True only when qryPlayersInFloor has rows for this team; for example, a team with no
        ' saved floor gets its starters on the floor, while a team with saved floor rows gets the
        ' plain bench query and its floor rows reloaded.
        If LoadFloorPlayers() = False Then
            LoadStartingPlayers()
            LoadStartingBenchPlayers()
        Else
            LoadBenchPlayers()
            LoadFloorPlayers()
        End If

        ' In mode 1, Cancel is disabled, so the form can only be closed through the OK checks.
        If LoadCND = 1 Then
            cmdCancel.Enabled = False
        Else
            cmdCancel.Enabled = True
        End If

    End Sub
    Public Sub LoadBenchPlayers()
        Dim rs As New ADODB.Recordset

        ' Cursor type 3 and lock type 1 are ADO's static cursor and read-only lock; the static
        ' cursor lets RecordCount give the real row count.
        rs.Open("Select * from qryPlayersInBench Where TeamID = " & TeamID, _
                                cConnString, 3, 1)
        ' Placed after Open, so a failed open still raises to the caller, while errors in the
        ' reading loop below are skipped.
        On Error Resume Next
        With rs
            listBench.Items.Clear()
            listBenchID.Items.Clear()

            If .RecordCount > 0 Then
                ' Moves to the end and back so the whole recordset is fetched before reading from
                ' the first row.
                .MoveLast()
                .MoveFirst()

                While Not .EOF
                    ' Names and IDs are added in the same order, so index n in listBench pairs
                    ' with index n in listBenchID.
                    listBench.Items.Add(.Fields("PlayerNameNo").Value)
                    listBenchID.Items.Add(.Fields("Player_No").Value)
                    .MoveNext()
                End While
            End If
        End With
        ' On an empty bench this would fail, but Resume Next carries on to Close.
        listBench.SelectedIndex = 0
        rs.Close()
    End Sub

    Public Sub LoadStartingBenchPlayers()
        Dim rs As New ADODB.Recordset

        ' Same steps as LoadBenchPlayers, but read from the starting-bench query used when no
        ' floor rows are saved.
        rs.Open("Select * from qryStartingPlayersInBench Where TeamID = " & TeamID, _
                                cConnString, 3, 1)
        On Error Resume Next
        With rs
            listBench.Items.Clear()
            listBenchID.Items.Clear()

            If .RecordCount > 0 Then
                .MoveLast()
                .MoveFirst()

                While Not .EOF
                    listBench.Items.Add(.Fields("PlayerNameNo").Value)
                    listBenchID.Items.Add(.Fields("Player_No").Value)
                    .MoveNext()
                End While
            End If
        End With
        listBench.SelectedIndex = 0
        rs.Close()
    End Sub

    Public Sub ClearPlayers()
        Dim i As Integer
        For i = 0 To 4
            ' Overwrites existing items rather than adding new ones, so listFloor must already
            ' hold at least five entries.
            listFloor.Items(i) = " "
        Next i
    End Sub

    Public Function LoadFloorPlayers() As Boolean
        Dim rs As New ADODB.Recordset
        Dim i As Integer
        Dim nListFloor As Integer

        rs.Open("Select * from qryPlayersInFloor Where TeamID = " & TeamID, _
                                cConnString, 3, 1)
        ' Any error shows its text and closes the recordset; the result stays False unless rows
        ' were already found.
        On Error GoTo Err_Table
        With rs
            LoadFloorPlayers = False
            ClearPlayers()
            
            If .RecordCount > 0 Then
                LoadFloorPlayers = True
                ' The blanked slots are dropped and the list is rebuilt from the rows, with i
                ' counting each row's position.
                listFloor.Items.Clear()
                listFloorID.Items.Clear()

                .MoveLast()
                .MoveFirst()

                While Not .EOF
                    listFloor.Items.Add(.Fields("PlayerNameNo").Value)
                    listFloorID.Items.Add(.Fields("Player_No").Value)

                    If CInt(.Fields("Player_No").Value) = PlayerNo Then
                        nListFloor = i
                    End If

                    .MoveNext()
                    i = i + 1
                End While
                ' nListFloor starts at 0, so if PlayerNo is not found the first row is selected;
                ' if PlayerNo 12 is the third row, i is 2 there and row 2 is selected.
                If LoadCND = 3 Then listFloor.SelectedIndex = nListFloor
            End If

        End With
        rs.Close()

        Exit Function
Err_Table:
        MsgBox(Err.Description)
        rs.Close()
    End Function

    Public Sub LoadStartingPlayers()
        Dim rs As New ADODB.Recordset
        Dim i As Integer
        Dim nListFloor As Integer

        ' Mirrors LoadFloorPlayers but reads the starters query and returns nothing.
        rs.Open("Select * from qryPlayersStarter Where TeamID = " & TeamID, _
                                cConnString, 3, 1)
        On Error GoTo Err_Table
        With rs
            ClearPlayers()

            If .RecordCount > 0 Then
                listFloor.Items.Clear()
                listFloorID.Items.Clear()

                .MoveLast()
                .MoveFirst()

                While Not .EOF
                    listFloor.Items.Add(.Fields("PlayerNameNo").Value)
                    listFloorID.Items.Add(.Fields("Player_No").Value)

                    If CInt(.Fields("Player_No").Value) = PlayerNo Then
                        nListFloor = i
                    End If

                    .MoveNext()
                    i = i + 1
                End While
                If LoadCND = 3 Then listFloor.SelectedIndex = nListFloor
            End If
        End With
        rs.Close()
        Exit Sub
Err_Table:
        MsgBox(Err.Description)
        rs.Close()
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' In mode 3 Cancel goes through OkClick, so the lineup must still pass the checks before
        ' the form closes.
        If LoadCND <> 3 Then
            isCanceled = True
            Me.Close()
        Else
            OkClick()
        End If

    End Sub

    Private Sub cmdLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdRL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRL.Click

        Dim sListFloor As String, nListFloor As Integer
        Dim sListBench As String, nListBench As Integer

        Dim sListFloorID As String, nListFloorID As Integer
        Dim sListBenchID As String, nListBenchID As Integer

        ' Name and ID selections are read before any list changes, because the changes below shift
        ' the selections.
        sListFloor = listFloor.SelectedItem
        sListBench = listBench.SelectedItem

        nListFloor = listFloor.SelectedIndex
        nListBench = listBench.SelectedIndex

        sListFloorID = listFloorID.SelectedItem
        sListBenchID = listBenchID.SelectedItem

        nListFloorID = listFloorID.SelectedIndex
        nListBenchID = listBenchID.SelectedIndex

        On Error GoTo Err_Select
        '==================================================================================
        '       If Floor Player is empty the place the player from bench to floor
        '==================================================================================
        If sListFloor = " " Then
            ' Each ID list is changed exactly like its name list so the pairs stay at matching
            ' indexes.
            listFloorID.Items.Item(nListFloorID) = sListBenchID
            listBenchID.Items.Remove(listBenchID.SelectedItem)

            listFloor.Items.Item(nListFloor) = sListBench
            listBench.Items.Remove(listBench.SelectedItem)

            If nListFloor < 4 Then

                listFloor.SelectedIndex = nListFloor + 1
                listBench.SelectedIndex = 0

                listFloorID.SelectedIndex = nListFloorID + 1
                listBenchID.SelectedIndex = 0
            End If
        Else
            ' A filled slot is swapped: the floor player takes the bench player's position, and
            ' the bench player takes the slot.
            listFloor.Items.Item(nListFloor) = sListBench
            listBench.Items.Item(nListBench) = sListFloor

            listFloorID.Items.Item(nListFloorID) = sListBenchID
            listBenchID.Items.Item(nListBenchID) = sListFloorID
        End If
        Exit Sub

Err_Select:
        ' Error number 5 is reported as a missing selection; any other error shows its own
        ' description.
        If Err.Number = 5 Then
            MsgBox("最初にフロア上の選手と控え選手を選択してください!", MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton1, _
                        "間違い")

        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton1, "間違い")
        End If
    End Sub

    Private Sub listFloor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listFloor.SelectedIndexChanged
        ' Keeps the ID selection on the same index so cmdRL reads the ID that matches the chosen
        ' name.
        listFloorID.SelectedIndex = listFloor.SelectedIndex
    End Sub

    Private Sub listBench_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listBench.SelectedIndexChanged
        listBenchID.SelectedIndex = listBench.SelectedIndex
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddPlayers.Click
        ' Opens the player form locked to this team in new-player mode and waits for it to close.
        Dim frm As New frmPlayersJ

        With frm
            .TeamId = TeamID
            GetTeam = TeamName
            .cboTeams.Text = TeamName
            .cboTeams.Enabled = False

            .LoadCnd = 1
            .ClickNew()
            .ShowDialog()
        End With
        ' Reloads from the starters and starting-bench queries, so the floor is rebuilt from
        ' starters even if saved floor rows were shown.
        LoadStartingPlayers()
        LoadStartingBenchPlayers()
        listFloor.SelectedIndex = 0
    End Sub
End Class
