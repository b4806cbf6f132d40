' Holds shared state and helper routines for a Visio basketball score book. A temporary command
' bar button runs an activation check, asks for one of two templates, creates the document and
' queues a marker event naming its score sheet shape. Fields such as Choice, isCanceled and
' ActivationType carry dialog results between routines, and Choice also picks the stencil in
' DropShape. Rosters are copied from page 1 to the team sheets on pages 2 and 3 and to page 4,
' addressing shapes as "Sheet.N" from fixed offsets plus GetMainShapeID.
Imports Microsoft.Office.Core
Imports Visio = Microsoft.Office.Interop.Visio

Module Common
    Public visioApplication As Microsoft.Office.Interop.Visio.Application
    Public ApplicationPath As String
    Public CndFreeThrowDrop As Boolean = False
    Public FoulTime As TimeData
    Public JumpTime As TimeData
    Public TimeoutTime As TimeData
    ''' <summary>
    ''' Set True just before each serial dialog opens; IsActivated counts activation only if it is
    ''' False again once the dialog closes.
    ''' </summary>
    Public isCanceled As Boolean
    Public ScoreData As ScoreSheetData
    Public PassedData As ScoreSheetData
    Public GameType As GameData
    Public PlayerInfo As PlayerData
    Public TeamInfo As TeamData
    Public TimerInfo As TimerData
    Public ScorerInfo As ScorerData
    Public FoulInfo As FoulData
    Public TechnicalInfo As TechnicalData
    Public ShotClockInfo As ShotClockData
    Public SiteInfo As SiteData
    Public PlayingPeriod As Integer
    Public ConferenceInfo As ConferenceData
    Public UmpireInfo As UmpireData
    Public AScorerInfo As AScorerData
    Public SecondaryInfo As SecondaryData
    Public PinInfo As PinData
    Public FreeThrowInfo As FreeThrowData
    Public PPeriod As Integer
    Public PPeriodJ As Integer
    Public Technicals As String
    ''' <summary>
    ''' Picks the template in the click handler (1 for Template.VST, 2 for ETemplate.VST) and the
    ''' stencil in DropShape, where any value other than 1 falls to BasketBall.vss.
    ''' </summary>
    Public Choice As Integer
    Public FoulString As String
    Public ShotPoints As Integer
    Public PointsDropped As Boolean = False
    Public FoulDropped As Boolean = False
    Public FoulButtonClicked As Boolean = False
    Public FoulCTRDropped As Integer = 0
    Public TimeoutCTRDropped As Integer = 0
    Public TimeoutDropped As Boolean = False

    Public ShapeLoading As Boolean = False
    Public FoulLoading As Boolean = False
    Public TimeoutLoading As Boolean = False

    Public TimeoutType As Integer
    Public GameEnded As Boolean
    Public GScopeID As Integer
    Public tryCTR As Integer
    ''' <summary>
    ''' Must equal 1 after the serial dialog for IsActivated to return 1.
    ''' </summary>
    Public ActivationType As Integer
    Public ScoreDataJ As ScoreSheetDataJ
    Public PassedDataJ As ScoreSheetDataJ
    Public isCanceledSheetData As Boolean
    Public IsGameStartedx As Boolean

    Public GetTeam As String
    Public GetTimer As String
    Public GetScorer As String
    Public GetShotClock As String
    Public GetSite As String
    Public GetConference As String
    Public GetUmpire As String
    Public GetSecondary As String
    Public GetTertiary As String
    Public GetAScorer As String

    Public MinuteVal As Integer = 9
    Public SecondVal As Integer = 59
    Public IsCountedFoul As Boolean = False
    ''' <summary>
    ''' Score sheet header for one layout: each person, site and team name has a matching integer ID
    ''' field further down.
    ''' </summary>
    Public Structure ScoreSheetData
        Dim Site As String
        Dim Timer As String
        Dim Scorer As String
        Dim ShotClock As String
        Dim Referee As String
        Dim Umpire1 As String
        Dim Umpire2 As String
        Dim GameDate As Date
        Dim GameTime As Date
        Dim TeamA As String
        Dim TeamB As String
        Dim CoachA As String
        Dim ACoachA As String
        Dim CoachB As String
        Dim ACoachB As String
        Dim ColorA As String
        Dim ColorB As String
        Dim SiteID As Integer
        Dim TimerID As Integer
        Dim ScorerID As Integer
        Dim ShotClockID As Integer
        Dim RefereeID As Integer
        Dim Umpire1ID As Integer
        Dim Umpire2ID As Integer
        Dim TeamAID As Integer
        Dim TeamBID As Integer
    End Structure

    ''' <summary>
    ''' The same pairing of names and integer IDs, with a different set of officials' roles.
    ''' </summary>
    Public Structure ScoreSheetDataJ
        Dim ConferenceName As String
        Dim Place As String
        Dim Umpire As String
        Dim Secondary As String
        Dim ScoreKeeper As String
        Dim Scorer As String
        Dim Timekeeper As String
        Dim Optr24Sec As String
        Dim GameDate As Date
        Dim GameTime As Date
        Dim TeamA As String
        Dim TeamB As String
        Dim TeamACoach As String
        Dim TeamBCoach As String
        Dim TeamAACoach As String
        Dim TeamBACoach As String
        Dim ConferenceNameID As Integer
        Dim PlaceID As Integer
        Dim UmpireID As Integer
        Dim SecondaryID As Integer
        Dim ScoreKeeperID As Integer
        Dim ScorerID As Integer
        Dim TimekeeperID As Integer
        Dim Optr24SecID As Integer
        Dim TeamAID As Integer
        Dim TeamBID As Integer
    End Structure

    Public Structure ConferenceData
        Dim ConferenceID As Integer
        Dim ConferenceName As String
    End Structure

    Public Structure FoulData
        Dim FoulLabel As String
        Dim FT As String
    End Structure

    Public Structure PlayerData
        Dim PlayerID As Integer
        Dim PlayerName As String
        Dim TeamID As Integer
        Dim TeamName As String
        Dim PlayerNo As Integer
        Dim PositionName As String
    End Structure

    Public Structure SiteData
        Dim SiteID As Integer
        Dim SiteName As String
    End Structure

    Public Structure TeamData
        Dim TeamID As Integer
        Dim TeamName As String
        Dim CoachName As String
        Dim ACoachName As String
    End Structure

    Public Structure TechnicalData
        Dim FoulLabel As String
        Dim FT As String
        Dim IsCoach As Boolean
    End Structure

    Public Structure TimerData
        Dim TimerID As Integer
        Dim TimerName As String
    End Structure

    Public Structure UmpireData
        Dim UmpireID As Integer
        Dim UmpireName As String
    End Structure

    Public Structure ScorerData
        Dim ScorerID As Integer
        Dim ScorerName As String
    End Structure

    Public Structure AScorerData
        Dim AScorerID As Integer
        Dim AScorerName As String
    End Structure

    Public Structure ShotClockData
        Dim ShotClockID As Integer
        Dim ShotClockName As String
    End Structure

    Public Structure SecondaryData
        Dim SecondaryID As Integer
        Dim SecondaryName As String
    End Structure

    Public Structure GameData
        Dim Type As Integer
        Dim RoundTimes As Integer
    End Structure

    Public Structure TimeData
        Dim Min As Integer
        Dim Sec As Integer
        Dim PlayerNo As String
        Dim TipString As String
        Dim Direction As Integer
    End Structure

    Public Structure PinData
        Dim Pinx As Double
        Dim Piny As Double
    End Structure

    Public Structure FreeThrowData
        Dim TotalAttempts As Integer
        Dim Attempt1 As Boolean
        Dim Attempt2 As Boolean
        Dim Attempt3 As Boolean
    End Structure

    ''' <summary>
    ''' The action window's tabs, in TabControl1 order: tab 0 is team A.
    ''' </summary>
    Public Enum ActionTabs
        BasicActions = 0
    End Enum

#Region "Menu CommandBarButton"
    Public Const MasterNameU As String = "BasketBall" 'Human readable text
    Public Const StencilNameU As String = "BasketBall.vss" 'File name
    Public Const JStencilNameU As String = "JBasketBall.vss"
    ''' <summary>
    ''' Holds the same text as MasterNameU, which AddMenuItemToMenuBar writes to the button's Tag,
    ''' so FindControl's tag search in deleteCustomMenu finds that button.
    ''' </summary>
    Private Const newTaskExplorerMenuItem As String = "BasketBall"
    Private MenuCreated As Boolean

    ''' <summary>
    ''' Holds whichever splash form the click handler showed last; this module shows it but never
    ''' closes it.
    ''' </summary>
    Public SplashScreen As Form

    Public Sub AddMenuItemToMenuBar(ByVal applicationCommandBars As CommandBars, ByVal menuPopup As CommandBarPopup)
        'Add menu to menu bar.
        Dim oButton As CommandBarButton
        Dim FPicture As New FrmPicture
        Try
            ' Before:=1 puts the button first in the popup, and Temporary:=True keeps it from
            ' persisting after the application closes.
            oButton = CType(menuPopup.Controls.Add(MsoControlType.msoControlButton, Before:=1, Temporary:=True), CommandBarButton)
            With oButton
                .Caption = "Basketball score book"
                .Style = MsoButtonStyle.msoButtonIconAndCaption
                .TooltipText = "Click to create basketball scorebook..."
                .FaceId = 7075
                ' The icon comes from PictureBox1 on a FrmPicture instance, converted by
                ' ConvertImage, and is set after FaceId.
                .Picture = ConvertImage.ImageToIPicture(FPicture.PictureBox1.Image)
                .Visible = True
                .Tag = MasterNameU
            End With
            ' Assigning through MyCommandBarButton fills the WithEvents field, which wires this
            ' button's Click to commandBarButtonClick; if Add throws, this is skipped and no
            ' handler is attached.
            MyCommandBarButton = oButton
        Catch ex As System.Runtime.InteropServices.COMException
            MsgBox(ex.Message)
            Debug.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the first control of the active menu bar as a popup and adds the score book button to
    ''' it while MenuCreated is False; a COM failure is only logged.
    ''' </summary>
    Public Sub AddMenuToMenuBar()
        'Add menu to active menu bar.
        Try
            Dim applicationCommandBars As CommandBars = visioApplication.CommandBars
            Dim activeMenuBar As CommandBar = applicationCommandBars.ActiveMenuBar
            Dim menuPopup As CommandBarPopup = _
                activeMenuBar.Controls.Item(1)

            If (Not (MenuCreated)) Then
                AddMenuItemToMenuBar(applicationCommandBars, menuPopup)
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            Debug.WriteLine(ex.Message)
            Return
        End Try
    End Sub

    Public Sub deleteCustomMenu()
        'To delete custom menu.
        Try
            Dim applicationCommandBars As CommandBars = visioApplication.CommandBars()
            Dim FindButton As CommandBarButton
            ' FindControl's third argument is the Tag; if no button matches it returns Nothing,
            ' Delete then throws and the handler returns quietly, so a second call changes
            ' nothing.
            FindButton = applicationCommandBars.FindControl(MsoControlType.msoControlButton, , newTaskExplorerMenuItem)
            FindButton.Delete()
        Catch ex As Exception
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Declared WithEvents so the Handles clause below receives the button's Click; the handler
    ''' runs only while this field refers to the button.
    ''' </summary>
    Dim WithEvents clickedButton As CommandBarButton
    <CLSCompliant(False)> _
    Public Property MyCommandBarButton() As CommandBarButton
        Get
            Return clickedButton
        End Get
        Set(ByVal eventButton As CommandBarButton)
            clickedButton = eventButton
        End Set
    End Property

    Private Sub commandBarButtonClick(ByVal clickedButton As CommandBarButton, _
              ByRef cancelDefault As Boolean) Handles clickedButton.Click

        ' The application comes from the clicked button, so the module-level visioApplication is
        ' set from here on for every routine that uses it.
        visioApplication = clickedButton.Application
        Dim ofrmChoice As New frmChoice
        Dim ScoreSheet As Visio.Shape
        ' The whole score book creation is wrapped in one undo scope, which is ended after the Try
        ' block whether or not a COM error was caught.
        Dim undoScopeId As Integer = visioApplication.BeginUndoScope("BeginProject")
        Try

            ' Nothing is created unless IsActivated returns 1.
            If (IsActivated()) = 1 Then

                ' Clock values go back to 9 and 59 for every new game.
                MinuteVal = 9
                SecondVal = 59

                Dim document As Visio.Document
                ' Choice is read after the modal dialog closes; 1 and 2 each pick a template, and
                ' any other value only shows an alert and creates nothing.
                ofrmChoice.ShowDialog()
                GameEnded = False
                If Choice = 1 Then

                    Dim frm As New SplashScreenJ
                    SplashScreen = frm
                    frm.Show()

                    ' Template.VST is resolved against the folder GetAddInPath reads from the ini
                    ' file; the score sheet is then found by its name on the first page of the new
                    ' active document.
                    document = visioApplication.Documents.Add(GetAddInPath() & "Template.VST")
                    'Load basketball template page.
                    ScoreSheet = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
                    ' The Choice 1 marker carries shapename JScoreSheet; the Choice 2 path below
                    ' uses SendQueMarkerMainE, whose marker says ScoreSheet.
                    SendQueMarkerMain(ScoreSheet)
                ElseIf Choice = 2 Then

                    Dim frm2 As New SplashScreen
                    SplashScreen = frm2
                    frm2.Show()

                    document = visioApplication.Documents.Add(GetAddInPath() & "ETemplate.VST")
                    ScoreSheet = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
                    SendQueMarkerMainE(ScoreSheet)

                Else
                    MsgBox("No choice has been made!", MsgBoxStyle.Critical, "Alert")
                End If

            End If
        Catch ex As System.Runtime.InteropServices.COMException
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Passing True commits the scope, so creating the score book counts as a single undoable
        ' step.
        visioApplication.EndUndoScope(undoScopeId, True)
    End Sub

    ''' <summary>
    ''' OpenSubKey returns Nothing when the key is missing, so Key.Close raises an error that On
    ''' Error sends to NotExists, giving False; an existing key returns True.
    ''' </summary>
    Public Function RegistryExist() As Boolean
        RegistryExist = True

        On Error GoTo NotExists
        Dim Key As Microsoft.Win32.RegistryKey
        Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\IxteVik", True)
        Key.Close()
        Exit Function
NotExists:
        Return False
    End Function

    ''' <summary>
    ''' Starts the record with VisBas "0" and Created as an OLE Automation date stored as a Double;
    ''' the key must already exist, which IsActivated ensures by creating it just before.
    ''' </summary>
    Public Sub WriteRegistry()
        Dim Key As Microsoft.Win32.RegistryKey
        Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\IxteVik", True)
        Key.SetValue("VisBas", "0")
        Key.SetValue("Created", CType(Now.ToOADate, Double))
        Key.Close()
    End Sub

    ''' <summary>
    ''' Returns 1 when use is allowed and 0 otherwise. A first run creates the key, stamps the start
    ''' date and shows the serial dialog. Later runs read VisBas: "Activated" passes at once, "1"
    ''' means expired, and any other value is checked against a 15-day window from Created.
    ''' </summary>
    Public Function IsActivated() As Integer
        Dim index As Integer = 0
        Dim FSerial As New frmSerial
        If RegistryExist() = False Then
            Dim Key As Microsoft.Win32.RegistryKey
            'Create the key IxteVik.
            Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            Key.CreateSubKey("IxteVik")
            Key.Close()
            WriteRegistry()
            ' Priming isCanceled as True means a dialog closed without success leaves index at 0.
            isCanceled = True
            FSerial.ShowDialog()
            If Not isCanceled Then
                If ActivationType = 1 Then
                    index = 1
                End If
            End If
        Else
            Dim Key As Microsoft.Win32.RegistryKey
            Dim Visio As String
            Dim DateCreated As Double
            Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\IxteVik", True)
            Visio = CType(Key.GetValue("VisBas"), String)
            Key.Close()
            ' Only the exact string "Activated" skips the serial dialog.
            If Visio = "Activated" Then
                index = 1
            Else
                ' A stored "1" marks an earlier expiry: the message is shown, a web page is
                ' opened, and the dialog appears with Button1 disabled.
                If Visio = "1" Then
                    MsgBox("This product has expired. Please purchase this software!", MsgBoxStyle.Critical, "Warning")
                    Process.Start("http://www.ixtevik.com")
                    isCanceled = True
                    FSerial.Button1.Enabled = False
                    FSerial.ShowDialog()
                    If Not isCanceled Then
                        If ActivationType = 1 Then
                            index = 1
                        End If
                    End If
                Else
                    Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\IxteVik", True)
                    DateCreated = CType(Key.GetValue("Created"), Double)
                    Key.Close()
                    ' The window ends 15 days after Created: with Created on day D, a run on day
                    ' D+10 shows the normal dialog, while a run on day D+16 falls to the Else
                    ' branch.
                    Dim DateCounter As Date = CType(DateAdd(DateInterval.Day, 15, Date.FromOADate(DateCreated)), Date)
                    If DateCounter > Now Then
                        isCanceled = True
                        FSerial.ShowDialog()
                        If Not isCanceled Then
                            If ActivationType = 1 Then
                                index = 1
                            End If
                        End If
                    Else
                        Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\IxteVik", True)
                        ' Writing "1" sends every later run straight to the expired branch above
                        ' without checking the date again.
                        Key.SetValue("VisBas", "1")
                        Key.Close()
                        MsgBox("This product has expired. Please purchase this software!", MsgBoxStyle.Critical, "Warning")
                        Process.Start("http://www.ixtevik.com")
                        isCanceled = True
                        FSerial.Button1.Enabled = False
                        FSerial.ShowDialog()
                        If Not isCanceled Then
                            If ActivationType = 1 Then
                                index = 1
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return index
    End Function

    Public Sub CreateIndividualTeam()
        CreateNewDocIndividual(2)
    End Sub

    ''' <summary>
    ''' Shows a non-modal message window with the loading text; the window is not closed in this
    ''' routine.
    ''' </summary>
    Private Sub CreateNewDocIndividual(ByVal PageNumber As Integer)
        Dim LoadMessage As New frmCreatingMessage
        LoadMessage.Show()
        LoadMessage.LoadMessage("Loading team score sheet. Please wait...")
    End Sub

