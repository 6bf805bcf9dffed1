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

End Module
