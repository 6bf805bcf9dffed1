''' <summary>
''' Keeps the shape settings and body measurements in step with a set of combo boxes and redraws the
''' design whenever one of them changes. Values in the boxes are shown in display units: the loaders
''' multiply stored values by udtGlobal.dUnits to show them, and ComboBoxSelected divides the chosen
''' text by the same factor to store it back. FillComboBoxes resets udtSetting to fixed defaults,
''' while LoadMeasurementsComboBoxes only shows whatever is already in udtMeas, so that structure
''' must be filled first. Every routine sends any exception to GeneralError with its own method name
''' instead of raising it.
''' </summary>
Module modComboBoxes



    ''' <summary>
    ''' sID is the combo box name and sValue its text in display units. The value is divided by
    ''' dUnits before it is stored, so with a dUnits of 2 a choice of "10" stores 5. An sID matching
    ''' no case changes nothing, but the redraw that follows still runs.
    ''' </summary>
    Friend Sub ComboBoxSelected(ByVal sID As String, ByVal sValue As String)
        Try
            Select Case sID
                Case "cmbCollarWidth"
                    ' CInt rounds the text to a whole number before dividing, and it throws on
                    ' non-numeric text, which sends control to the Catch block and skips the
                    ' redraw.
                    udtSetting.CollarWidth = CInt(sValue) / udtGlobal.dUnits
                Case "cmbCircum"
                    udtSetting.Circum = CInt(sValue) / udtGlobal.dUnits
                Case "cmbDepth"
                    udtSetting.Depth = CInt(sValue) / udtGlobal.dUnits
                Case "cmbHeight"
                    udtSetting.Height = CInt(sValue) / udtGlobal.dUnits
                Case "cmbLength"
                    udtSetting.Length = CInt(sValue) / udtGlobal.dUnits
                Case "cmbLegLength"
                    udtSetting.LegLength = CInt(sValue) / udtGlobal.dUnits
                Case "cmbPktHeight"
                    udtSetting.PocketHeight = CInt(sValue) / udtGlobal.dUnits
                    ' The pocket has its own drawing, so gActiveCAD is pointed at it while
                    ' DrawPocket runs and then set back to CAD1, which the main redraw below
                    ' relies on.
                    gActiveCAD = gPocketCAD
                    DrawPocket()
                    gActiveCAD = CAD1
                Case "cmbPktWidth"
                    udtSetting.PocketWidth = CInt(sValue) / udtGlobal.dUnits
                    gActiveCAD = gPocketCAD
                    DrawPocket()
                    gActiveCAD = CAD1
                Case "cmbWidth"
                    udtSetting.Width = CInt(sValue) / udtGlobal.dUnits
                Case "cmbSeams"
                    ' Seam allowance skips CInt, so the string is converted straight to a number
                    ' and fractions such as 0.125 survive the division.
                    udtSetting.SeamAll = sValue / udtGlobal.dUnits


                    'MEASUREMENTS

                Case "cmbBodyLength"
                    ' Measurement boxes write into udtMeas rather than udtSetting, but still
                    ' trigger the same redraw below.
                    udtMeas.BodyLength = CInt(sValue) / udtGlobal.dUnits


                Case "cmbBodyCir"
                    udtMeas.BodyCir = CInt(sValue) / udtGlobal.dUnits

                Case "cmbNeckCir"
                    udtMeas.NeckCir = CInt(sValue) / udtGlobal.dUnits

                Case "cmbFLegCir"
                    udtMeas.FLegCir = CInt(sValue) / udtGlobal.dUnits

                Case "cmbBLegCir"
                    udtMeas.BLegCir = CInt(sValue) / udtGlobal.dUnits

                Case "cmbLegSpan"
                    udtMeas.LegSpan = CInt(sValue) / udtGlobal.dUnits

            End Select


            ' Redraws the main design for the current item type. Only values 1 to 4 match a case,
            ' so any other value draws nothing.
            Select Case giAccessoryType
                Case 1
                    DrawClothing()
                Case 3
                    DrawHats()
                Case 2
                    DrawAccessories()
                Case 4
                    DrawApplique()
            End Select

            ' The pocket drawing is only rebuilt if it already has content. It is cleared first so
            ' that DrawPocket does not add to the old shapes.
            If giFormFlag = 1 Then
                If Not gPocketCAD.IsDrawingEmpty() Then
                    gActiveCAD = gPocketCAD
                    gPocketCAD.ClearDrawing()
                    DrawPocket()
                    gPocketCAD.ZoomAllTool()
                    gActiveCAD = CAD1
                End If


                HTMLDesignSettings()
                ' The summary page is reloaded after HTMLDesignSettings has rewritten it, and only
                ' if the file exists and the browser control has been created.
                If IO.File.Exists(gsSummaryName) And Not webSummary Is Nothing Then webSummary.Navigate(gsSummaryName)
            End If

        Catch ex As Exception
            ' The method name is taken at run time, so the error report always names this routine.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The loop variable is a Double so that the seam list can step in eighths. Each size list runs
    ''' in whole steps of 1 between its bounds, both scaled by dUnits and rounded.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim i As Double
        Try
            cmbDepth.Properties.Items.Clear()
            ' With a dUnits of 1 this list holds 1 to 20, and the default Depth of 2 then shows as
            ' "2".
            For i = CInt(1 * udtGlobal.dUnits) To CInt(20 * udtGlobal.dUnits)
                cmbDepth.Properties.Items.Add(i)
            Next i
            ' Each default is stored unscaled and shown scaled, so udtSetting and the box text
            ' agree from the start.
            udtSetting.Depth = 2
            cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
            i = 0

            cmbCircum.Properties.Items.Clear()
            For i = CInt(3 * udtGlobal.dUnits) To CInt(40 * udtGlobal.dUnits)
                cmbCircum.Properties.Items.Add(i)
            Next i
            udtSetting.Circum = 10
            cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString

            cmbHeight.Properties.Items.Clear()
            For i = CInt(1 * udtGlobal.dUnits) To CInt(40 * udtGlobal.dUnits)
                cmbHeight.Properties.Items.Add(i)
            Next i
            udtSetting.Height = 12
            cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString


            cmbLength.Properties.Items.Clear()
            For i = CInt(3 * udtGlobal.dUnits) To CInt(50 * udtGlobal.dUnits)
                cmbLength.Properties.Items.Add(i)
            Next i
            udtSetting.Length = 20
            cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString

            cmbWidth.Properties.Items.Clear()
            For i = CInt(2 * udtGlobal.dUnits) To CInt(35 * udtGlobal.dUnits)
                cmbWidth.Properties.Items.Add(i)
            Next i
            udtSetting.Width = 15
            cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString


            cmbLegLength.Properties.Items.Clear()
            For i = CInt(1 * udtGlobal.dUnits) To CInt(25 * udtGlobal.dUnits)
                cmbLegLength.Properties.Items.Add(i)
            Next i
            udtSetting.LegLength = 4
            cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString

            cmbCollarWidth.Properties.Items.Clear()
            For i = CInt(1 * udtGlobal.dUnits) To CInt(10 * udtGlobal.dUnits)
                cmbCollarWidth.Properties.Items.Add(i)
            Next i
            udtSetting.CollarWidth = 1
            cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString

            i = 0

            ' Pocket sizes are not scaled by dUnits. Each unit system has its own fixed range and
            ' default text, so the cm text "10" and "7" is set while udtSetting still holds 4 and
            ' 3.
            udtSetting.PocketHeight = 4
            udtSetting.PocketWidth = 3


            cmbPktHeight.Properties.Items.Clear()
            cmbPktWidth.Properties.Items.Clear()

            ' A unit code other than inch or cm leaves the pocket and seam lists empty after the
            ' Clear calls.
            Select Case udtGlobal.iUnits
                Case modConstants.unInch
                    For i = 2 To 15
                        cmbPktHeight.Properties.Items.Add(i)
                        cmbPktWidth.Properties.Items.Add(i)
                    Next i
                    cmbPktHeight.Text = "4"
                    cmbPktWidth.Text = "3"

                Case modConstants.unCM
                    For i = 5 To 38
                        cmbPktHeight.Properties.Items.Add(i)
                        cmbPktWidth.Properties.Items.Add(i)
                    Next i
                    cmbPktHeight.Text = "10"
                    cmbPktWidth.Text = "7"
            End Select


            udtSetting.SeamAll = 0.5
            cmbSeams.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case modConstants.unInch
                    ' Steps of 0.125 give eleven entries from 0 to 1.25. SeamAll was just set to
                    ' 0.5, so the text shows "0.5".
                    For i = 0 To 1.25 Step 0.125
                        cmbSeams.Properties.Items.Add(i)
                    Next i
                    cmbSeams.Text = udtSetting.SeamAll.ToString

                Case modConstants.unCM

                    ' Centimetre seams use a fixed list of nine labels rather than a computed
                    ' range.
                    cmbSeams.Properties.Items.Add(0)
                    cmbSeams.Properties.Items.Add((0.3).ToString)
                    cmbSeams.Properties.Items.Add((0.6).ToString)
                    cmbSeams.Properties.Items.Add((1).ToString)
                    cmbSeams.Properties.Items.Add((1.3).ToString)
                    cmbSeams.Properties.Items.Add((1.6).ToString)
                    cmbSeams.Properties.Items.Add((2).ToString)
                    cmbSeams.Properties.Items.Add((2.5).ToString)
                    cmbSeams.Properties.Items.Add((3).ToString)

                    ' Maps a seam width held in eighths of an inch to its nearest cm label.
                    ' Because SeamAll was set to 0.5 just above, the 4/8 case applies and the text
                    ' shows "1.3". A value matching no case leaves the text as it was.
                    Select Case udtSetting.SeamAll
                        Case 0
                            cmbSeams.Text = (0).ToString
                        Case 1 / 8
                            cmbSeams.Text = (0.3).ToString
                        Case 2 / 8
                            cmbSeams.Text = (0.6).ToString
                        Case 3 / 8
                            cmbSeams.Text = (1).ToString
                        Case 4 / 8
                            cmbSeams.Text = (1.3).ToString
                        ' 0.64 is listed beside 5/8, so both show the 1.6 label.
                        Case 0.64, 5 / 8
                            cmbSeams.Text = (1.6).ToString
                        Case 6 / 8
                            cmbSeams.Text = (2).ToString
                        Case 7 / 8
                            cmbSeams.Text = (2.5).ToString
                        Case 8 / 8
                            cmbSeams.Text = (3).ToString
                    End Select
            End Select

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The values to display come from udtMeas, which this routine reads but never changes.
    ''' </summary>
    Friend Sub LoadMeasurementsComboBoxes()
        Dim i As Integer

        Try
            cmbBodyLength.Properties.Items.Clear()
            ' The loop variable is an Integer, so the scaled bounds are rounded to whole numbers
            ' before the loop runs.
            For i = 3 * udtGlobal.dUnits To 50 * udtGlobal.dUnits
                cmbBodyLength.Properties.Items.Add(i)
            Next i
            ' The current measurement is scaled and rounded for display. A stored value outside
            ' the list range is still shown as text even though the list has no matching entry.
            cmbBodyLength.Text = CInt(udtMeas.BodyLength * udtGlobal.dUnits).ToString


            cmbBodyCir.Properties.Items.Clear()
            For i = 5 * udtGlobal.dUnits To 60 * udtGlobal.dUnits
                cmbBodyCir.Properties.Items.Add(i)
            Next i
            cmbBodyCir.Text = CInt(udtMeas.BodyCir * udtGlobal.dUnits).ToString


            cmbNeckCir.Properties.Items.Clear()
            For i = 2 * udtGlobal.dUnits To 30 * udtGlobal.dUnits
                cmbNeckCir.Properties.Items.Add(i)
            Next i
            cmbNeckCir.Text = CInt(udtMeas.NeckCir * udtGlobal.dUnits).ToString


            cmbFLegCir.Properties.Items.Clear()
            For i = 2 * udtGlobal.dUnits To 25 * udtGlobal.dUnits
                cmbFLegCir.Properties.Items.Add(i)
            Next i
            cmbFLegCir.Text = CInt(udtMeas.FLegCir * udtGlobal.dUnits).ToString

            cmbBLegCir.Properties.Items.Clear()
            For i = 2 * udtGlobal.dUnits To 25 * udtGlobal.dUnits
                cmbBLegCir.Properties.Items.Add(i)
            Next i
            cmbBLegCir.Text = CInt(udtMeas.BLegCir * udtGlobal.dUnits).ToString

            cmbLegSpan.Properties.Items.Clear()
            For i = 1 * udtGlobal.dUnits To 15 * udtGlobal.dUnits
                cmbLegSpan.Properties.Items.Add(i)
            Next i
            cmbLegSpan.Text = CInt(udtMeas.LegSpan * udtGlobal.dUnits).ToString

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

End Module