#End Region

#Region "Zoom"
    ''' <summary>
    ''' Switches the active window to exact in-place zoom and then applies zoomLevel, where Visio
    ''' reads 1.0 as 100 percent; COM failures are only logged.
    ''' </summary>
    Public Sub ZoomExact(ByVal visioApplication As Visio.Application, ByVal zoomLevel As Decimal)
        Try
            Dim visioWindow As Visio.Window _
                = visioApplication.ActiveWindow
            visioWindow.ZoomBehavior = Visio.VisZoomBehavior.visZoomInPlaceContainerExact
            visioWindow.Zoom = CType(zoomLevel, Double)
        Catch ex As System.Runtime.InteropServices.COMException
            Debug.WriteLine(ex.Message)
        End Try
    End Sub
#End Region

#Region "OpenStencil"
    ''' <summary>
    ''' Creates a blank document and sizes its first page: cnd 1 gives an 8.5 x 11 in portrait page,
    ''' cnd 2 a 13 x 8.5 in landscape page, and any other value keeps Visio's defaults; the page is
    ''' renamed in every case.
    ''' </summary>
    Private Sub CreateNewDoc(ByVal cnd As Integer)

        Dim doc As Visio.Document = visioApplication.Documents.Add("")
        Dim sheet As Visio.Shape = doc.Pages.Item(1).PageSheet
        If cnd = 1 Then
            ' In the PrintPageOrientation cell 1 means portrait and 2 means landscape.
            sheet.Cells("PrintPageOrientation").Formula = 1
            sheet.Cells("PageWidth").Formula = "8.5 in"
            sheet.Cells("PageHeight").Formula = "11 in"

        ElseIf cnd = 2 Then
            sheet.Cells("PrintPageOrientation").Formula = 2
            sheet.Cells("PageWidth").Formula = "13 in"
            sheet.Cells("PageHeight").Formula = "8.5 in"
        End If
        doc.Pages.Item(1).Name = "Score sheet"

    End Sub

    ''' <summary>
    ''' The two flags are added into one bit mask, opening the stencil both read-only and docked.
    ''' </summary>
    Private Sub OpenStencil(ByVal ApplicationObj As Visio.Application, ByVal StencilName As String)
        'This will open the stencil provided.
        'The 2nd parameter is ReadOnly.
        ApplicationObj.Documents.OpenEx(StencilName, Visio.VisOpenSaveArgs.visOpenRO + Visio.VisOpenSaveArgs.visOpenDocked)
    End Sub
