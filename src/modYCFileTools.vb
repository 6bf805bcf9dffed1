Option Strict Off
Option Explicit On

Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports VB = Microsoft.VisualBasic

Module modYCFileTools

    Dim sMsg As String = Nothing
    Dim iResponse As Integer = 0

    ''' <summary>
    ''' Prints the layout by saving it to a temporary LAS file in Contents, printing that file and
    ''' then deleting it. The yardage and fabric-rectangle prompts run before the save, so their
    ''' choices are in the printed file.
    ''' </summary>
    Friend Sub PrintCurrentDrawing()

        Dim bRetailMode As Boolean = True
        Dim sFileName As String = ""
        Dim bReturnVal As Boolean = False

        Dim sBreadCrumb As String = ""
        Dim sPath As String = ""

        'Generate the temp print screen help file
        GeneratePrintScreenHelpHTML()

        'make sure the user is registered
        Select Case gbRetailMode

            Case False
                sMsg = "This program is running in evaluation mode.  Printing patterns has been disabled."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                ' Evaluation mode leaves here, so the temporary-file cleanup and the tool reset
                ' below do not run.
                Exit Sub

            Case bRetailMode
                'make sure there is something to print
                If Not gActiveCAD.IsDrawingEmpty Then

                    'Add starting information to layout
                    sMsg = "Print yardage requirements on layout?"
                    iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNo)
                    If iResponse = modConstants.MsgYes Then
                        'Add the yardage requirements
                        CurrentLength()
                        AddYardageText()
                    End If

                    sMsg = "Print fabric rectangle on layout?"
                    iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNo)
                    If iResponse = modConstants.MsgNo Then
                        'remove the walls
                        EraseWalls()
                    End If

                    gActiveCAD.ZoomAllTool()

                    'Save the layout as a LAS file
                    sFileName = gsSystemPath & "\Contents\" & RemoveSpaces(udtStyle.StyleName) & "_Layout.las"

                    bReturnVal = gActiveCAD.SaveLAS(sFileName)

                    ' The print scale is forced to 0 on every print, overwriting any stored value.
                    udtPrint.PrintScale = 0

                    'Send the file to be printed
                    If bReturnVal Then

                        gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                        gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                        gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)

                        'Go ahead and set up the printer infomation that is common to all files
                        gActiveCAD.SetPrintHelpFile(gsSystemPath & "\Help\PrintHelp.htm")
                        gActiveCAD.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprint\")

                        gActiveCAD.SetPrintSetup(True)

                        gActiveCAD.EnablePrintScale(True)
                        gActiveCAD.EnableTileSelect(True)
                        gActiveCAD.EnablePieceSelect(True)

                        gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)

                        gActiveCAD.PrintFile(sFileName)

                    End If

                End If
            Case Else
                'Do nothing
        End Select

        ' When the drawing was empty, sFileName is still empty and nothing is deleted.
        If System.IO.File.Exists(sFileName) Then
            Kill(sFileName)
        End If

        glCurrUserTool = 0

    End Sub

    ''' <summary>
    ''' Prints an existing file through the reprint path, and the file is kept afterwards. In
    ''' evaluation mode this does nothing and shows no message. The print scale is forced to 0 here
    ''' too.
    ''' </summary>
    Friend Sub RePrintYCStyle(sPrintFileName As String)

        'generate the temp print screen help file
        GeneratePrintScreenHelpHTML()

        udtPrint.PrintScale = 0

        If gbRetailMode Then

            gActiveCAD.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprint\")

            gActiveCAD.SetPrintScale(udtPrint.PrintScale)
            gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
            gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)

            gActiveCAD.SetPrintSetup(True)

            gActiveCAD.EnablePrintScale(True)
            gActiveCAD.EnableTileSelect(True)
            gActiveCAD.EnablePieceSelect(True)

            gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
            gActiveCAD.SetReprint(True)
            gActiveCAD.PrintFile(sPrintFileName)

        End If

    End Sub

    ''' <summary>
    ''' End stops the process at once. Evaluation mode quits without a save prompt. In retail mode
    ''' the prompt appears only for a non-empty drawing with unsaved changes.
    ''' </summary>
    Friend Sub ExitApplication()

        Dim bRetailMode As Boolean = True
        Dim bStayOpen As Boolean = False

        Try
            'make sure the user is registered
            Select Case gbRetailMode

                Case False

                    Settings.UpdateSettings()
                    End

                Case bRetailMode

                    'if there is something in the CAD control
                    If Not gActiveCAD.IsDrawingEmpty Then

                        'see if it has been saved
                        'and if it hasn't, then check with them
                        'to be sure they want to continue
                        If gbDrawingHasChanged Then
                            sMsg = "Save layout before closing?"
                            iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNoCancel)
                            Select Case iResponse
                                Case modConstants.MsgYes
                                    gActiveCAD.PurgeErased()
                                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                                    SaveYCFile()
                                    bStayOpen = gbDrawingHasChanged
                                Case modConstants.MsgNo
                                    Settings.UpdateSettings()
                                    End
                                Case Else
                                    glCurrUserTool = 0
                                    bStayOpen = True
                                    Exit Sub
                            End Select
                        Else
                            Settings.UpdateSettings()
                            End
                        End If
                    Else
                        Settings.UpdateSettings()
                        End
                    End If

            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        Finally
            If Not bStayOpen Then
                End
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when any valid object of kind objSymbols exists. It deselects everything first,
    ''' so the current selection is lost. An empty drawing returns False.
    ''' </summary>
    Friend Function CheckBlocks() As Boolean

        Dim bReturnVal As Boolean = False
        Dim lHandle As Long = -1
        Dim lType As Long = -1
        Dim bFound As Boolean = False

        'initialize
        bReturnVal = False

        'Get the first handle
        bFound = gActiveCAD.DeSelectAll()
        bFound = gActiveCAD.First(lHandle)

        'Look for any block
        Do While bFound = True

            lType = gActiveCAD.GetKind(lHandle)

            If gActiveCAD.IsValid(lHandle) Then
                If lType = modConstants.objSymbols Then
                    bReturnVal = True
                    Exit Do
                End If
            End If

            bFound = gActiveCAD.Next(lHandle)
        Loop

        Return bReturnVal

    End Function

    ''' <summary>
    ''' Saves the layout as a .lyt file in Layouts. Yardage text is added before saving, so it
    ''' becomes part of the saved drawing.
    ''' </summary>
    Friend Sub SaveYCFile()

        Dim bReturnVal As Boolean = False
        Dim sFileName As String = ""

        'Add the yardage requirements
        CurrentLength()
        AddYardageText()

        gActiveCAD.ZoomAllTool()
        gActiveCAD.RedrawTool()

        'Get current file name
        sFileName = udtGlobal.LayoutName

        'Strip the file extension
        sFileName = GetFileNameWithoutExtension(sFileName)

        'Change the file name to match the Width
        If Not udtLayout.OpenedExisting Then
            ' A new layout gets the width times dUnits, rounded by CInt. For example, "Coat" with
            ' FWidth 60 and dUnits 1 gives "Coat_60.lyt". CInt rounds halves to even, so 44.5
            ' gives 44.
            sFileName = sFileName & "_" & (CInt(udtLayout.FWidth * udtGlobal.dUnits)) & ".lyt"
        Else
            ' An opened layout keeps its stored name without the extension, and .lyt is appended to it.
            sFileName = sFileName & ".lyt"
        End If

        Do While System.IO.File.Exists(gsSystemPath & "\Layouts\" & sFileName)

            sMsg = "This layout already exists.  Do you want to replace the existing layout?"
            iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNo)

            If iResponse = modConstants.MsgNo Then
                ' The new name uses the width times dUnits, rounded by CInt. An empty answer
                ' cancels the save.
                sFileName = InputBox("Enter new name for layout.", udtGlobal.ProgramTitle)
                If sFileName = "" Then
                    glCurrUserTool = 0
                    Exit Sub
                End If
                sFileName = sFileName & "_" & (CInt(udtLayout.FWidth * udtGlobal.dUnits)) & ".lyt"
            Else
                Exit Do
            End If

        Loop

        'Save the file
        bReturnVal = gActiveCAD.SaveLAS(gsSystemPath & "\Layouts\" & sFileName)

        If Not bReturnVal Then
            sMsg = sFileName & " could not be saved to Layouts folder."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
            glCurrUserTool = 0
            Exit Sub
        End If

        'Reset the title
        udtGlobal.LayoutName = sFileName

        frmYardage.sbDrawingName.Caption = "Drawing Name: " & udtGlobal.LayoutName

        'reset undo count
        giUndoLevel = 0

        'Tell the user about the file
        sMsg = sFileName & " has been saved to Layouts folder."
        iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)

        'Kill all previous save undo files
        KillTempFiles()

        glCurrUserTool = 0
        gbDrawingHasChanged = False

    End Sub


    ''' <summary>
    ''' Enables or disables the copy, flip, rotate and text buttons together.
    ''' </summary>
    Friend Sub EnableToolbox(bEnabled As Boolean)

        frmYardage.btnCopy.Enabled = bEnabled
        frmYardage.btnFlipH.Enabled = bEnabled
        frmYardage.btnFlipV.Enabled = bEnabled
        frmYardage.btnRotate.Enabled = bEnabled
        frmYardage.btnText.Enabled = bEnabled

    End Sub

End Module
