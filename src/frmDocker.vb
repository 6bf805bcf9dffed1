' Provides a small tool window that scales the current CAD selection by percentages typed for X
' and Y. On load, the form shows only the scale frame, and only when the current tool is 2229; it
' then sizes itself around that frame. The bIsLoading flag keeps change handlers inactive during
' setup. Option buttons set the direction through their Tag, up/down buttons step the percentage
' boxes, and Apply passes the direction to ScaleEvent. Leaving the form resets the global tool
' state.
Imports System.Math

Public Class frmDocker

    Dim bIsLoading As Boolean = True
    Dim sMsg As String = "", iResponse As Integer = 0
    Dim iRotateDirection As Integer = -1, bScaleProportional As Boolean
    Dim iScaleDirection As Integer = 1
    Dim dpMaxWin As Point2d, dpMinWin As Point2d, dpCenterPt As Point2d

    Private Sub frmDocker1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dpPt As System.Drawing.Point
        Dim iHeightAdjust As Integer = 35, iWidthAdjust As Integer = 25
        Try

            dpPt.X = 4
            dpPt.Y = 4
            gbShowDocker = True

            ' While bIsLoading is True, the CheckedChanged and TextChanged handlers do nothing, so
            ' assigning chkSZ below neither rewrites bScaleProportional nor copies text between
            ' boxes.
            bIsLoading = True
            SuspendLayout()

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Window State
            WindowState = FormWindowState.Normal
            StartPosition = FormStartPosition.CenterScreen
            TopMost = True

            ' Scale
            chkSZ.Checked = bScaleProportional

            fraSZ.Visible = False

            Select Case glCurrUserTool

                Case 2229 ' Scale
                    Text = "Scale"
                    ' The form is sized to the frame plus fixed margins; for example, a 200 x 150
                    ' frame gives a form 225 wide and 185 high.
                    Me.Height = fraSZ.Height + iHeightAdjust
                    Me.Width = fraSZ.Width + iWidthAdjust
                    fraSZ.Location = dpPt
                    fraSZ.Visible = True

            End Select

            ResumeLayout()

            bIsLoading = False

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub frmDocker1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' The position is stored both here and on Leave, so the last location is kept either way.
        udtGlobal.formDockerPt = Me.Location

    End Sub

    ''' <summary>
    ''' Leaving the window ends the tool: it clears the global tool number and docker flag, aborts
    ''' the CAD tool, turns off the selection filter, and redraws.
    ''' </summary>
    Private Sub frmDocker1_Leave(sender As Object, e As EventArgs) Handles MyBase.Leave

        glCurrUserTool = 0
        gbShowDocker = False

        gActiveCAD.AbortTool()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.RedrawTool()

        udtGlobal.formDockerPt = Me.Location

    End Sub

    ''' <summary>
    ''' Shows a prompt and returns False when the CAD has no selection; otherwise returns True
    ''' without any message.
    ''' </summary>
    Public Function CheckForSelected() As Boolean
        Dim bPassed1 As Boolean = True

        If gActiveCAD.IsAnythingSelected() = False Then
            sMsg = "Please select objects."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
            bPassed1 = False
        End If

        Return bPassed1

    End Function

    Private Sub optScale(sender As Object, e As EventArgs) Handles optScale1.Click, optScale2.Click

        ' The option's Tag holds the direction ScaleEvent expects, 1 for shrink and 2 for grow;
        ' the field starts at 1.
        Dim iTag As Integer = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        iScaleDirection = iTag

    End Sub

    Private Sub cmdSZApply_Click(sender As Object, e As EventArgs) Handles cmdSZApply.Click

        ScaleEvent(iScaleDirection)

    End Sub

    Private Sub txtSZ0_TextChanged(sender As Object, e As EventArgs) Handles txtSZ0.TextChanged

        If bIsLoading = False Then
            If bScaleProportional = True Then
                txtSZ1.Text = txtSZ0.Text
            End If
        End If

    End Sub

    Private Sub txtSZ1_TextChanged(sender As Object, e As EventArgs) Handles txtSZ1.TextChanged

        If bIsLoading = False Then
            If bScaleProportional = True Then
                txtSZ0.Text = txtSZ1.Text
            End If
        End If

    End Sub

    Private Sub cmdSZUp0_Click(sender As Object, e As EventArgs) Handles cmdSZUp0.Click
        Static dValue As Double
        ' Text that is not numeric counts as 0, so Up on an empty box gives 1.
        dValue = If(IsNumeric(txtSZ0.Text), CDbl(txtSZ0.Text), 0) + 1
        txtSZ0.Text = dValue
    End Sub

    Private Sub cmdSZDown0_Click(sender As Object, e As EventArgs) Handles cmdSZDown0.Click
        Static dValue As Double

        dValue = If(IsNumeric(txtSZ0.Text), CDbl(txtSZ0.Text), 0)
        ' Zero or non-numeric text stays at 0, but other values drop by one with no lower bound,
        ' so 0.5 becomes -0.5 and -1 becomes -2.
        If dValue <> 0 Then
            dValue = CDbl(txtSZ0.Text) - 1
        End If

        txtSZ0.Text = dValue
    End Sub

    Private Sub cmdSZDown1_Click(sender As Object, e As EventArgs) Handles cmdSZDown1.Click
        Static dValue As Double

        dValue = If(IsNumeric(txtSZ1.Text), CDbl(txtSZ1.Text), 0)
        If dValue <> 0 Then
            dValue = CDbl(txtSZ1.Text) - 1
        End If

        txtSZ1.Text = dValue
    End Sub

    Private Sub cmdSZ1Up_Click(sender As Object, e As EventArgs) Handles cmdSZUp1.Click
        Static dValue As Double
        dValue = If(IsNumeric(txtSZ1.Text), CDbl(txtSZ1.Text), 0) + 1
        txtSZ1.Text = dValue
    End Sub

    Private Sub chkSZ_CheckedChanged(sender As Object, e As EventArgs) Handles chkSZ.CheckedChanged

        If bIsLoading = False Then
            bScaleProportional = chkSZ.Checked
        End If

    End Sub

    Friend Sub ScaleEvent(ByVal iScaleDirection As Integer)

        Try
            Dim ScaleFactor As Point2d
            Dim lSelected As Long = -1, lKindOf As Long = -1, bAnotherFound As Boolean = False

            Select Case iScaleDirection

                Case 1 ' Shrink

                    ' Percentages become factors: 25 gives 0.75 when shrinking and 1.25 when
                    ' growing. Non-numeric text makes CDbl throw, which is reported by
                    ' GeneralError. Any other direction leaves both factors at 0.
                    ScaleFactor.X = CDbl((100 - CDbl(txtSZ0.Text)) / 100)
                    ScaleFactor.Y = CDbl((100 - CDbl(txtSZ1.Text)) / 100)

                Case 2 ' Grow

                    ScaleFactor.X = CDbl((100 + CDbl(txtSZ0.Text)) / 100)
                    ScaleFactor.Y = CDbl((100 + CDbl(txtSZ1.Text)) / 100)

            End Select

            If gActiveCAD.IsAnythingSelected() = True Then

                ' Only the first selected object's kind is checked, and only the objJPEG kind is
                ' scaled. Its center is computed into the global gdpP0, which is then used as the
                ' scaling origin.
                bAnotherFound = gActiveCAD.FirstSelected(lSelected)
                lKindOf = gActiveCAD.GetKind(lSelected)

                Select Case lKindOf

                    Case modConstants.objJPEG

                        bAnotherFound = gActiveCAD.ComputeCenter(lSelected, gdpP0.X, gdpP0.Y)
                        ScaleSelectedBP(gdpP0, ScaleFactor)

                End Select

                ' The redraw runs whenever something is selected, even if nothing was scaled.
                gActiveCAD.RedrawTool()

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Class