#End Region

#Region "Getting Add-In Path"
    ''' <summary>
    ''' Finds the folder of the running assembly's first module, keeping the trailing backslash, and
    ''' returns what ReadINI extracts from the ini file there; callers use that as the template
    ''' folder. On an error the message is shown and the function returns Nothing.
    ''' </summary>
    Public Function GetAddInPath() As String
        On Error GoTo Err_Description
        Dim Path As String

        Path = ""

        Dim thisModule As System.Reflection.Module = Nothing
        ' Only the first module is needed, so the loop exits after one pass.
        For Each module1 In System.Reflection.Assembly.GetExecutingAssembly.GetModules
            thisModule = module1
            Exit For
        Next
        Path = thisModule.FullyQualifiedName 'this gets you the full filename&path as string
        ' Keeps everything up to and including the last backslash, so "C:\Add\Score.dll" becomes
        ' "C:\Add\".
        Path = Left(Path, InStrRev(Path, "\"))

        Return ReadINI(Path)

Err_Description:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error")

    End Function

    ''' <summary>
    ''' Typed search text as a LIKE filter takes it literally: the wildcards * and % and the brackets
    ''' are each wrapped in brackets, so "A*" becomes "A[*]".
    ''' </summary>
    Public Function LikeLiteral(ByVal text As String) As String
        ' $0 puts each matched character back inside brackets, so "[" becomes "[[]"; text without
        ' these characters comes back unchanged.
        Return System.Text.RegularExpressions.Regex.Replace(text, "[\[\]*%]", "[$0]")
    End Function
    ''' <summary>
    ''' Returns the shape's ID minus one, the base that fixed offsets are added to when building
    ''' "Sheet.N" names; for a shape with ID 1 the base is 0, so offset 724 names Sheet.724.
    ''' </summary>
    Public Function GetMainShapeID(ByVal shape As Visio.Shape) As Integer
        'This will get the main ID of the ScoreSheet shape.
        Return shape.ID - 1
    End Function

    ''' <summary>
    ''' Reads __AssemblyInfo__.ini from Path and pulls a folder path out of its text. A missing file
    ''' returns an empty string without a message; any other error is shown and also returns an
    ''' empty string.
    ''' </summary>
    Public Function ReadINI(ByVal Path As String) As String
        Dim strPath As String = ""
        Dim bColonFind As Boolean = False
        Dim strResult As String = ""
        Try
            Dim strFileName As String = Path & "__AssemblyInfo__.ini"

            Using srReader As IO.StreamReader = New IO.StreamReader(strFileName)
                Dim strFile As String = srReader.ReadToEnd
                ' NUL characters are dropped and each "/" becomes "\"; the loop stops at Length -
                ' 4, so the file's last three characters are never copied.
                For X As Integer = 0 To strFile.Length - 4
                    If AscW(strFile(X)) = 0 Then
                        ' NOTHING
                    Else
                        If (strFile(X)) = "/" Then
                            strPath = strPath & "\"
                        Else
                            strPath = strPath & strFile(X)
                        End If

                    End If

                Next
                ' The backward scan starts 14 characters before the end, skipping the final 13.
                ' Example: for copied text "x:\\\C:\Tools\Add\" followed by 13 characters, it
                ' starts at the backslash after Add, passes the colon of "C:", stops at the
                ' backslash before C, and Mid returns "C:\Tools\Add\".
                Dim iStartPos As Integer = strPath.Length - 1 - 13
                Dim iChrCnt As Integer = 0
                Dim iStartDel As Integer
                For i As Integer = iStartPos To 0 Step -1
                    If CType(strPath(i), String) = ":" Then bColonFind = True
                    ' Mid is 1-based, so i + 2 is the character just after the backslash, and
                    ' because the exiting pass is not counted, iChrCnt spans from there to
                    ' iStartPos. With no backslash before a colon iStartDel stays 0, Mid throws,
                    ' and the general handler reports it.
                    If bColonFind = True And CType(strPath(i), String) = "\" Then iStartDel = i + 2 : Exit For
                    iChrCnt = iChrCnt + 1
                Next
                strResult = (Mid(strPath, iStartDel, iChrCnt))
            End Using
        Catch exFileNotFound As IO.FileNotFoundException
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Read Error")
        End Try
        Return strResult
    End Function
