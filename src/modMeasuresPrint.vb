' Produces printed and text output for the loaded style and measurement chart. PrintStyle saves
' the active drawing to a temporary .las file, applies the udtPrint settings to the active CAD
' control, prints that file and then deletes it. RePrintStyle sends an existing file through
' frmPrint's CADAll control with the same settings plus reprint mode. The two chart methods build
' text in the shared field sBodyText and write it under the Charts folder: one writes a blank form
' for filling in by hand, and the other writes values filled in from udtMeas. Each method catches
' its own exceptions and passes them to an error reporter.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Reflection

Module modMeasuresPrint

    ''' <summary>
    ''' Both chart builders share this field, and each resets it to empty before appending, so text
    ''' from one never leaks into the other.
    ''' </summary>
    Private sBodyText As String = ""

    ''' <summary>
    ''' Returns early with a message box when PetName contains "Sample", before any file is written.
    ''' Otherwise the file name comes from PetName and the processed style name; for example,
    ''' PetName Rex and StyleName Coat give Contents\Rex_Coat.las.
    ''' </summary>
    Friend Sub PrintStyle()
        Dim sPrintFileName As String = gsSystemPath & "\Contents\" & udtMeas.PetName & "_" & _
                        RemoveSpaces(udtStyle.StyleName) & ".las"
        Dim sPrintFilePath As String = gsSystemPath & "\Contents\" & "Reprint\"

        Try
            If InstrCount(udtMeas.PetName, "Sample") > 0 Then
                Dim sMsg2 As String = "A sample measurement chart is currently loaded.  " & _
                        "Patterns drafted from sample measurement charts cannot be printed.  " & _
                        "Please load another measurement chart."
                Dim iResponse2 As Integer = CustomBox(sMsg2, modConstants.MsgBoxOk)
                Exit Sub
            End If
            ' The help page is generated before the print settings are applied, and
            ' SetPrintHelpFile below receives gsPrintHelpHTML.
            GeneratePrintScreenHelpHTML()
            ' PrintFile prints from this saved file rather than from the live drawing, so the save
            ' must come first.
            gActiveCAD.SaveLAS(sPrintFileName)

            gActiveCAD.SetRestorePrintFolder(sPrintFilePath)
            gActiveCAD.SetPrintHelpFile(gsPrintHelpHTML)
            gActiveCAD.SetPrintScale(udtPrint.PrintScale)
            gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
            gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
            gActiveCAD.SetPrintSetup(True)
            gActiveCAD.EnablePrintScale(True)
            gActiveCAD.EnableTileSelect(True)
            gActiveCAD.EnablePieceSelect(True)
            ' A mark style of -1 is sent when reference marks are switched off; otherwise the
            ' chosen PrintMarkStyle is passed through.
            If udtPrint.PrintMarks Then
                gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
            Else
                gActiveCAD.SetPrintReferenceMarkStyle(-1)
            End If
            gActiveCAD.PrintFile(sPrintFileName)

            ' The temporary file is deleted only when every earlier step succeeds; if saving or
            ' printing throws, control jumps to Catch and the file stays in Contents.
            Kill(sPrintFileName)
        Catch ex As Exception
            Dim sFuncName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sFuncName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the chart labels with empty values, overwrites Charts\Blank_Chart.txt and opens it
    ''' through Process.Start, which hands the file to the program associated with .txt. The blank
    ''' form includes Leg Length and Outseam Length, which the filled chart does not.
    ''' </summary>
    Friend Sub PrintBlankMeasurementChart()

        Try
            sBodyText = ""
            sBodyText += "Name: "
            sBodyText += Environment.NewLine
            sBodyText += "Date Created: " & Environment.NewLine
            sBodyText += Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Body Length: " & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Body Circumference: " & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Neck Circumference: " & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Front Leg Circumference: " & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Back Leg Circumference: " & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Front Leg Span: " & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Leg Length: " & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Outseam Length:" & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Notes: " & Environment.NewLine

            ' Passing False as the second argument truncates an existing file instead of appending
            ' to it.
            Using sw As New StreamWriter(gsSystemPath & "\Charts\Blank_Chart.txt", False)
                Dim sReadText As String = sBodyText
                sw.WriteLine(sReadText)
            End Using
            Process.Start(gsSystemPath & "\Charts\Blank_Chart.txt")
        Catch ex As Exception
            Dim sFuncName As String = MethodBase.GetCurrentMethod().Name
            ' The error label is prefixed with gsFormFlag, unlike the other print routines in this
            ' module.
            GeneralError(gsFormFlag & " " & sFuncName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the loaded chart to Charts\PetName_Chart.txt, replacing any earlier copy. Each length
    ''' is multiplied by udtGlobal.dUnits and passed through CInt, which rounds half to even; with
    ''' dUnits 1, a BodyLength of 20.5 prints 20 and 21.5 prints 22. Failures are reported without a
    ''' dialog.
    ''' </summary>
    Friend Sub SaveMeasurementChartTXT()
        Try
            sBodyText = ""
            ' The tab count varies with label length so the values line up in a column.
            sBodyText += "Name: " & vbTab & vbTab & vbTab & udtMeas.PetName
            sBodyText += Environment.NewLine
            sBodyText += "Date Created: " & vbTab & vbTab & udtMeas.DateEntered
            sBodyText += Environment.NewLine
            sBodyText += Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Body Length: " & vbTab & vbTab & vbTab & CInt(udtMeas.BodyLength * udtGlobal.dUnits) & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Body Circumference: " & vbTab & vbTab & CInt(udtMeas.BodyCir * udtGlobal.dUnits) & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Neck Circumference: " & vbTab & vbTab & CInt(udtMeas.NeckCir * udtGlobal.dUnits) & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Front Leg Circumference: " & vbTab & CInt(udtMeas.FLegCir * udtGlobal.dUnits) & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Back Leg Circumference: " & vbTab & CInt(udtMeas.BLegCir * udtGlobal.dUnits) & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += "Front Leg Span: " & vbTab & vbTab & CInt(udtMeas.LegSpan * udtGlobal.dUnits) & Environment.NewLine
            sBodyText += Environment.NewLine

            sBodyText += Environment.NewLine

            sBodyText += "Notes: " & vbTab & udtMeas.Notes

            Using sw As New StreamWriter(gsSystemPath & "\Charts\" & udtMeas.PetName & "_Chart.txt", False)
                Dim sReadText As String = sBodyText
                sw.WriteLine(sReadText)
            End Using

        Catch ex As Exception
            Dim sFuncName As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog("Save Chart Text", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prints a file that already exists. PrintScale is set to 0 in the shared udtPrint before use,
    ''' so later prints also see 0. The CADAll calls run only in retail mode, but KillTempFiles runs
    ''' in either mode as long as nothing throws first.
    ''' </summary>
    Friend Sub RePrintStyle(sPrintFileName As String)
        Try
            udtPrint.PrintScale = 0
            If gbRetailMode Then
                With frmPrint
                    .CADAll.SetRestorePrintFolder(gsSystemPath & "\Contents\" & "Reprint\")
                    .CADAll.SetPrintScale(udtPrint.PrintScale)
                    .CADAll.SetPrintAllToBlack(udtPrint.AllToBlack)
                    .CADAll.SetPrintLineWidth(udtPrint.LineWidth)
                    .CADAll.SetPrintSetup(True)
                    .CADAll.EnablePrintScale(True)
                    .CADAll.EnableTileSelect(True)
                    .CADAll.EnablePieceSelect(True)
                    If udtPrint.PrintMarks Then
                        .CADAll.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                    Else
                        .CADAll.SetPrintReferenceMarkStyle(-1)
                    End If
                    ' Unlike PrintStyle, this path turns on reprint mode and sets no help file.
                    .CADAll.SetReprint(True)
                    .CADAll.PrintFile(sPrintFileName)
                End With
            End If
            KillTempFiles()
        Catch ex As Exception
            Dim sFuncName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sFuncName, ex)
        End Try
    End Sub

End Module
