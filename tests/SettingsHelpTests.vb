Imports System.Net
Imports ZennoNo
Imports ZennoNo.My

''' <summary>
''' Settings, updates, back up, de-activation, help, glossary, support ticket and the Home screen.
''' </summary>
Public Class SettingsHelpTests

    <Fact>
    Public Sub SettingsAreSavedToTheSettingsRowAndLoadedBack()
        Dim main = StartProgram()
        Dim frm = OpenSettingsFromHome(main)
        Try
            AnswerMessages(0)
            ' optUnits1 is centimetres: a save with it sets dUnits to 2.54.
            ClickControl(frm.optUnits1)
            ClickControl(frm.optLineWidth3)
            ClickControl(frm.optMarks1)
            frm.chkAllToBlack.Checked = True
            frm.cboFont.SelectedIndex = frm.cboFont.Properties.Items.Count - 1
            Dim sFont As String = frm.cboFont.Text
            frm.cboHeight.SelectedIndex = 4
            ClickBarItem(frm, frm.btnSave)
            ' Saving in centimetres also raises the notice that begins "This program uses inches".
            Assert.Contains(Messages, Function(m) m.StartsWith("This program uses inches"))
            Assert.Contains("Settings have been saved.", Messages)

            ' What is in memory is overwritten, then read back from the Settings row.
            udtGlobal.iUnits = 0 : udtPrint.LineWidth = 0 : udtPrint.PrintMarkStyle = 0
            udtPrint.AllToBlack = False : udtText.FontName = "" : udtText.TextHeight = 0
            LoadSettings()
            Assert.Equal(1, udtGlobal.iUnits)
            ' optLineWidth3 is read back as LineWidth 2.
            Assert.Equal(2, udtPrint.LineWidth)
            Assert.Equal(1S, udtPrint.PrintMarkStyle)
            Assert.True(udtPrint.AllToBlack)
            Assert.Equal(sFont, udtText.FontName)
            Assert.Equal(0.3, udtText.TextHeight, 6)

            ' Done returns Home.
            ClickBarItem(frm, frm.btnDone)
            Assert.True(frm.IsDisposed)
            ' Done disposes Settings and a visible Home is found among the MDI children.
            Assert.Contains(main.MdiChildren, Function(f) TypeOf f Is frmWelcome AndAlso f.Visible)
        Finally
            ' RestoreSettings writes the defaults to the stored row, so later tests start from
            ' them.
            RestoreSettings()
        End Try
    End Sub

    <Fact>
    Public Sub UpdatesTabSaysWhetherTheVersionFileOnThisMachineIsNewer()
        Dim main = StartProgram()
        Using srv As New VersionFileServer("9.0.0.0")
            Try
                ZennoNo.My.MySettings.Default.UpdateSite = srv.Url
                ' The Updates tab is read here with gbInternetConnection set True; it is reset to
                ' False in Finally.
                gbInternetConnection = True
                Dim frm = OpenSettings(main)
                frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(1)
                Assert.Equal("There is an update available.", frm.lblUpdates.Text)
                ' Download stays off in evaluation mode.
                Assert.False(frm.btnDownload.Enabled)

                srv.Version = "1.0.0.0"
                ' Leaving the tab and coming back runs the check again; the server reads Version
                ' on each request, so the new value is seen.
                frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(0)
                frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(1)
                Assert.Equal("You are using the latest version of " & udtGlobal.ProgramTitle, frm.lblUpdates.Text)
                frm.Dispose()
            Finally
                ' UpdateSite goes back to its fixed address whatever happened.
                ZennoNo.My.MySettings.Default.UpdateSite = "http://localhost:8080/"
                gbInternetConnection = False
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub BackUpCopiesDatabasesPatternsAndSummariesIntoTheChosenFolder()
        Dim main = StartProgram()
        ' The GUID in "N" form is 32 hex digits without hyphens, giving each run its own folder.
        Dim sDest As String = Path.Combine(Path.GetTempPath(), "zennono-backup-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(sDest)
        Dim frm = OpenSettings(main)
        Try
            AnswerMessages(0)
            frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(2)
            ' Computer, then the root, then each folder down to the destination, as a user picks them.
            Dim node As TreeNode = frm.tvFolders.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Computer")
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) CStr(n.Tag) = "/")
            frm.tvFolders.SelectedNode = node
            ' The destination is split on "/" after trimming the outer slashes, e.g.
            ' /tmp/zennono-backup-ab12 gives tmp and then zennono-backup-ab12, one tree level
            ' each.
            For Each sPart As String In sDest.Trim("/"c).Split("/"c)
                node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = sPart)
                frm.tvFolders.SelectedNode = node
            Next
            ClickBarItem(frm, frm.btnBackUp)

            Assert.Contains("Files and folders have been successfully backed up.", Messages)
            ' The charts database file must arrive under Databases, and Patterns and Summaries as
            ' folders.
            Assert.True(File.Exists(Path.Combine(sDest, "Databases", "WTPetsCharts.sdf")))
            Assert.True(Directory.Exists(Path.Combine(sDest, "Patterns")))
            Assert.True(Directory.Exists(Path.Combine(sDest, "Summaries")))
        Finally
            frm.Dispose()
            ' The whole backup folder is removed, with its contents.
            Directory.Delete(sDest, True)
        End Try
    End Sub

    <Fact>
    Public Sub LockDeletesTheLicenceFileWritesDeactivationAndTheLicenceScreenFollows()
        Dim main = StartProgram()
        ' An empty licence file is written so its deletion by Lock can be checked.
        Dim sLicence As String = gsSystemPath & "\" & GetINIFile()
        Dim sForm As String = gsSystemPath & "\Deactivation.txt"
        File.WriteAllText(sLicence, "")
        ' The licence number and password given here are shown as they stand on the Deactivate
        ' tab.
        udtGlobal.LicenseID = 1234 : udtGlobal.LicensePW = "ABCDEF"
        Dim frm = OpenSettings(main)
        Try
            AnswerMessages(0)
            frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(3)
            Assert.Equal("1234", frm.lblDeactivate1.Text)
            Assert.Equal("ABCDEF", frm.lblDeactivate2.Text)
            Assert.Contains(Messages, Function(m) m.StartsWith("An internet connection was not found"))

            ' No leaves everything as it was.
            AnswerMessages(1)
            ClickBarItem(frm, frm.btnLock)
            Assert.True(File.Exists(sLicence))
            Assert.False(File.Exists(sForm))

            ' Yes: the licence file goes and the form is written. Opening the form with the
            ' system's program, just before End, throws under Mono (it opens no documents), so
            ' the test host is not ended.
            AnswerMessages(2)
            ' bAnswerOK lets tmrModal record and click the OK box that follows the Yes.
            bAnswerOK = True
            Assert.Throws(Of ComponentModel.Win32Exception)(Sub() frm.LockProgram())
            Assert.False(File.Exists(sLicence))
            Assert.Contains("Product Key: 1234-ABCDEF", File.ReadAllText(sForm))

            ' The next start goes to the licence screen.
            modLicense.StartProgram()
            Pump()
            Assert.False(gbRetailMode)
            Assert.Contains(main.MdiChildren, Function(f) TypeOf f Is frmLicense1 AndAlso f.Visible)
        Finally
            ' The shared flags, licence values and files are reset so later tests start unlicensed
            ' and with no timer answers.
            bAnswerOK = False
            udtGlobal.LicenseID = 0 : udtGlobal.LicensePW = ""
            gbRetailMode = False
            If Not frm.IsDisposed Then frm.Dispose()
            File.Delete(sLicence)
            File.Delete(sForm)
        End Try
    End Sub

    <Fact>
    Public Sub HelpWritesTopicsAndGlossaryTermsPrintsAndKeepsItsPlace()
        StartProgram()
        Dim help = MyProject.Forms.frmHelp
        help.Show()
        Pump()
        Try
            ' Selecting a node makes Help write Help.htm, which is then read from disk.
            help.tvIndex.SelectedNode = FindNode(help.tvIndex.Nodes, "Back Up Data")
            Dim sHelp As String = File.ReadAllText(gsSystemPath & "\Contents\HTML\Help.htm")
            Assert.Contains("Back Up backs up the databases", sHelp)

            help.tvGlossary.SelectedNode = FindNode(help.tvGlossary.Nodes, "blind hem")
            Dim sGlossary As String = File.ReadAllText(gsSystemPath & "\Contents\HTML\Glossary.htm")
            Assert.Contains("Blind Hem Stitch", sGlossary)
            ' A space is put between a closing quote and alt, so both spacings match, e.g.
            ' blindhem.png"alt= becomes blindhem.png" alt=.
            Assert.Contains("blindhem.png"" alt=""brivomex.example"" width=""320"" height=""240""", sGlossary.Replace("""alt", """ alt"))

            ' Print shows the glossary entry in the print preview.
            help.tabAll.SelectedTabPage = help.tabAll.TabPages(4)
            Dim lstPreview = ClosePreviewWhenShown()
            ClickBarItem(help, help.tbPrint)
            ' Exactly one preview must open for the glossary entry.
            Assert.Equal(1, lstPreview.Count)

            ' Done saves the place and size; the next Help opens there.
            help.Location = New Point(30, 40)
            help.Size = New Size(1000, 700)
            ClickBarItem(help, help.tbDone)
            Assert.True(help.IsDisposed)
            ' After disposal, MyProject.Forms hands out a new frmHelp, so the place it opens at
            ' must come from what Done saved.
            help = MyProject.Forms.frmHelp
            help.Show()
            Pump()
            Assert.Equal(New Point(30, 40), help.Location)
            Assert.Equal(New Size(1000, 700), help.Size)
        Finally
            StopClosingPreviews()
            ' The help window is disposed here only if Done has not already disposed it.
            If Not help.IsDisposed Then help.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SupportTicketIsWrittenFromTheHelpWindow()
        StartProgram()
        Dim sTicket As String = gsSystemPath & "\SupportTicket.txt"
        Dim help = MyProject.Forms.frmHelp
        help.Show()
        Pump()
        Try
            AnswerMessages(0)
            ' The flag makes tmrModal fill and submit the ticket window once it is shown.
            bFillTicket = True
            ClickBarItem(help, help.btnSupport)
            Assert.True(help.IsDisposed)
            Assert.Contains(Messages, Function(m) m.StartsWith("Your support ticket has been saved"))
            ' The ticket form disposes itself; the program's windows are usable again.
            Assert.True(MyProject.Forms.frmMain.Enabled)
            Dim sText As String = File.ReadAllText(sTicket)
            Assert.Contains("Name: Ann Smith", sText)
            Assert.Contains("Subject: Printing", sText)
            Assert.Contains("Program: " & udtGlobal.ProgramTitle, sText)
        Finally
            bFillTicket = False
            File.Delete(sTicket)
        End Try
    End Sub

    <Fact>
    Public Sub HomeButtonsOpenTheirScreens()
        Dim main = StartProgram()
        AnswerMessages(0)
        ' (Clothing, Accessories, Hats and Applique open the designer, which takes seconds to draw;
        ' the designer's own tests open it.)
        For Each t In {Tuple.Create(Of Func(Of frmWelcome, Button), Type)(Function(h) h.btnSettings, GetType(frmSettings)),
                       Tuple.Create(Of Func(Of frmWelcome, Button), Type)(Function(h) h.btnMeasurements, GetType(frmMeasure)),
                       Tuple.Create(Of Func(Of frmWelcome, Button), Type)(Function(h) h.btnReprint, GetType(frmReprint)),
                       Tuple.Create(Of Func(Of frmWelcome, Button), Type)(Function(h) h.btnYC, GetType(frmYardage))}
            ' A fresh Home is needed on each pass, because opening a screen disposes the previous
            ' one, and MyProject.Forms then makes a new instance.
            Dim home = MyProject.Forms.frmWelcome
            home.MdiParent = main
            home.Show()
            Pump()
            t.Item1(home).PerformClick()
            Pump()
            Dim frmOpened = main.MdiChildren.FirstOrDefault(Function(f) f.GetType Is t.Item2 AndAlso f.Visible)
            ' The form type's name becomes the failure text, so a failing button can be told
            ' apart.
            Assert.True(frmOpened IsNot Nothing, t.Item2.Name)
            Assert.True(home.IsDisposed, t.Item2.Name)
            frmOpened.Dispose()
        Next
        ' Help opens beside Home, which stays.
        Dim homeHelp = MyProject.Forms.frmWelcome
        homeHelp.MdiParent = main
        homeHelp.Show()
        homeHelp.btnHelp.PerformClick()
        ' Help opens beside Home, which stays.
        Assert.True(MyProject.Forms.frmHelp.Visible)
        Assert.False(homeHelp.IsDisposed)
        MyProject.Forms.frmHelp.Dispose()
    End Sub

    ' ---- The rules the jobs rest on ----

    <Fact>
    Public Sub UnitsConvertOnSaveAndTextHeightIsStoredInInches()
        Dim main = StartProgram()
        Try
            AnswerMessages(0)
            Dim frm = OpenSettings(main)
            ClickControl(frm.optUnits1)
            ClickBarItem(frm, frm.btnSave)
            ' Saving with centimetres chosen sets dUnits to 2.54.
            Assert.Equal(2.54, udtGlobal.dUnits)
            frm.Dispose()

            ' Reopened in centimetres, the list holds centimetres; 1.5 cm is kept as inches.
            frm = OpenSettings(main)
            ' Culture formatting gives "0.5", and TrimStart turns it into ".5" so the list
            ' compares as one string.
            Assert.Equal(".5 1 1.5 2 2.5", String.Join(" ", frm.cboHeight.Properties.Items.Cast(Of Object).Select(Function(o) CDbl(o).ToString.TrimStart("0"c))))
            frm.cboHeight.SelectedIndex = 2
            ' Picking 1.5 cm stores 1.5 / 2.54, about 0.5906 inches, at once, before any save.
            Assert.Equal(1.5 / 2.54, udtText.TextHeight, 6)
            frm.Dispose()
            frm = OpenSettings(main)
            ' The stored inches are shown again as 1.5 in the centimetre list when Settings is
            ' reopened.
            Assert.Equal(1.5, CDbl(frm.cboHeight.Text), 6)
            ClickControl(frm.optUnits0)
            ClickBarItem(frm, frm.btnSave)
            Assert.Equal(1.0, udtGlobal.dUnits)
            frm.Dispose()

            LoadSettings()
            Assert.Equal(1.0, udtGlobal.dUnits)
            ' After reloading from the stored row, inches give 3 rounding places and the name
            ' "Inches".
            Assert.Equal(3, udtGlobal.RoundUnits)
            Assert.Equal("Inches", udtGlobal.sUnits)
        Finally
            RestoreSettings()
        End Try
    End Sub

    <Fact>
    Public Sub UpdateIsFoundOnlyForAHigherVersionAndNotWithoutAServer()
        StartProgram()
        Using srv As New VersionFileServer("1.0.0.1")
            Try
                ZennoNo.My.MySettings.Default.UpdateSite = srv.Url
                Assert.True(CheckForUpdate())
                ' Version is changed between calls; Answer reads it on each request, so each check
                ' sees the new value.
                srv.Version = "1.0.0.0"
                Assert.False(CheckForUpdate())
                srv.Version = "0.9.9.9"
                Assert.False(CheckForUpdate())
                srv.Version = "10.0.0.0"
                Assert.True(CheckForUpdate())
                ' A shorter file replaces the last one whole: "1.0.0" is older than 1.0.0.0.
                srv.Version = "1.0.0.9"
                Assert.True(CheckForUpdate())
                srv.Version = "1.0.0"
                Assert.False(CheckForUpdate())
            Finally
                ZennoNo.My.MySettings.Default.UpdateSite = "http://localhost:8080/"
            End Try
        End Using
        ' Nothing listens at the link: no update, and the failure goes to messages.txt.
        ZennoNo.My.MySettings.Default.UpdateSite = "http://127.0.0.1:" & FreePort() & "/"
        Try
            Assert.False(CheckForUpdate())
            Assert.Contains("CheckForUpdate", File.ReadAllText(gsSystemPath & "\messages.txt"))
        Finally
            ZennoNo.My.MySettings.Default.UpdateSite = "http://localhost:8080/"
        End Try
    End Sub

    ' ---- Helpers ----

    Private Shared Function OpenSettingsFromHome(main As frmMain) As frmSettings
        ' Settings is reached through Home's button, as a user reaches it.
        Dim home = MyProject.Forms.frmWelcome
        home.MdiParent = main
        home.Show()
        Pump()
        home.btnSettings.PerformClick()
        Pump()
        Return MyProject.Forms.frmSettings
    End Function

    ''' <summary>As StatusChanged opens it.</summary>
    Private Shared Function OpenSettings(main As frmMain) As frmSettings
        ' The default instance is shown directly as an MDI child of main.
        Dim frm = MyProject.Forms.frmSettings
        frm.MdiParent = main
        frm.Show()
        Pump()
        Return frm
    End Function

    Private Shared Sub RestoreSettings()
        udtGlobal.iUnits = 0 : udtGlobal.dUnits = 1 : udtGlobal.RoundUnits = 3
        udtPrint.LineWidth = 1 : udtPrint.PrintMarkStyle = 0 : udtPrint.AllToBlack = False
        udtText.FontName = "Verdana" : udtText.TextHeight = 0.2
        ' UpdateSettings writes the defaults to the stored row, and LoadSettings reads them back,
        ' so memory and row agree.
        UpdateSettings()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' The search is depth first and returns the first node in tree order whose text matches; it
    ''' returns Nothing when no node matches.
    ''' </summary>
    Private Shared Function FindNode(nodes As TreeNodeCollection, sText As String) As TreeNode
        For Each n As TreeNode In nodes
            If n.Text = sText Then Return n
            Dim found = FindNode(n.Nodes, sText)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the system pick a free loopback port; the listener is stopped again, so the
        ' caller can bind that port.
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim iPort As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return iPort
    End Function

    ' A timer for the modal windows the test cannot answer through AnswerMessages: the second
    ' (OK) box after a Yes and the support ticket.
    Private Shared WithEvents tmrModal As New Timer With {.Interval = 50, .Enabled = True}
    Private Shared bAnswerOK As Boolean = False
    Private Shared bFillTicket As Boolean = False

    Private Shared Sub tmrModal_Tick(sender As Object, e As EventArgs) Handles tmrModal.Tick
        ' OpenForms is copied with ToList, because clicking a button can close a form while the
        ' loop is running.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Visible Then Continue For
            Dim dlg = TryCast(f, frmDialog)
            ' Only a visible dialog whose btn0 shows is answered; its text goes to Messages before
            ' the click.
            If bAnswerOK AndAlso dlg IsNot Nothing AndAlso dlg.btn0.Visible Then
                Messages.Add(dlg.lblInfo.Text)
                dlg.btn0.PerformClick()
            ElseIf bFillTicket AndAlso TypeOf f Is frmTechSupport Then
                Dim t = DirectCast(f, frmTechSupport)
                t.txtName.Text = "Ann Smith"
                t.txtEmail.Text = "ann@example.com"
                t.txtSubject.Text = "Printing"
                t.txtProblem.Text = "The preview is empty."
                ' The flag is cleared before Submit is clicked, so the ticket is filled only once,
                ' even if the timer ticks again while it closes.
                bFillTicket = False
                t.btnSubmit.PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Serves version.txt with the version given, on 127.0.0.1 at a free port.</summary>
    Private NotInheritable Class VersionFileServer
        Implements IDisposable

        Private ReadOnly listener As New HttpListener
        Friend Property Version As String
        Friend ReadOnly Url As String

        Friend Sub New(sVersion As String)
            Version = sVersion
            ' The prefix ends in a slash, as HttpListener requires, and uses a port free at that
            ' moment.
            Url = "http://127.0.0.1:" & FreePort() & "/"
            listener.Prefixes.Add(Url)
            listener.Start()
            ' Answer is set to handle the first request.
            listener.BeginGetContext(AddressOf Answer, Nothing)
        End Sub

        Private Sub Answer(ar As IAsyncResult)
            ' Answer can still run after Close; returning here keeps EndGetContext from being
            ' called on the closed listener.
            If Not listener.IsListening Then Return
            Dim ctx = listener.EndGetContext(ar)
            ' The next request is awaited before this one is answered, so several checks in a row
            ' are all served.
            listener.BeginGetContext(AddressOf Answer, Nothing)
            ' Only /version.txt gets the Version text with status 200; any other path gets an
            ' empty body and 404.
            Dim data = Text.Encoding.ASCII.GetBytes(If(ctx.Request.Url.AbsolutePath = "/version.txt", Version, ""))
            ctx.Response.StatusCode = If(ctx.Request.Url.AbsolutePath = "/version.txt", 200, 404)
            ctx.Response.OutputStream.Write(data, 0, data.Length)
            ctx.Response.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Closing stops listening, and the pending Answer then returns at its IsListening
            ' check.
            listener.Close()
        End Sub
    End Class

End Class
