''' <summary>
''' One test for each job of the program, driven through its menus, toolbar and buttons. Modal file
''' dialogs and message boxes are answered from a timer that ticks inside their modal loop.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' WhenFileDialog matches dialogs by these titles. OpenTitle also decides that the confirm
    ''' button is "Open" rather than "Save".
    ''' </summary>
    Private Const OpenTitle As String = "Select a file to open"
    Private Const SaveTitle As String = "Select a file to save"
    ''' <summary>
    ''' Holds every timer that WhenOpen creates, so Dispose can dispose any that never found a form
    ''' and would otherwise keep ticking.
    ''' </summary>
    Private ReadOnly timers As New List(Of Timer)
    ''' <summary>
    ''' Captured at construction so Dispose can restore it after UseStandIns or a test changes the
    ''' current directory.
    ''' </summary>
    Private ReadOnly startDirectory As String = Environment.CurrentDirectory
    ''' <summary>
    ''' A fresh random folder under the temp path for each test instance. The constructor creates it
    ''' and Dispose deletes it with everything a test wrote there.
    ''' </summary>
    Private ReadOnly work As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private mainWindow As frmMain

    Public Sub New()
        Directory.CreateDirectory(work)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Timers go first, so no pending reply fires on a form that is being closed below.
        timers.ForEach(Sub(t) t.Dispose())
        ' ToArray takes a snapshot, because closing a form removes it from Application.OpenForms
        ' while the loop would still be enumerating it.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Close()
        Next
        ' Restored before the delete, so later tests do not resolve relative paths against a
        ' folder that no longer exists.
        Environment.CurrentDirectory = startDirectory
        ' The delete is recursive, so copied scripts, scripts.log and saved files go with the
        ' folder.
        Directory.Delete(work, True)
    End Sub

    ''' <summary>Opens the main window as Sub Main does, but without waiting for it to close.</summary>
    Private Sub ShowMain()
        mainWindow = New frmMain()
        mainWindow.Show()
    End Sub

    ''' <summary>Runs reply, from inside the modal loop that shows it, on the first visible form that fits.</summary>
    Private Sub WhenOpen(fits As Func(Of Form, Boolean), reply As Action(Of Form))
        ' The timer ticks on the UI thread through any message loop, including the modal loop of a
        ' dialog that opens after this call returns. So a reply must be queued before the click
        ' that opens its dialog.
        Dim t As New Timer With {.Interval = 50}
        timers.Add(t)
        AddHandler t.Tick, Sub()
                               ' Only visible forms count, and the first match in OpenForms order
                               ' wins.
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.Visible AndAlso fits(o))
                               ' While nothing fits, the timer keeps ticking every 50 ms. A timer
                               ' that never matches ticks until Dispose.
                               If f Is Nothing Then Return
                               ' The timer stops before reply runs, so each WhenOpen answers at
                               ' most one form, even if reply leaves a fitting form open.
                               t.Stop()
                               reply(f)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Answers the next message box with the button captioned answer, noting its text in seen.</summary>
    Private Sub WhenMessage(answer As String, Optional seen As List(Of String) = Nothing)
        ' The message box is matched by the name of its runtime type, not by its caption or text.
        WhenOpen(Function(f) f.GetType().Name = "MessageBoxForm",
                 Sub(f)
                     ' Mono's message box draws its text itself and keeps it in this field.
                     seen?.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                     Press(f, answer)
                 End Sub)
    End Sub

    ''' <summary>Types fileName into the next file dialog titled title and confirms it; Nothing cancels.</summary>
    Private Sub WhenFileDialog(title As String, fileName As String)
        WhenOpen(Function(f) f.Text = title,
                 Sub(f)
                     ' Nothing answers Cancel. The save tests use this to check that no file is
                     ' written.
                     If fileName Is Nothing Then
                         Press(f, "Cancel")
                         Return
                     End If
                     ' The file name box has no name to find it by, so it is taken as the first
                     ' editable, DropDown-style combo box among all nested controls.
                     Controls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                     ' The title picks the confirm button: "Open" for OpenTitle, "Save" for any
                     ' other title.
                     Press(f, If(title = OpenTitle, "Open", "Save"))
                 End Sub)
    End Sub

    Private Shared Function Controls(parent As Control) As IEnumerable(Of Control)
        ' Depth-first and recursive: each control is followed by all of its descendants, so
        ' buttons inside panels are found too.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    Private Shared Sub Press(f As Form, caption As String)
        ' Ampersands mark access keys in captions and are dropped, so "&Yes" matches "Yes". First
        ' throws if no button fits.
        Controls(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = caption).PerformClick()
    End Sub

    ''' <summary>Clicks a button of the main window's toolbar.</summary>
    Private Sub Tool(button As ToolBarButton)
        ' The toolbar has no PerformClick, so its protected OnButtonClick is invoked through
        ' reflection to raise ButtonClick as a real click would.
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(mainWindow.tlbMain, {New ToolBarButtonClickEventArgs(button)})
    End Sub

    Private Shared Function Opened(Of T As Form)() As T
        ' Last takes the most recently opened form of type T, which is the one the preceding click
        ' showed. It throws if none is open.
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    ''' <summary>Writes text to a new file and opens it through File > Open File...</summary>
    Private Function OpenNew(text As String) As String
        ' The file always has the same name in work, so a second call overwrites the first file.
        Dim cfg = Path.Combine(work, "stats.cfg")
        File.WriteAllText(cfg, text)
        ' The dialog reply is queued before the click, because the dialog blocks in its own modal
        ' loop.
        WhenFileDialog(OpenTitle, cfg)
        mainWindow.mnuFileOpen.PerformClick()
        Return cfg
    End Function

    ''' <summary>Works from a folder that holds copies of the stand-in scripts.</summary>
    Private Sub UseStandIns()
        ' The folder four levels above the test binaries. Each .pl file there is copied into work,
        ' and work becomes the current directory, so the program finds the scripts by relative
        ' name.
        Dim stubs = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs")
        For Each script In Directory.GetFiles(stubs, "*.pl")
            File.Copy(script, Path.Combine(work, Path.GetFileName(script)))
        Next
        Environment.CurrentDirectory = work
    End Sub

    ''' <summary>The count-th line that the stand-ins logged, once it is there.</summary>
    Private Function LoggedRun(count As Integer) As String
        Dim log = Path.Combine(work, "scripts.log")
        ' Polls up to 100 times at 100 ms, about ten seconds, because the log lines appear after
        ' the click returns. On timeout the read below throws instead of failing an assertion.
        For wait = 1 To 100
            If File.Exists(log) AndAlso File.ReadAllLines(log).Length >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' count is 1-based: LoggedRun(1) returns the first line.
        Return File.ReadAllLines(log)(count - 1)
    End Function

    <Fact>
    Public Sub Start_ShowsWelcomeForThreeSecondsThenMainWindow()
        ' These are filled by the timer replies while Main runs its message loops.
        Dim welcome As frmWelcome = Nothing, welcomeGone As Boolean, shownAfter As Long
        Dim clock = Stopwatch.StartNew()
        ' This reply only captures the welcome form and leaves it for the program to hide.
        WhenOpen(Function(f) TypeOf f Is frmWelcome, Sub(f) welcome = CType(f, frmWelcome))
        ' Records when the main window first shows and whether the welcome form is hidden by then.
        ' It then closes the window so that Main returns.
        WhenOpen(Function(f) TypeOf f Is frmMain,
                 Sub(f)
                     shownAfter = clock.ElapsedMilliseconds
                     welcomeGone = Not welcome.Visible
                     mainWindow = CType(f, frmMain)
                     f.Close()
                 End Sub)
        ' Blocks until the main window closes. Both timers act inside its loops.
        modPGUI.Main()

        Assert.True(welcomeGone)
        Assert.InRange(shownAfter, 2900, 8000)
        Assert.Equal({"Welcome to PsychoGUI.net", "Version 1.0   Build 0039", "Beta 4", "For use with Psychostats 2.0.1"},
                     {welcome.lblInfo1.Text, welcome.lblVersionInfo.Text, welcome.lblBeta.Text, welcome.lblInfo2.Text})
        Assert.NotNull(welcome.picMiniStorm.Image)
        Assert.Equal({"File", "Install", "Run", "Update Psychostats", "Help"},
                     mainWindow.Menu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
        Assert.Equal(8, mainWindow.tlbMain.Buttons.Count)
        ' Panel 0 holds the document's file name and stays empty while there is none.
        Assert.Equal("", mainWindow.sbrMain.Panels(0).Text)
        Assert.Equal(Date.Today.ToShortDateString, mainWindow.sbrMain.Panels(2).Text)
    End Sub

    <Fact>
    Public Sub NewFile_AfterChanges_AsksThenEmptiesEditorAndName()
        ShowMain()
        ' OpenNew leaves a named, unchanged document. The appended text then marks it changed, so
        ' New has to ask.
        OpenNew("logdir ./logs")
        mainWindow.rtbMain.AppendText(" changed")
        WhenMessage("Yes")
        mainWindow.mnuFileNew.PerformClick()

        Assert.Equal("", mainWindow.rtbMain.Text)
        Assert.Equal("", mainWindow.sbrMain.Panels(0).Text)
    End Sub

    <Fact>
    Public Sub UnsavedChanges_NewOpenAndCloseAskFirst_NoKeepsTheText()
        ShowMain()
        mainWindow.rtbMain.Text = "keep me"
        Dim seen As New List(Of String)
        ' Four ways to leave the document: menu New, menu Open, toolbar Open and menu Close. Each
        ' one gets its own "No" reply, queued just before its click.
        For Each click As Action In {Sub() mainWindow.mnuFileNew.PerformClick(),
                                     Sub() mainWindow.mnuFileOpen.PerformClick(),
                                     Sub() Tool(mainWindow.Open),
                                     Sub() mainWindow.mnuFileClose.PerformClick()}
            WhenMessage("No", seen)
            click()
        Next

        ' Four texts show that every one of the four actions asked before acting.
        Assert.Equal(4, seen.Count)
        Assert.All(seen, Sub(text) Assert.StartsWith("The current document is not save", text))
        Assert.Equal("keep me", mainWindow.rtbMain.Text)
    End Sub

    <Fact>
    Public Sub OpenFile_LoadsTheChosenFileAndLeavesNoUnsavedChanges()
        ShowMain()
        mainWindow.rtbMain.Text = "old"
        ' The editor holds unsaved text, so opening asks first. This reply is queued before
        ' OpenNew queues its dialog reply.
        WhenMessage("Yes")
        Dim cfg = OpenNew("gametype halflife")

        Assert.Equal("gametype halflife", mainWindow.rtbMain.Text)
        Assert.Equal(cfg, mainWindow.sbrMain.Panels(0).Text)
        Dim asked As New List(Of String)
        ' Right after an open, New should not ask. This reply stays unused, so asked stays empty
        ' and its timer ticks until Dispose.
        WhenMessage("Yes", asked)
        mainWindow.mnuFileNew.PerformClick()
        Assert.Empty(asked)
    End Sub

    <Fact>
    Public Sub OpenFile_ThatCannotBeRead_LeavesTheDocumentUnnamed()
        ShowMain()
        Dim cfg = Path.Combine(work, "locked.cfg")
        File.WriteAllText(cfg, "keep")
        ' An exclusive handle makes the program's read fail. The OK answers the message it shows
        ' for that failure.
        Using lock = File.Open(cfg, FileMode.Open, FileAccess.Read, FileShare.None)
            WhenMessage("OK")
            WhenFileDialog(OpenTitle, cfg)
            mainWindow.mnuFileOpen.PerformClick()
        End Using

        ' Unnamed, so Save asks for a name instead of writing the empty editor over the file.
        WhenFileDialog(SaveTitle, Nothing)
        mainWindow.mnuFileSave.PerformClick()
        ' Because Save was cancelled, the file keeps its original text.
        Assert.Equal("keep", File.ReadAllText(cfg))
    End Sub

    <Fact>
    Public Sub Save_WithNoName_AsksForOne_CancelWritesNothing()
        ShowMain()
        Dim cfg = Path.Combine(work, "saved.cfg")
        mainWindow.rtbMain.Text = "port 27015"
        WhenFileDialog(SaveTitle, Nothing)
        Tool(mainWindow.Save)
        ' The constructor made work empty, so an empty folder proves the cancelled save wrote
        ' nothing.
        Assert.Empty(Directory.GetFiles(work))

        WhenFileDialog(SaveTitle, cfg)
        mainWindow.mnuFileSave.PerformClick()
        Assert.Equal("port 27015", File.ReadAllText(cfg))
        Assert.Equal(cfg, mainWindow.sbrMain.Panels(0).Text)

        ' Named now, so Save writes without asking.
        mainWindow.rtbMain.Text = "port 27016"
        Tool(mainWindow.Save)
        Assert.Equal("port 27016", File.ReadAllText(cfg))
    End Sub

    <Fact>
    Public Sub SaveAs_AsksForANameEvenWhenTheFileHasOne()
        ShowMain()
        OpenNew("dbname stats")
        Dim copy = Path.Combine(work, "copy.cfg")
        WhenFileDialog(SaveTitle, copy)
        ' Save As is used on a document that already has a name, and the dialog still opens and
        ' receives the new path.
        mainWindow.mnuSaveAs.PerformClick()

        Assert.Equal("dbname stats", File.ReadAllText(copy))
        Assert.Equal(copy, mainWindow.sbrMain.Panels(0).Text)
    End Sub

    <Fact>
    Public Sub CloseFile_EmptiesEditorAndName()
        ShowMain()
        OpenNew("dbhost localhost")
        mainWindow.rtbMain.AppendText(" changed")
        WhenMessage("Yes")
        mainWindow.mnuFileClose.PerformClick()

        Assert.Equal("", mainWindow.rtbMain.Text)
        Assert.Equal("", mainWindow.sbrMain.Panels(0).Text)
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheMainWindow()
        ' Shown modally rather than through ShowMain, so Exit has a modal loop to end. The timer
        ' fires inside that loop and clicks Exit.
        mainWindow = New frmMain()
        WhenOpen(Function(f) f Is mainWindow, Sub(f) mainWindow.mnuFileExit.PerformClick())
        ' Sub Main ends when this returns.
        mainWindow.ShowDialog()

        Assert.False(mainWindow.Visible)
    End Sub

    <Fact>
    Public Sub About_ShowsTheVersionFromMenuAndToolbar()
        ShowMain()
        Dim seen As New List(Of String)
        ' Each About click gets its own reply. The second is queued only after the first box has
        ' been answered.
        WhenMessage("OK", seen)
        mainWindow.mnuHelpAboutPGUI.PerformClick()
        WhenMessage("OK", seen)
        Tool(mainWindow.Help)

        Assert.Equal({"PsychoGUI.net version 1.0 beta 4", "PsychoGUI.net version 1.0 beta 4"}, seen)
    End Sub

    <Fact>
    Public Sub Install_StartsInstallPl_StandardThenEachCustomStep()
        UseStandIns()
        ShowMain()
        Tool(mainWindow.Install)
        Dim form = Opened(Of frmInstall)()
        Assert.True(form.radStandard.Checked)
        form.btnRunInstall.PerformClick()
        Assert.Equal("install.pl", LoggedRun(1))

        ' The radio button is clicked rather than having Checked set, so the form's click handling
        ' runs as it would for a user.
        form.radCustom.PerformClick()
        Assert.True(form.grpInstallStep.Visible AndAlso form.cboInstall.Visible)
        Dim steps = {"init", "pm", "db", "conf", "core", "theme", "web"}
        For i = 0 To 6
            form.cboInstall.SelectedIndex = i
            form.btnRunInstall.PerformClick()
            Assert.Equal("install.pl -step " & steps(i), LoggedRun(i + 2))
        Next

        ' Back to Standard and to Custom, with no step chosen, runs no step.
        form.radStandard.PerformClick()
        form.radCustom.PerformClick()
        form.btnRunInstall.PerformClick()
        ' Ninth line: one standard run, seven steps, then this run.
        Assert.Equal("install.pl", LoggedRun(9))

        form.btnClear.PerformClick()
        Assert.True(form.radStandard.Checked)
        Assert.False(form.grpInstallStep.Visible)
        form.btnRunClose.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub Run_StartsStatsPl()
        UseStandIns()
        ShowMain()
        mainWindow.mnuRun.PerformClick()
        Dim form = Opened(Of frmRun)()
        Assert.True(form.radRunStandard.Checked)
        form.btnRunStats.PerformClick()
        Assert.Equal("stats.pl", LoggedRun(1))

        form.btnRunClose.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub Update_StartsUpdatePl()
        UseStandIns()
        ShowMain()
        Tool(mainWindow.UpdatePsychostats)
        Dim form = Opened(Of frmUpStats)()
        form.btnRunUpdate.PerformClick()
        Assert.Equal("update.pl", LoggedRun(1))

        form.btnClear.PerformClick()
        Assert.True(form.radUpStandard.Checked)
        form.btnRunClose.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub MissingScripts_ShowAnErrorMessageInsteadOfCrashing()
        ' Work holds no scripts and UseStandIns is not called, so every run has nothing to start.
        Environment.CurrentDirectory = work
        ShowMain()
        Dim seen As New List(Of String)
        Tool(mainWindow.Install)
        Dim install = Opened(Of frmInstall)()
        WhenMessage("OK", seen)
        install.btnRunInstall.PerformClick()
        install.radCustom.PerformClick()
        install.cboInstall.SelectedIndex = 0
        WhenMessage("OK", seen)
        install.btnRunInstall.PerformClick()
        mainWindow.mnuRun.PerformClick()
        WhenMessage("OK", seen)
        Opened(Of frmRun)().btnRunStats.PerformClick()
        mainWindow.mnuUpdateStats.PerformClick()
        WhenMessage("OK", seen)
        Opened(Of frmUpStats)().btnRunUpdate.PerformClick()

        ' The order follows the four clicks: standard install, custom step 0, stats, update. The
        ' first and last texts share an opening phrase, while the middle two carry exception text.
        Assert.Equal(4, seen.Count)
        Assert.StartsWith("You receved this error", seen(0))
        Assert.Contains("Exception", seen(1))
        Assert.Contains("Exception", seen(2))
        Assert.StartsWith("You receved this error", seen(3))
    End Sub

End Class
