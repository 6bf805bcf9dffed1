Imports System.Reflection
Imports ZennoNo
Imports ZennoNo.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once for all tests, as its users start it (frmMain's Load), on a fresh copy
''' of the shipped database, and answers the program's message boxes.
''' </summary>
Friend Module TestSupport

    Friend ReadOnly Messages As New List(Of String)
    Private WithEvents tmrAnswer As Timer
    Private iAnswer As Integer = 0
    Private bStarted As Boolean = False

    ''' <summary>
    ''' Shows frmMain once; its Load runs the start-up and the licence check.
    ''' </summary>
    Friend Function StartProgram() As frmMain
        If Not bStarted Then
            bStarted = True
            ' Mono's file dialog starts in the folder it remembers from an earlier run; once that
            ' folder is gone it refuses every file, so the tests start it afresh.
            File.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".mono", "mwf_config"))
            File.Copy(Path.Combine(gsSystemPath, "Pristine", "WTPetsCharts.sdf"),
                      Path.Combine(gsSystemPath, "Databases", "WTPetsCharts.sdf"), True)
            AnswerMessages(0)
            MyProject.Forms.frmMain.Show()
            Application.DoEvents()
        End If
        Return MyProject.Forms.frmMain
    End Function

    ''' <summary>
    ''' From now on every message box the program shows is answered with the button whose Tag is
    ''' iButton (0 OK, 1 No, 2 Yes, 3 Cancel); its text is kept in Messages.
    ''' </summary>
    Friend Sub AnswerMessages(iButton As Integer)
        Messages.Clear()
        iAnswer = iButton
        If tmrAnswer Is Nothing Then
            tmrAnswer = New Timer With {.Interval = 50}
            tmrAnswer.Start()
        End If
    End Sub

    Private Sub tmrAnswer_Tick(sender As Object, e As EventArgs) Handles tmrAnswer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            Dim dlg = TryCast(f, frmDialog)
            If dlg IsNot Nothing AndAlso dlg.Visible Then
                Messages.Add(dlg.lblInfo.Text)
                For Each btn In {dlg.btn0, dlg.btn1, dlg.btn2, dlg.btn3}
                    If btn.Visible AndAlso CInt(btn.Tag) = iAnswer Then btn.PerformClick() : Exit For
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lets the program handle its pending window messages for a while.
    ''' </summary>
    Friend Sub Pump(Optional iMilliseconds As Integer = 200)
        Dim t = Date.Now.AddMilliseconds(iMilliseconds)
        Do While Date.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Clicks the toolbar button or menu entry showing sCaption on the form, as the user does.</summary>
    Friend Sub ClickBar(c As Control, sCaption As String)
        Dim oItem = AllItems(c).FirstOrDefault(Function(i) i.Text = sCaption)
        Assert.True(oItem IsNot Nothing, sCaption & " " & String.Join("|", Messages))
        oItem.PerformClick()
        Pump()
    End Sub

    ''' <summary>Clicks the enabled toolbar button or menu entry that shows a bar item.</summary>
    Friend Sub ClickBarItem(c As Control, item As DevExpress.XtraBars.BarItem)
        Dim ti = AllItems(c).FirstOrDefault(Function(i) i.Text = item.Caption AndAlso i.Enabled)
        Assert.True(ti IsNot Nothing, item.Caption & " is not enabled")
        ti.PerformClick()
        Pump()
    End Sub

    ''' <summary>Every item of the tool strips on c and its children, menu entries included.</summary>
    Friend Function AllItems(c As Control) As List(Of ToolStripItem)
        Dim lst As New List(Of ToolStripItem)
        Dim ts = TryCast(c, ToolStrip)
        If ts IsNot Nothing Then
            Dim stack As New Stack(Of ToolStripItem)(ts.Items.Cast(Of ToolStripItem))
            Do While stack.Count > 0
                Dim i = stack.Pop()
                lst.Add(i)
                Dim dd = TryCast(i, ToolStripDropDownItem)
                If dd IsNot Nothing Then
                    For Each s As ToolStripItem In dd.DropDownItems : stack.Push(s) : Next
                End If
            Loop
        End If
        For Each child As Control In c.Controls
            lst.AddRange(AllItems(child))
        Next
        Return lst
    End Function

    Friend Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>The user's click on a control (check boxes and radio edits have no PerformClick).</summary>
    Friend Sub ClickControl(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A left click on the drawing at the drawing point (x, y).</summary>
    Friend Sub ClickDrawing(cad As CADEngine.NET.CADControl, x As Double, y As Double)
        Dim oMap = cad.GetType().GetMethod("ViewMap", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cad, Nothing)
        Dim f = Function(n As String) CDbl(oMap.GetType().GetField(n).GetValue(oMap))
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, CInt(x * f("A") + f("E")), CInt(y * f("D") + f("F")), 0)
        For Each sName In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(sName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cad, {e})
        Next
    End Sub

    ''' <summary>Home › the type's button (1 Clothing, 2 Accessories, 3 Hats, 4 Applique) opens the designer with its default style drafted.</summary>
    Friend Function OpenDesigner(iType As Integer) As frmDesigner
        StartProgram()
        AnswerMessages(0)
        GarmentToolbars("tbHome")
        Pump()
        Dim home = MyProject.Forms.frmWelcome
        Dim btn = {home.btnClothing, home.btnBags, home.btnHats, home.btnApplique}.First(Function(b) CInt(b.Tag) = iType)
        btn.PerformClick()
        Pump()
        Return MyProject.Forms.frmDesigner
    End Function

    ''' <summary>
    ''' Home › the style type's button opens the designer; picking a style in the gallery sets its
    ''' name and drafts it (what Gallery_ItemClick does).
    ''' </summary>
    Friend Function DraftStyle(iType As Integer, sStyle As String) As frmDesigner
        OpenDesigner(iType)
        udtStyle.StyleName = sStyle
        EnableControls()
        Pump()
        Return MyProject.Forms.frmDesigner
    End Function

    ''' <summary>The style drafted, designer › Next opens Finish Patterns (frmPrint) with the style redrawn.</summary>
    Friend Function FinishPatterns(iType As Integer, sStyle As String) As frmPrint
        Dim d = DraftStyle(iType, sStyle)
        ClickBar(d, "Next")
        Dim fp = MyProject.Forms.frmPrint
        Assert.True(fp.Visible)
        Return fp
    End Function

    Private tmrPreview As Timer

    ''' <summary>Closes the print preview whenever it opens, keeping its title, until StopClosingPreviews.</summary>
    Friend Function ClosePreviewWhenShown() As List(Of String)
        StopClosingPreviews()
        Dim lstShown As New List(Of String)
        tmrPreview = New Timer With {.Interval = 100}
        AddHandler tmrPreview.Tick, Sub()
                                        For Each f In Application.OpenForms.OfType(Of DevExpress.XtraPrinting.Preview.PrintPreviewFormEx).ToList
                                            If f.Visible Then lstShown.Add(f.Text) : f.Close()
                                        Next
                                    End Sub
        tmrPreview.Start()
        Return lstShown
    End Function

    Friend Sub StopClosingPreviews()
        If tmrPreview IsNot Nothing Then tmrPreview.Dispose() : tmrPreview = Nothing
    End Sub

End Module