#End Region

#Region "SendMarkerEvent"
    ''' <summary>
    ''' Builds a string of /key=value pairs for the new score sheet and passes it to
    ''' QueueMarkerEvent, which raises the application's MarkerEvent with that string after the
    ''' events already queued, so a listener can act once the document is in place.
    ''' </summary>
    Private Sub SendQueMarkerMain(ByVal Shape As Visio.Shape)

        Dim SolutionString As String = "solution"
        Dim CmdString As String = "cmd"
        Dim shapeString As String = "shape"
        Dim ShapeNameString As String = "shapename"
        Dim SolutionNameString As String = "ScoreBook"
        Dim ShapeNameMainString As String = "JScoreSheet"

        Dim PageID As Integer = 0
        Dim DocumentID As Integer = 0
        ' An ID of 0 is sent as 1, so neither the document nor the page number in the marker is
        ' ever 0.
        If visioApplication.ActiveDocument.ID = 0 Then
            DocumentID = 1
        Else
            DocumentID = visioApplication.ActiveDocument.ID
        End If
        If visioApplication.ActivePage.ID = 0 Then
            PageID = 1
        Else
            PageID = CType(visioApplication.ActivePage.ID, Integer)
        End If

        ' For document and page ID 1 and a shape whose NameID is Sheet.5 this gives "/doc=1
        ' /page=1 /shape=Sheet.5 /shapeu=Sheet.5 /solution=ScoreBook /shapename=JScoreSheet
        ' /cmd=2"; the same NameID fills both shape keys.
        Dim Actions As String = _
         "/doc=" & CType(DocumentID, String) & _
         " /page=" & CType(PageID, String) & " /shape=" & _
        Shape.NameID & " /shapeu=" & _
         Shape.NameID & " /" & SolutionString & "=" & _
         SolutionNameString & " /" & ShapeNameString _
         & "=" & ShapeNameMainString & " /" & CmdString & "=2"

        visioApplication.QueueMarkerEvent(Actions)

    End Sub

    ''' <summary>
    ''' Builds the same marker as SendQueMarkerMain except that shapename is ScoreSheet; this is the
    ''' Choice 2 path.
    ''' </summary>
    Private Sub SendQueMarkerMainE(ByVal Shape As Visio.Shape)

        Dim SolutionString As String = "solution"
        Dim CmdString As String = "cmd"
        Dim shapeString As String = "shape"
        Dim ShapeNameString As String = "shapename"
        Dim SolutionNameString As String = "ScoreBook"
        Dim ShapeNameMainString As String = "ScoreSheet"

        Dim PageID As Integer = 0
        Dim DocumentID As Integer = 0
        If visioApplication.ActiveDocument.ID = 0 Then
            DocumentID = 1
        Else
            DocumentID = visioApplication.ActiveDocument.ID
        End If
        If visioApplication.ActivePage.ID = 0 Then
            PageID = 1
        Else
            PageID = CType(visioApplication.ActivePage.ID, Integer)
        End If

        Dim Actions As String = _
         "/doc=" & CType(DocumentID, String) & _
         " /page=" & CType(PageID, String) & " /shape=" & _
        Shape.NameID & " /shapeu=" & _
         Shape.NameID & " /" & SolutionString & "=" & _
         SolutionNameString & " /" & ShapeNameString _
         & "=" & ShapeNameMainString & " /" & CmdString & "=2"

        visioApplication.QueueMarkerEvent(Actions)

    End Sub
#End Region

#Region "Drop Shape"
    ''' <summary>
    ''' Drops the named master at (pinX, pinY) on the active page and returns the new shape. Choice
    ''' picks JBasketBall.vss for 1 and BasketBall.vss otherwise. Looking the stencil up in
    ''' Documents raises a COMException when it is not open, and the handler then opens it, so the
    ''' first drop opens it and later drops reuse it. A master missing from the stencil is matched
    ''' by universal name through ItemU, and a failed lookup is not caught.
    ''' </summary>
    Public Function DropShape(ByVal pinX As Double, _
                                ByVal pinY As Double, _
                                ByVal MasterName As String) _
                                As Visio.Shape
        Dim visioShape As Visio.Shape = Nothing
        Dim masterObj As Visio.Master
        Dim page As Visio.Page = visioApplication.ActivePage

        'The stencil may not be open yet.
        Dim vdoc As Visio.Document
        Dim stens As Visio.Documents = visioApplication.Documents
        Try
            If Choice = 1 Then
                vdoc = stens(JStencilNameU)
            Else
                vdoc = stens(StencilNameU)
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            If Choice = 1 Then
                ' Opened docked but not read-only, unlike OpenStencil.
                vdoc = stens.OpenEx(JStencilNameU, Visio.VisOpenSaveArgs.visOpenDocked)
            Else
                vdoc = stens.OpenEx(StencilNameU, Visio.VisOpenSaveArgs.visOpenDocked)
            End If
        End Try

        'Shape dropping has started.
        'Get the master...
        masterObj = vdoc.Masters.ItemU(MasterName)
        'Dropping the shape.
        visioShape = page.Drop(masterObj, pinX, pinY)
        Return visioShape
    End Function
