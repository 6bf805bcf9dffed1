''' <summary>
''' Acts as a start menu: on load it applies the skin named in udtGlobal.SkinName, and on each
''' resize it recenters panelMain in the form. Most buttons show another form as an MDI child of
''' frmMain and dispose this one; the reprint form is the one not maximized. The garment buttons
''' first store their Tag in giAccessoryType, and the yardage button first clears udtGlobal.OpenYC
''' and calls UpdateSettings. Help opens beside this form without closing it, and Open launches
''' Explorer on gsSystemPath.
''' </summary>
Public Class frmWelcome

    Dim bIsloading As Boolean = False
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The flag is set for the whole of Load and cleared in Finally, so it is false again
            ' even when applying the skin throws.
            bIsloading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsloading = False
        End Try

    End Sub
    Private Sub frmWelcome_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CenterMainPanel()
    End Sub
    Private Sub CenterMainPanel()

        Dim iWidth As Integer = 0
        Dim iHeight As Integer = 0

        iWidth = Me.Width - panelMain.Width
        iHeight = Me.Height - panelMain.Height

        ' The / operator yields a Double that VB rounds to even when it is stored back; a
        ' 1000-wide form with a 601-wide panel gives 399 / 2 = 199.5, stored as 200. A panel
        ' larger than the form gives a negative offset.
        iWidth = iWidth / 2
        iHeight = iHeight / 2

        panelMain.Location = New Point(iWidth, iHeight)

    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            Process.Start("explorer.exe", gsSystemPath)

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try
            ' End in Finally ends the process even if Exit throws.
            Application.Exit()
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub
    Private Sub mnuGarments_Click(sender As Object, e As EventArgs) Handles btnClothing.Click, btnHats.Click, btnBags.Click, btnApplique.Click
        ' Each garment button's Tag must convert to Integer; otherwise CType throws here, outside
        ' any Try.
        giAccessoryType = CType(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag, Integer)
        frmDesigner.MdiParent = frmMain
        frmDesigner.WindowState = FormWindowState.Maximized
        frmDesigner.Show()
        Me.Dispose()
    End Sub
    Private Sub btnYC_Click(sender As Object, e As EventArgs) Handles btnYC.Click
        Try
            udtGlobal.OpenYC = False
            ' The cleared flag is saved before this form is disposed and the yardage form opens.
            UpdateSettings()
            Me.Dispose()
            frmYardage.MdiParent = frmMain
            frmYardage.WindowState = FormWindowState.Maximized
            frmYardage.Show()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    Private Sub btnReprint_Click(sender As Object, e As EventArgs) Handles btnReprint.Click
        Me.Dispose()
        frmReprint.MdiParent = frmMain
        frmReprint.Show()
    End Sub
    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        Me.Dispose()
        frmSettings.MdiParent = frmMain
        frmSettings.WindowState = FormWindowState.Maximized
        frmSettings.Show()
    End Sub
    Private Sub btnMeasurements_Click(sender As Object, e As EventArgs) Handles btnMeasurements.Click
        Me.Dispose()
        frmMeasure.MdiParent = frmMain
        frmMeasure.WindowState = FormWindowState.Maximized
        frmMeasure.Show()
    End Sub

End Class
