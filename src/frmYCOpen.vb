' Lets the user browse the files in the Layouts folder under the system path, preview the selected
' one in the form's own CAD control, and then either open it into the main yardage drawing or
' delete it. Selecting a list entry stores its file name in two fields that the Open and Delete
' handlers read later. The list is rebuilt after each delete. Opening works only in retail mode;
' on success it resets the stored fabric settings, shows the name without its extension and leaves
' the editing buttons disabled.
Imports System.IO

Public Class frmYCOpen

    Private sMsg As String
    Private iResponse As Integer
    ''' <summary>
    ''' Both hold the selected file name with its extension, for example "A.las"; Open later
    ''' replaces sLayoutName with "A".
    ''' </summary>
    Private sLayoutName As String = "", sDeleteFileName As String = ""
    Private bReturnVal As Boolean = False

    Private Sub frmYCOpen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        Call GetLayoutFiles(gsSystemPath & "\Layouts\")
    End Sub
    ''' <summary>
    ''' Fills the list with bare file names, without directories, in the order Directory.GetFiles
    ''' returns them. If GetFiles throws, for example because the folder is missing, the exception
    ''' is swallowed before Clear runs, so the list keeps its old entries.
    ''' </summary>
    Private Sub GetLayoutFiles(ByVal Path As String)
        Dim sDirFiles() As String
        Dim sFile As String

        Try
            sDirFiles = Directory.GetFiles(Path)

            lstLayoutFiles.Items.Clear()

            For Each sFile In sDirFiles
                Dim myFile As New FileInfo(sFile)
                Dim sName As String = myFile.Name
                lstLayoutFiles.Items.Add(sName)

            Next sFile

            lstLayoutFiles.SelectedIndex = -1
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        If gbRetailMode = True Then

            ' The form is disposed before the main drawing is cleared and loaded; sLayoutName is a
            ' field, so it is still readable here.
            Me.Dispose()

            Call gActiveCAD.ClearDrawing()
            Call gActiveCAD.RedrawTool()

            bReturnVal = gActiveCAD.LoadLAS(gsSystemPath & "\Layouts\" & sLayoutName)
            udtLayout.OpenedExisting = bReturnVal

            If bReturnVal = True Then
                frmYardage.lblCurrLengthIns.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                frmYardage.lblCurrWidth.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                frmYardage.lblSpreadType.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

                ' The loaded file replaces any earlier layout, so the width, length, selvages and
                ' spread type kept from before are cleared.
                udtLayout.FWidth = 0
                udtLayout.FLength = 0
                udtLayout.TopSelvage = 0
                udtLayout.BottomSelvage = 0
                udtLayout.SpreadType = -1

                sLayoutName = GetFileNameWithoutExtension(sLayoutName)
                udtGlobal.LayoutName = sLayoutName

                ' If layer 177 of the main drawing holds data, the user is asked whether to edit.
                ' Yes clears OpenedExisting and erases the walls and text; No keeps the layout as
                ' opened.
                If frmYardage.CAD1.GetLayerHasData(177) = True Then
                    gbLayoutSet = True

                    sMsg = "You have a selected a saved layout. To edit a saved layout, the fabric rectangle and layout text will be deleted.  Do you wish to edit the saved layout?"
                    iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNo)
                    If iResponse = modConstants.MsgYes Then
                        udtLayout.OpenedExisting = False
                        Call modYardage.EraseWalls()
                        Call modYardage.EraseText()
                    End If
                End If
                Call gActiveCAD.SetConstructionPoint(True)
                Call gActiveCAD.PurgeErased()
                Call gActiveCAD.UnloadUnusedSymbolDefinitions()

                ' gbLayoutSet ends False on every successful open, so the five buttons below are
                ' disabled whatever the answer above was.
                gbLayoutSet = False

                glCurrUserTool = 0
                bReturnVal = gActiveCAD.DeSelectAll()

                Call gActiveCAD.ZoomAllTool()

                frmYardage.btnCopy.Enabled = gbLayoutSet
                frmYardage.btnFlipH.Enabled = gbLayoutSet
                frmYardage.btnFlipV.Enabled = gbLayoutSet
                frmYardage.btnRotate.Enabled = gbLayoutSet
                frmYardage.btnCalculate.Enabled = gbLayoutSet

            End If
            ' This runs whether or not LoadLAS succeeded.
            frmYardage.sbDrawingName.Caption = "Drawing Name: " & udtGlobal.LayoutName
        Else
            sMsg = "This program is running in evaluation mode.  Opening layouts has been disabled."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
        End If
    End Sub

    Private Sub lstLayoutFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstLayoutFiles.SelectedIndexChanged
        Dim bReturnVal As Boolean = False
        Dim sPath As String = gsSystemPath & "\Layouts\"

        ' The preview is cleared first, so selecting nothing or a file that fails to load leaves
        ' it empty, and the emptiness test below then disables Open and Delete.
        CAD1.ClearDrawing()

        If lstLayoutFiles.SelectedItems.Count = 1 Then
            sLayoutName = lstLayoutFiles.SelectedItem.ToString()
            sDeleteFileName = lstLayoutFiles.SelectedItem.ToString()

            bReturnVal = CAD1.LoadLAS(gsSystemPath & "\Layouts\" & sLayoutName)
            Call CAD1.ZoomAllTool()
        End If

        If CAD1.IsDrawingEmpty = False Then
            btnOpen.Enabled = True
            btnDelete.Enabled = True
        Else
            btnOpen.Enabled = False
            btnDelete.Enabled = False
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.ItemClick
        Me.Dispose()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        Dim File As String

        ' An empty name means nothing has been selected since startup or since the last delete.
        If sDeleteFileName = "" Then Exit Sub

        sMsg = "This command cannot be undone.  Delete layout " & sDeleteFileName & " ?"
        iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNo)

        If (iResponse <> modConstants.MsgYes) Then Exit Sub

        ' The path comes from sLayoutName, which equals sDeleteFileName whenever both were set by
        ' a selection.
        File = gsSystemPath & "\Layouts\" & sLayoutName

        System.IO.File.Delete(File)

        ' Clearing both fields makes a second Delete click stop at the guard until another file is
        ' selected.
        sDeleteFileName = ""
        sLayoutName = ""

        Call Me.GetLayoutFiles(gsSystemPath & "\Layouts\")

    End Sub
    ''' <summary>
    ''' Help opens as a separate window and is raised above this form.
    ''' </summary>
    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub
End Class
