Imports System.IO

''' <summary>
''' Guide Sheet: writes Contents\HTML\GuideSheet.htm for the style in hand (GenerateGuideSheetHTML),
''' shows it in rtfEdit through the rich-edit path the print uses, prints it to the preview, and on
''' closing shows the designer that was hidden before this form opened.
''' </summary>
Public Class frmGuideSheet

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    Dim sGuideSheetHTML As String = gsSystemPath & "\Contents\HTML\GuideSheet.htm"

    Private Sub frmGuideSheet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.Text = "Guide Sheet: " & udtStyle.StyleName
            LoadGuideSheetControlArrays()
            GenerateGuideSheetHTML()
            RTFLoadDocument(sGuideSheetHTML)
            SetRTFPageStyle()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            If Not File.Exists(sGuideSheetHTML) Then
                sMsg = "The guide sheet could not be created."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If
            ' Another screen may have taken the print controls since this one loaded.
            LoadGuideSheetControlArrays()
            RTFLoadDocument(sGuideSheetHTML)
            SetRTFPageStyle()
            RTFAddPaginationFooter(udtStyle.StyleName, True)
            PrintRTFDocument(True)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The designer was only hidden (GarmentToolbars "tbGuideSheet"), so it comes back as it was.
    ''' </summary>
    Private Sub frmGuideSheet_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' When the main window closes, its children close with it and nothing is shown again.
        If e.CloseReason = CloseReason.MdiFormClosing OrElse e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
        Try
            frmDesigner.MdiParent = frmMain
            frmDesigner.WindowState = FormWindowState.Maximized
            frmDesigner.Show()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Class
