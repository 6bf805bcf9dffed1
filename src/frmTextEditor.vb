''' <summary>
''' Text Editor for the yardage layout: the Text tool stores the clicked point in gdpP0 and opens
''' this form. OK writes the text there at the settings' height (udtText) through AddText. When one
''' text on the layout is selected, that text is edited instead: it is shown here and OK replaces
''' it at its own point.
''' </summary>
Public Class frmTextEditor

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    Dim bEditText As Boolean = False
    Dim lEditHandle As Long = -1

    Private Sub frmTextEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sTextToChange As String = ""

        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            If udtText.FontName <> "" Then
                txtText.Font = New Font(udtText.FontName, txtText.Font.Size)
            End If

            ' One selected text gives its string, its point in gdpP0 and its handle in glEHandle0.
            If CheckForSelectedText(sTextToChange) And sTextToChange <> "" Then
                bEditText = True
                lEditHandle = glEHandle0
                txtText.Text = sTextToChange
                Me.Text = "Text Editor - Edit Text"
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim bReturnVal As Boolean = False

        Try
            If txtText.Text.Trim = "" Then
                sMsg = "Please enter the text."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            If bEditText Then
                bReturnVal = gActiveCAD.DeSelectAll()
                gActiveCAD.SetSelected(lEditHandle, True)
                bReturnVal = gActiveCAD.EraseSelected()
            End If

            gActiveCAD.SetLayer(-1, Obj.Layer)
            AddText(gdpP0, txtText.Text.Trim, udtText.TextAngle, udtText.TextHeight)
            EndTextCommand()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        EndTextCommand()
    End Sub

    ''' <summary>
    ''' Ends the Text tool (CADMouseDown ignores clicks until glClickCount is 0 again) and closes.
    ''' </summary>
    Private Sub EndTextCommand()
        glClickCount = 0
        glCurrUserTool = 0
        gActiveCAD.AbortTool()
        gActiveCAD.RedrawTool()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing the window without OK or Cancel ends the Text tool too.
    ''' </summary>
    Private Sub frmTextEditor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        glClickCount = 0
        glCurrUserTool = 0
    End Sub

End Class