#End Region

#Region "Draw Shapes"
    ''' <summary>
    ''' Returns Nothing if Visio rejects the drawing; CreateCircle then resizes the oval and the
    ''' position routines move it, so these coordinates only set where it starts.
    ''' </summary>
    Public Function drawCircleShape(ByVal currentPage As Visio.Page) As Visio.Shape
        Dim visShape As Visio.Shape = Nothing
        Try
            'Draw an oval from (3, 9.25) to (5.5, 6.75).
            visShape = currentPage.DrawOval(3, 9.25, 5.5, 6.75)

        Catch ex As System.Runtime.InteropServices.COMException
            Debug.WriteLine(ex.Message)
        End Try
        Return visShape
    End Function

    ''' <summary>
    ''' Returns Nothing when the COM call fails, otherwise the new line.
    ''' </summary>
    Public Function drawLineShape(ByVal currentPage As Visio.Page) As Visio.Shape
        Dim visShape As Visio.Shape = Nothing
        Try
            'Draw a line from (0.5, 0.5) to (0.7, 0.7).
            visShape = currentPage.DrawLine(0.5, _
                0.5, 0.7, 0.7)
        Catch ex As System.Runtime.InteropServices.COMException
            Debug.WriteLine(ex.Message)
        End Try
        Return visShape
    End Function

    ''' <summary>
    ''' Returns Nothing when the COM call fails, otherwise the new arc.
    ''' </summary>
    Public Function drawArcShape(ByVal currentPage As Visio.Page) As Visio.Shape
        Dim visShape As Visio.Shape = Nothing
        Try
            'Draw a circular arc centered at (0.5, 1) with a radius of 1" from 45 to 90 degrees.
            visShape = currentPage.DrawCircularArc(0.5, _
                1, 1, 45, 90)
        Catch ex As System.Runtime.InteropServices.COMException
            Debug.WriteLine(ex.Message)
        End Try
        Return visShape
    End Function
#End Region

