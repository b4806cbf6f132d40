Imports Microsoft.Win32
Imports ScoreBook

Public Class StartTests
    ''' <summary>
    ''' Caption of the menu button; ClickMenu and the button count both find the button by this
    ''' text.
    ''' </summary>
    Private Const Book As String = "Basketball score book"

    ''' <summary>A first run makes the trial's key (its dialog closed); the trial is then set to this state.</summary>
    Private Shared Sub SetTrial(visBas As String, created As Date)
        ' Forgetting the trial first makes the next start count as a first run, so the trial's key
        ' is made afresh.
        ForgetTrial()
        StartAddIn()
        Expect(Of frmSerial)(Sub(f) f.Close())
        ClickMenu(Book)
        ' The key must already exist here, made by the click above; OpenSubKey returns Nothing
        ' otherwise, and the True argument opens it writable so its values can be overwritten.
        Dim key = Registry.CurrentUser.OpenSubKey("Software\" & TrialKeyName(), True)
        key.SetValue("VisBas", visBas)
        ' Created is stored as an OLE Automation date, a Double, so a test can move the trial's
        ' start back by whole days.
        key.SetValue("Created", created.ToOADate())
        key.Close()
    End Sub

    ''' <summary>
    ''' The tests expect VisBas to read "0" while the trial runs and "1" once it has expired.
    ''' </summary>
    Private Shared Function TrialState() As String
        Return Registry.CurrentUser.OpenSubKey("Software\" & TrialKeyName()).GetValue("VisBas")
    End Function

    <Fact>
    Public Sub StartupPutsOneButtonOnTheMenuBar()
        StartAddIn()
        ' A second start finds the button left by the first and replaces it.
        Ui(Sub()
               Dim again As New BasketballAddIn(New Runtime())
               again.Initialize()
               again.InitializeDataBindings()
               again.FinishInitialization()
           End Sub)
        ' Counting by caption shows that the second start replaced the first button rather than
        ' adding another.
        Assert.Equal(1, App.CommandBars.Buttons().FindAll(Function(b) b.Caption = Book).Count)
    End Sub

    <Fact>
    Public Sub FirstRunStartsTheTrialAndOpensTheChosenBook()
        ForgetTrial()
        StartAddIn()
        Expect(Of frmSerial)(Sub(f) f.Button1.PerformClick())
        Expect(Of frmChoice)(Sub(f)
                                 ' The choice made here decides the document checked at the end,
                                 ' whose page 2 must be named Team B.
                                 f.Choices(2)
                                 f.cmdOk.PerformClick()
                             End Sub)
        Dim opened = False
        Expect(Of frmScoreSheetData)(Sub(f)
                                         opened = True
                                         f.cmdCancel.PerformClick()
                                     End Sub)
        ClickMenu(Book)
        Assert.True(opened)
        Assert.Equal("0", TrialState())
        Assert.Equal("Team B", App.ActiveDocument.Pages(2).Name)
    End Sub

    <Fact>
    Public Sub ClosingTheTrialDialogCreatesNothing()
        ForgetTrial()
        StartAddIn()
        Expect(Of frmSerial)(Sub(f) f.Close())
        ClickMenu(Book)
        Assert.Equal(0, App.Documents.List.Count)
    End Sub

    <Fact>
    Public Sub AnExpiredTrialCannotContinue()
        ' The trial is set to state "0" with a start 16 days back, which the test expects to count
        ' as expired.
        SetTrial("0", Now.AddDays(-16))
        StartAddIn()
        Dim enabled = True
        Expect(Of frmSerial)(Sub(f)
                                 enabled = f.Button1.Enabled
                                 f.Close()
                             End Sub)
        ' Mono here cannot open the vendor's web page (Process.Start of a URL throws), which ends
        ' the click before the dialog; see the README.
        Dim ex = Record.Exception(Sub() ClickMenu(Book))
        ' Either outcome passes: an exception must wrap a Win32Exception, and without one Button1
        ' must have been disabled.
        If ex IsNot Nothing Then Assert.IsType(Of System.ComponentModel.Win32Exception)(ex.InnerException) Else Assert.False(enabled)
        Assert.Equal("This product has expired. Please purchase this software!", Messages(0))
        ' Expiry rewrites the state to "1", and no document is opened.
        Assert.Equal("1", TrialState())
        Assert.Equal(0, App.Documents.List.Count)
    End Sub
End Class
