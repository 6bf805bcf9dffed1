' Maps toolbar button names to screens and actions. GarmentToolbars matches the name as a string
' and then does one of three things: shows a form as an MDI child of frmMain, runs zoom tools on
' the CAD controls, or saves drawings to .las or .png files under Contents before switching to the
' full-screen or print form. A name that matches no case does nothing. It also sets the global
' flags gbPatternsExistFlag and gbPocketExistsFlag. GetAccessoryTypeForDesigner turns a numeric
' garment type into a category label.
Imports System.Drawing.Imaging
Imports System.Reflection
Module modNavigation

    ''' <summary>
    ''' These are module-level scratch values shared across calls; each one is overwritten before it
    ''' is read here.
    ''' </summary>
    Private bReturnVal As Boolean = False
    Private sMsg As String = ""
    Private iResponse As Integer = 0
    Friend Sub GarmentToolbars(ByVal sButton As String)

        Try

            Select Case sButton
                Case "tbHome"
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()
                Case "tbGuideSheet"
                    Dim lLeft As Int64 = 0
                    Dim lTop As Int64 = 0
                    Dim sInputPath As String = ""
                    If gbRetailMode Then
                        Application.DoEvents()
                        sInputPath = gsSystemPath & "\Contents\HTML\Images\"

                        Dim sStyleImage As String = ""
                        sStyleImage = sInputPath & "Style_Pic.png"
                        ' The style image is refreshed only when the file is not in use; otherwise
                        ' the older Style_Pic.png remains and the guide sheet still opens.
                        If Not FileInUse(sStyleImage) Then
                            frmDesigner.CAD2.SaveBitmap(sStyleImage, lLeft, lTop)
                        End If
                    End If
                    frmDesigner.Hide()
                    frmGuideSheet.MdiParent = frmMain
                    frmGuideSheet.WindowState = FormWindowState.Maximized
                    frmGuideSheet.Show()
                Case "tbZoomAll"
                    gActiveCAD.ZoomAllTool()
                    gDrawCAD.ZoomAllTool()
                    gPocketCAD.ZoomAllTool()
                Case "tbZoomWin"
                    gActiveCAD.ZoomWindowTool()
                    If Not gbReleaseMode Then
                        gDrawCAD.ZoomWindowTool()
                    End If
                Case "tbFullScreen"
                    Dim sTempLAS As String = ""
                    Dim sTempPocketLAS As String = ""
                    sTempLAS = gsSystemPath & "\Contents\Temp.las"
                    sTempPocketLAS = gsSystemPath & "\Contents\TempPocket.las"

                    ' Each drawing is saved only when it has content. The pocket branch also
                    ' records in gbPocketExistsFlag whether TempPocket.las was written this time.
                    If Not gActiveCAD.IsDrawingEmpty() Then
                        bReturnVal = gActiveCAD.SaveLAS(sTempLAS)
                    End If
                    If Not gPocketCAD.IsDrawingEmpty() Then
                        bReturnVal = gPocketCAD.SaveLAS(sTempPocketLAS)
                        gbPocketExistsFlag = True
                    Else
                        gbPocketExistsFlag = False
                    End If
                    frmFullScreen.MdiParent = frmMain
                    frmFullScreen.Show()
                    frmDesigner.Hide()
                Case "tbHelp"
                    frmHelp.Show()
                    frmHelp.BringToFront()
                ' End stops the process at once and raises no form closing events, so settings are
                ' saved and temp files removed before it runs.
                Case "tbExit"
                    'close all associated forms
                    UpdateSettings()
                    KillTempFiles()
                    End
                Case "tbNext" 'Print
                    Dim lLeft As Int64 = 0
                    Dim lTop As Int64 = 0

                    ' Front.png is captured from gDrawCAD, but whether it is captured depends on
                    ' gActiveCAD having content.
                    If Not gActiveCAD.IsDrawingEmpty() Then
                        gbPatternsExistFlag = True
                        gDrawCAD.SaveBitmap(gsSystemPath & "\Contents\Front.png", lLeft, lTop)
                    Else
                        gbPatternsExistFlag = False
                    End If

                    If Not gPocketCAD.IsDrawingEmpty() Then
                        gbPocketExistsFlag = True
                    Else
                        gbPocketExistsFlag = False
                    End If
                    If gbPatternsExistFlag Then
                        With gActiveCAD
                            If Not gActiveCAD.IsDrawingEmpty() Then
                                CreateBlocks(gActiveCAD)
                            End If
                            bReturnVal = gActiveCAD.SaveLAS(gsSystemPath & "\Contents\Patterns.las")
                        End With
                    End If
                    If gbPocketExistsFlag Then
                        CreateBlocks(gPocketCAD)
                        bReturnVal = gPocketCAD.SaveLAS(gsSystemPath & "\Contents\Pocket.las")
                    End If
                    ' The prompt appears only when both drawings are empty; if either one exists,
                    ' the designer hides and the print form opens.
                    If Not gbPatternsExistFlag And Not gbPocketExistsFlag Then
                        sMsg = "Please select an item."
                        iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                    Else
                        frmDesigner.Hide()
                        frmPrint.MdiParent = frmMain
                        frmPrint.Show()
                    End If

            End Select
        Catch ex As Exception
            Dim sFuncName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sFuncName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Unlisted types, such as 0, 1 or anything above 4, fall back to "Clothing"; for example, 3
    ''' gives "Hats" and 5 gives "Clothing".
    ''' </summary>
    Friend Function GetAccessoryTypeForDesigner(iGarmentType As Integer) As String
        Select Case iGarmentType
            Case 2
                GetAccessoryTypeForDesigner = "Accessories"
            Case 4
                GetAccessoryTypeForDesigner = "Applique"
            Case 3
                GetAccessoryTypeForDesigner = "Hats"
            Case Else
                GetAccessoryTypeForDesigner = "Clothing"

        End Select

    End Function

End Module