#Region "Create Individual Team"
    ''' <summary>
    ''' Fills team A's sheet on page 2 and then team B's on page 3 from the score sheet on page 1;
    ''' both pages need a shape named "Team Sheet", and page 4 needs "Official Score Sheet".
    ''' </summary>
    Public Sub CreateIndividualTeamShape()
        Dim TeamA As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Team Sheet")
        Dim TeamB As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Team Sheet")

        LoadPlayersTeamA(TeamA)
        LoadPlayersTeamB(TeamB)

    End Sub

    ''' <summary>
    ''' For each of 17 roster rows (i = 0 to 16) reads a name shape and a number-and-flags shape
    ''' from page 1, skips rows with an empty PlayerName, and copies name and number to the team
    ''' sheet on page 2 and to fixed shapes on page 4. Half flags put an "X" in both places, and
    ''' each starting flag adds a circle on each page.
    ''' </summary>
    Private Sub LoadPlayersTeamA(ByVal TeamAShape As Visio.Shape)
        Dim ScoreSheet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")

        'Shape in Spreadsheet to get 
        Dim ShapeToGetA As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(690 + GetMainShapeID(ScoreSheet)))


        'Positioned shape.
        Dim ReferenceShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Official Score Sheet")

        Dim MainShape, MainShapeA As Visio.Shape
        Dim AShape1, AShape2, AShapeA1, AShapeA2, AShape3, AShape4, AShape5 As Visio.Shape
        Dim MasterBegin, MasterEnd, MasterBeginE As Integer
        Dim OfficialImageBegin, OfficialImageEnd, ImageBegin, ImageEnd As Integer

        Dim SS1, SS2 As Visio.Shape
        AShape5 = Nothing
        AShape4 = Nothing
        AShape3 = Nothing
        AShape1 = Nothing
        AShape2 = Nothing
        AShapeA2 = Nothing
        AShapeA1 = Nothing

        ' Page 1 offsets follow the score sheet, page 2 offsets follow the team sheet, and page 4
        ' uses fixed numbers. With a team sheet of ID 1 (base 0) the page 2 blocks are
        ' Sheet.334-350 for names, 351-367 and 368-384 for first- and second-half marks, and
        ' 385-401 for numbers, each 17 shapes long.
        MasterBegin = 724 + GetMainShapeID(ScoreSheet)

        MasterEnd = 742 + GetMainShapeID(ScoreSheet)
        MasterBeginE = 760 + GetMainShapeID(ScoreSheet)
        OfficialImageBegin = 334 + GetMainShapeID(TeamAShape)
        OfficialImageEnd = 385 + GetMainShapeID(TeamAShape)
        ImageBegin = 351 + GetMainShapeID(TeamAShape)
        ImageEnd = 368 + GetMainShapeID(TeamAShape)
        AShapeA1 = Nothing
        AShapeA2 = Nothing
        AShape5 = Nothing
        AShape4 = Nothing
        AShape3 = Nothing
        For i As Integer = 0 To 16
            MainShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(MasterBegin + i))
            MainShapeA = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(MasterEnd + i))
            AShapeA2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(MasterBeginE + i))
            ' An empty name means no player on this row, so every copy and circle for the row is
            ' skipped.
            If FormulaToString(MainShape.Cells("User.PlayerName").Formula) <> "" Then

                AShape1 = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(OfficialImageBegin + i))
                ' The formula is copied, not its result, so the target holds the same formula text
                ' as the source cell.
                AShape1.Cells("User.PlayerName").Formula = MainShape.Cells("User.PlayerName").Formula

                AShape2 = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(OfficialImageEnd + i))
                AShape2.Cells("User.PlayerNo").Formula = MainShapeA.Cells("User.PlayerNo").Formula

                AShapeA1 = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(48 + i))
                AShapeA1.Cells("User.PlayerName").Formula = MainShape.Cells("User.PlayerName").Formula

                AShapeA2 = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(104 + i))
                AShapeA2.Cells("User.PlayerNo").Formula = MainShapeA.Cells("User.PlayerNo").Formula

                AShape5 = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(446 + i))
                ' The player number also goes into User.Total of the matching page 4 row.
                AShape5.Cells("User.Total").Formula = MainShapeA.Cells("User.PlayerNo").Formula

                ' Only a result of exactly 1 counts as set; any other value leaves the mark off.
                If CInt(MainShapeA.Cells("User.1stHalfIn").ResultIU) = 1 Then
                    AShape3 = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(ImageBegin + i))
                    AShape3.Cells("User.VisIN").Formula = StringToFormula("X")

                    SS1 = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(68 + i))
                    SS1.Cells("User.VisIN").Formula = StringToFormula("X")
                End If
                If CInt(MainShapeA.Cells("User.2ndHalfIn").ResultIU) = 1 Then
                    AShape4 = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(ImageEnd + i))
                    AShape4.Cells("User.VisIN").Formula = StringToFormula("X")

                    SS2 = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(86 + i))
                    SS2.Cells("User.VisIN").Formula = StringToFormula("X")
                End If

                If CInt(MainShapeA.Cells("User.IsStarting").ResultIU) = 1 Then
                    ' A 3.5 mm circle goes on page 2 and a 2.5 mm one on page 4; the last
                    ' CreateCircle argument is the page drawn on, and the final Position argument
                    ' 1 or 2 picks the first- or second-half column.
                    Dim CircleShape As Visio.Shape = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 2)
                    PositionStartingShapeCircleA(TeamAShape, CircleShape, i, 1)

                    CircleShape = CreateCircle(0, "2.5 mm", "2.5 mm", "=THEMEGUARD(RGB(0,0,0))", 4)
                    PositionStartingOfficialCircleA(ReferenceShape, CircleShape, i, 1)
                End If

                If CInt(MainShapeA.Cells("User.IsStarting2").ResultIU) = 1 Then
                    Dim CircleShape As Visio.Shape = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 2)
                    PositionStartingShapeCircleA(TeamAShape, CircleShape, i, 2)

                    CircleShape = CreateCircle(0, "2.5 mm", "2.5 mm", "=THEMEGUARD(RGB(0,0,0))", 4)
                    PositionStartingOfficialCircleA(ReferenceShape, CircleShape, i, 2)

                End If

            End If
        Next
        ' Set only after team A's rows are loaded; LoadPlayersTeamB does not change them.
        FoulLoading = True
        TimeoutLoading = True
    End Sub

    ''' <summary>
    ''' Mirrors LoadPlayersTeamA for team B: score sheet offsets 916 and 934, the team sheet on page
    ''' 3, page 4 rows starting at 597, 653, 995, 617 and 635, and circles drawn on pages 3 and 4.
    ''' </summary>
    Private Sub LoadPlayersTeamB(ByVal TeamBShape As Visio.Shape)
        Dim ScoreSheet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")

        'Shape in Spreadsheet to get
        Dim ShapeToGetB As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(876 + GetMainShapeID(ScoreSheet)))


        'Positioned shape.
        Dim ReferenceShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Official Score Sheet")
        Dim MainShapeB, MainShapeB2 As Visio.Shape
        Dim BShape1, BShape2, BShape3, BShape4, BShape5, BShapeB1, BShapeB2 As Visio.Shape
        Dim SS3, SS4 As Visio.Shape
        Dim MasterBegin, MasterEnd As Integer
        Dim OfficialImageBegin, OfficialImageEnd, ImageBegin, ImageEnd As Integer

        BShapeB2 = Nothing
        BShapeB1 = Nothing
        BShape2 = Nothing
        BShape5 = Nothing
        BShape4 = Nothing
        BShape3 = Nothing
        BShape1 = Nothing
        SS4 = Nothing
        SS3 = Nothing

        ' With a score sheet of ID 1 (base 0), rows read Sheet.916-932 for names and Sheet.934-950
        ' for numbers and flags.
        MasterBegin = 916 + GetMainShapeID(ScoreSheet)
        MasterEnd = 934 + GetMainShapeID(ScoreSheet)
        OfficialImageBegin = 334 + GetMainShapeID(TeamBShape)
        OfficialImageEnd = 385 + GetMainShapeID(TeamBShape)
        ImageBegin = 351 + GetMainShapeID(TeamBShape)
        ImageEnd = 368 + GetMainShapeID(TeamBShape)
        For i As Integer = 0 To 16
            MainShapeB = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(MasterBegin + i))
            MainShapeB2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(MasterEnd + i))

            If FormulaToString(MainShapeB.Cells("User.PlayerName").Formula) <> "" Then

                BShape1 = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & CStr(OfficialImageBegin + i))
                BShape1.Cells("User.PlayerName").Formula = MainShapeB.Cells("User.PlayerName").Formula

                BShape2 = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & CStr(OfficialImageEnd + i))
                BShape2.Cells("User.PlayerNo").Formula = MainShapeB2.Cells("User.PlayerNo").Formula

                BShapeB1 = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(597 + i))
                BShapeB1.Cells("User.PlayerName").Formula = MainShapeB.Cells("User.PlayerName").Formula

                BShapeB2 = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(653 + i))
                BShapeB2.Cells("User.PlayerNo").Formula = MainShapeB2.Cells("User.PlayerNo").Formula

                BShape5 = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(995 + i))
                BShape5.Cells("User.Total").Formula = MainShapeB2.Cells("User.PlayerNo").Formula

                If CInt(MainShapeB2.Cells("User.1stHalfIn").ResultIU) = 1 Then
                    BShape3 = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & CStr(ImageBegin + i))
                    BShape3.Cells("User.VisIN").Formula = StringToFormula("X")

                    SS3 = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(617 + i))
                    SS3.Cells("User.VisIN").Formula = StringToFormula("X")
                End If
                If CInt(MainShapeB2.Cells("User.2ndHalfIn").ResultIU) = 1 Then
                    BShape4 = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & CStr(ImageEnd + i))
                    BShape4.Cells("User.VisIN").Formula = StringToFormula("X")

                    SS4 = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(635 + i))
                    SS4.Cells("User.VisIN").Formula = StringToFormula("X")
                End If

                If CInt(MainShapeB2.Cells("User.IsStarting").ResultIU) = 1 Then
                    Dim CircleShape As Visio.Shape = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 3)
                    PositionStartingShapeCircleB(TeamBShape, CircleShape, i, 1)

                    CircleShape = CreateCircle(0, "2.5 mm", "2.5 mm", "=THEMEGUARD(RGB(0,0,0))", 4)
                    PositionStartingOfficialCircleB(ReferenceShape, CircleShape, i, 1)
                End If

                If CInt(MainShapeB2.Cells("User.IsStarting2").ResultIU) = 1 Then
                    Dim CircleShape As Visio.Shape = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 3)
                    PositionStartingShapeCircleB(TeamBShape, CircleShape, i, 2)

                    CircleShape = CreateCircle(0, "2.5 mm", "2.5 mm", "=THEMEGUARD(RGB(0,0,0))", 4)
                    PositionStartingOfficialCircleB(ReferenceShape, CircleShape, i, 2)
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Centres a circle on one roster row of team A's sheet. X starts at the sheet's left edge
    ''' (PinX minus half the width) and moves past the BrokenCrono column plus half a
    ''' StartingRequirement column for half 1, or one and a half such columns for half 2. Y starts
    ''' at the top edge and moves down past the title, timeout and BrokenCrono heights, half a row,
    ''' then one row per Index.
    ''' </summary>
    Private Sub PositionStartingShapeCircleA(ByVal TeamAShape As Visio.Shape, ByVal CircleShape As Visio.Shape, ByVal Index As Integer, ByVal HalfPeriod As Integer)
        Dim Y, X2, Y2, X1, Y1, HiddenY As Double
        Dim TitleShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(493 + GetMainShapeID(TeamAShape)))
        Dim TimeoutShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(2 + GetMainShapeID(TeamAShape)))
        Dim BrokenCronoShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(484 + GetMainShapeID(TeamAShape)))
        Dim StartingRequirementShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(485 + GetMainShapeID(TeamAShape)))
        Dim TitleRow As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(351 + GetMainShapeID(TeamAShape)))

        X1 = (TeamAShape.Cells("PinX").ResultIU - (TeamAShape.Cells("Width").ResultIU / 2))
        Y1 = (TeamAShape.Cells("PinY").ResultIU + (TeamAShape.Cells("Height").ResultIU / 2))
        If HalfPeriod = 1 Then
            X2 = X1 + BrokenCronoShape.Cells("Width").ResultIU + StartingRequirementShape.Cells("Width").ResultIU / 2
        Else
            X2 = X1 + BrokenCronoShape.Cells("Width").ResultIU + StartingRequirementShape.Cells("Width").ResultIU + StartingRequirementShape.Cells("Width").ResultIU / 2
        End If

        ' Example: top edge 10, heights 0.5, 0.3 and 0.2, row height 0.25 and Index 2 give Y2 =
        ' 1.125, HiddenY = 0.5 and Y = 8.375.
        Y2 = (TitleShape.Cells("Height").ResultIU + TimeoutShape.Cells("Height").ResultIU + _
                        BrokenCronoShape.Cells("Height").ResultIU + TitleRow.Cells("Height").ResultIU / 2)

        HiddenY = TitleRow.Cells("Height").ResultIU * Index
        Y = Y1 - Y2 - HiddenY

        ' ResultIU values are in internal units and are written back as plain numbers.
        CircleShape.Cells("Pinx").Formula = CStr(X2)
        CircleShape.Cells("Piny").Formula = CStr(Y)

    End Sub

    ''' <summary>
    ''' Same idea for team A on page 4: fixed shapes Sheet.2, 16, 48 and 68 give the header heights
    ''' and column widths, TeamShape gives the top-left corner, and the extra 0.005 nudges the
    ''' circle left and down.
    ''' </summary>
    Public Sub PositionStartingOfficialCircleA(ByVal TeamShape As Visio.Shape, ByVal CircleShape As Visio.Shape, ByVal Index As Integer, ByVal HalfPeriod As Integer)
        Dim HiddenY, Y, X2, Y2, X1, Y1 As Double
        Dim ShapeFromGet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(2))
        Dim ShapeVisibleImageOIn As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(16))
        Dim ShapeFSTuple As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(48))
        Dim ShapeFS As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(68))

        X1 = (TeamShape.Cells("PinX").ResultIU - (TeamShape.Cells("Width").ResultIU / 2))
        Y1 = (TeamShape.Cells("PinY").ResultIU + (TeamShape.Cells("Height").ResultIU / 2))

        If HalfPeriod = 1 Then
            X2 = X1 + ShapeFSTuple.Cells("Width").ResultIU + (ShapeFS.Cells("Width").ResultIU) / 2
        Else
            X2 = X1 + ShapeFSTuple.Cells("Width").ResultIU + ShapeFS.Cells("Width").ResultIU + ShapeFS.Cells("Width").ResultIU / 2
        End If

        Y2 = (ShapeFromGet.Cells("Height").ResultIU + ShapeVisibleImageOIn.Cells("Height").ResultIU + _
                        ShapeFS.Cells("Height").ResultIU / 2)

        HiddenY = ShapeFS.Cells("Height").ResultIU * Index

        Y = Y1 - Y2 - (HiddenY + 0.005)

        CircleShape.Cells("Pinx").Formula = CStr(X2 - 0.005)
        CircleShape.Cells("Piny").Formula = CStr(Y)
    End Sub

    ''' <summary>
    ''' Same calculation as PositionStartingShapeCircleA, reading the layout shapes from page 3
    ''' relative to team B's sheet.
    ''' </summary>
    Private Sub PositionStartingShapeCircleB(ByVal TeamBShape As Visio.Shape, ByVal CircleShape As Visio.Shape, ByVal Index As Integer, ByVal HalfPeriod As Integer)

        Dim Y, X2, Y2, X1, Y1, HiddenY As Double
        Dim TitleShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & CStr(493 + GetMainShapeID(TeamBShape)))
        Dim TimeoutShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & CStr(2 + GetMainShapeID(TeamBShape)))
        Dim BrokenCronoShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & CStr(484 + GetMainShapeID(TeamBShape)))
        Dim StartingRequirementShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & CStr(485 + GetMainShapeID(TeamBShape)))
        Dim TitleRow As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & CStr(351 + GetMainShapeID(TeamBShape)))

        X1 = (TeamBShape.Cells("PinX").ResultIU - (TeamBShape.Cells("Width").ResultIU / 2))
        Y1 = (TeamBShape.Cells("PinY").ResultIU + (TeamBShape.Cells("Height").ResultIU / 2))
        If HalfPeriod = 1 Then
            X2 = X1 + BrokenCronoShape.Cells("Width").ResultIU + StartingRequirementShape.Cells("Width").ResultIU / 2
        Else
            X2 = X1 + BrokenCronoShape.Cells("Width").ResultIU + StartingRequirementShape.Cells("Width").ResultIU + StartingRequirementShape.Cells("Width").ResultIU / 2
        End If

        Y2 = (TitleShape.Cells("Height").ResultIU + TimeoutShape.Cells("Height").ResultIU + _
                        BrokenCronoShape.Cells("Height").ResultIU + TitleRow.Cells("Height").ResultIU / 2)


        HiddenY = TitleRow.Cells("Height").ResultIU * Index
        Y = Y1 - Y2 - HiddenY

        CircleShape.Cells("Pinx").Formula = CStr(X2)
        CircleShape.Cells("Piny").Formula = CStr(Y)
    End Sub

    ''' <summary>
    ''' Team B's rows on page 4 lie below team A's, so besides the per-row offset this counts
    ''' Sheet.16's height twice, skips 20 rows of Sheet.48's height plus Sheet.486's height, and
    ''' nudges down by 0.015 instead of 0.005.
    ''' </summary>
    Public Sub PositionStartingOfficialCircleB(ByVal TeamShape As Visio.Shape, ByVal CircleShape As Visio.Shape, ByVal Index As Integer, ByVal HalfPeriod As Integer)
        Dim HiddenY, HiddenYT1, Y, X2, Y2, X1, Y1 As Double
        Dim ShapeFromGet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(2))
        Dim ShapeVisibleImageOIn As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(16))
        Dim ShapeFSTuple As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(48))
        Dim ShapeFS As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(68))
        Dim ShapeTuple As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(486))

        X1 = (TeamShape.Cells("PinX").ResultIU - (TeamShape.Cells("Width").ResultIU / 2))
        Y1 = (TeamShape.Cells("PinY").ResultIU + (TeamShape.Cells("Height").ResultIU / 2))
        If HalfPeriod = 1 Then
            X2 = X1 + ShapeFSTuple.Cells("Width").ResultIU + ShapeFS.Cells("Width").ResultIU / 2
        Else
            X2 = X1 + ShapeFSTuple.Cells("Width").ResultIU + ShapeFS.Cells("Width").ResultIU + ShapeFS.Cells("Width").ResultIU / 2
        End If

        Y2 = (ShapeFromGet.Cells("Height").ResultIU + (ShapeVisibleImageOIn.Cells("Height").ResultIU * 2) + ShapeFS.Cells("Height").ResultIU / 2)
        ' Example: with Sheet.48 0.1 high and Sheet.486 0.3 high, HiddenYT1 = 20 × 0.1 + 0.3 =
        ' 2.3, added for every Index.
        HiddenYT1 = ShapeFSTuple.Cells("Height").ResultIU * 20 + ShapeTuple.Cells("Height").ResultIU
        HiddenY = ShapeFS.Cells("Height").ResultIU * Index + HiddenYT1
        Y = Y1 - Y2 - (HiddenY + 0.015)

        CircleShape.Cells("Pinx").Formula = CStr(X2 - 0.005)
        CircleShape.Cells("Piny").Formula = CStr(Y)
    End Sub

    ''' <summary>
    ''' Draws an oval on the given page, then sets fill pattern, size and line colour from the
    ''' arguments, passing size and colour through StringToFormula. All eight locks are set to 1 so
    ''' users cannot resize, move, rotate, delete, select or edit it; the position routines still
    ''' place it by writing PinX and PinY formulas.
    ''' </summary>
    Public Function CreateCircle(ByVal FillPattern As Integer, ByVal xrad As String, ByVal yrad As String, ByVal LineColor As String, ByVal Page As Integer) As Visio.Shape
        Dim ovalShape As Visio.Shape = drawCircleShape(visioApplication.ActiveDocument.Pages.Item(Page))
        ovalShape.Cells("FillPattern").Formula = CStr(FillPattern)
        ovalShape.Cells("Width").Formula = StringToFormula(xrad)
        ovalShape.Cells("Height").Formula = StringToFormula(yrad)
        ovalShape.Cells("LineColor").Formula = StringToFormula(LineColor)

        ovalShape.Cells("LockWidth").Formula = CStr(1)
        ovalShape.Cells("LockHeight").Formula = CStr(1)
        ovalShape.Cells("LockMoveX").Formula = CStr(1)
        ovalShape.Cells("LockMoveY").Formula = CStr(1)
        ovalShape.Cells("LockRotate").Formula = CStr(1)
        ovalShape.Cells("LockDelete").Formula = CStr(1)
        ovalShape.Cells("LockSelect").Formula = CStr(1)
        ovalShape.Cells("LockTextEdit").Formula = CStr(1)

        Return ovalShape
    End Function
#End Region
End Module
