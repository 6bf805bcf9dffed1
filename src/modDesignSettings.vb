''' <summary>
''' Builds a one-page HTML summary of the current style and pet measurements and writes it to
''' Contents\HTML\Summary.htm under gsSystemPath. The single routine reads shared program state:
''' udtStyle, udtMeas, udtSetting, udtGlobal, the Enabled state of several cmb controls, giFormFlag
''' and the system path. It appends markup to a module-level buffer in page order, then writes the
''' whole buffer in one step at the end. The rows chosen depend on udtStyle.StyleType, on which
''' controls are enabled and on whether a pocket and picture files exist. Any exception is passed to
''' GeneralError, so nothing is thrown back to the caller.
''' </summary>
Module modDesignSettings
    ''' <summary>
    ''' Holds the whole page while it is built. It lives at module level but is cleared at the start
    ''' of every call, so its value only matters during and just after HTMLDesignSettings.
    ''' </summary>
    Private sBodyText As String = ""        'Text output to files
    ''' <summary>
    ''' Relative path of the divider image used in the page rows. It is blue for the body and
    ''' switches to gray just before the footer.
    ''' </summary>
    Private sBorderImage As String = ""     'Selected border image
    ''' <summary>
    ''' Takes no arguments and returns nothing. Everything it prints comes from the global
    ''' structures and form controls named in the code, so those must already hold the current style
    ''' and measurements. For example, the dome, coat and bag rows appear only for controls whose
    ''' Enabled property is True at the moment of the call.
    ''' </summary>
    Friend Sub HTMLDesignSettings()
        ' The buffer is cleared first because it is module-level. Without this, a second call
        ' would append a new page after the previous one, and both would end up in the same file.
        sBodyText = ""
        Try
            'add the header links
            sBodyText = sBodyText + "<!doctype html>" & vbNewLine
            sBodyText = sBodyText + "<html>" & vbNewLine
            ' The head links the page to summary.css and sets a UTF-8 charset, which matches what
            ' StreamWriter writes by default.
            sBodyText = sBodyText + "<head>" & vbNewLine
            sBodyText = sBodyText + "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" 'Added to support Edge
            sBodyText = sBodyText + "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbNewLine
            sBodyText = sBodyText + "<title>Style Summary: " & udtStyle.StyleName & "</title>" & vbNewLine
            ' The stylesheet href and the divider image paths are relative. They resolve against
            ' the folder the page is written to, Contents\HTML, so summary.css and the images
            ' folder are expected next to Summary.htm.
            sBodyText = sBodyText + "<link href=summary.css rel=""stylesheet"" type=""text/css"">" & vbNewLine
            sBodyText = sBodyText + "</head>" & vbNewLine
            sBodyText = sBodyText + "<body>" & vbNewLine

            ' Every divider in the body uses this blue image until the footer replaces it with the
            ' gray one.
            sBorderImage = "images/grdBlue.png"
            sBodyText = sBodyText + "<table>" & vbNewLine
            sBodyText = sBodyText + "<tr>" & vbNewLine
            sBodyText = sBodyText + "<td colspan=""2"">" & vbNewLine
            sBodyText = sBodyText + "<div class=""textHeader"">Style Summary: " & udtStyle.StyleName & "</div>" & vbNewLine
            ' The divider spans both columns through colspan 2 so it sits under the title and
            ' across the two-column label/value layout the rest of the table uses.
            sBodyText = sBodyText + "<div><img src=""" & sBorderImage & """" & "class=""center""" & "alt=""""" & " /></div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "</tr>" & vbNewLine

            sBodyText = sBodyText + "<tr>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            sBodyText = sBodyText + "<div class=""textLabel"">Date:</div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            ' CStr of a Date with no time part gives the current culture's short date only, so the
            ' printed format follows the machine's regional settings.
            sBodyText = sBodyText + "<div>" & CStr(Today) & "</div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "</tr>" & vbNewLine

            sBodyText = sBodyText + "<tr>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            sBodyText = sBodyText + "<div class=""textLabel"">Units:</div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            ' Only the two unit constants are matched. Any other value of iUnits leaves the value
            ' cell empty, but the row is still emitted.
            Select Case udtGlobal.iUnits
                Case modConstants.unInch
                    sBodyText = sBodyText + "<div class=""textData"">Inches</div>" & vbNewLine
                Case modConstants.unCM
                    sBodyText = sBodyText + "<div class=""textData"">Centimeters</div>" & vbNewLine
            End Select
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "</tr>" & vbNewLine

            'spacer row
            sBodyText = sBodyText + "<tr>" & vbNewLine
            ' Non-breaking space keeps the spacer cell from collapsing, so the row still takes up
            ' a line of height.
            sBodyText = sBodyText + "<td>" & "&nbsp;"
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "</tr>" & vbNewLine

            sBodyText = sBodyText + "<tr>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            sBodyText = sBodyText + "<div class=""textLabel"">Pet Name:</b></div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            ' The pet name is placed into the cell exactly as stored in udtMeas, with no
            ' formatting or conversion.
            sBodyText = sBodyText + "<div class=""textData"">" & udtMeas.PetName & "</div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "</tr>" & vbNewLine

            sBodyText = sBodyText + "<tr>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            sBodyText = sBodyText + "<div class=""textLabel"">Pet Gender:</b></div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            ' Gender 0 prints Male and 1 prints Female. Any other value gives an empty value cell.
            Select Case udtMeas.Gender
                Case 0
                    sBodyText = sBodyText + "<div class=""textData"">Male</div>" & vbNewLine
                Case 1
                    sBodyText = sBodyText + "<div class=""textData"">Female</div>" & vbNewLine
            End Select
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "</tr>" & vbNewLine

            sBodyText = sBodyText + "<tr>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            sBodyText = sBodyText + "<div class=""textLabel"">Style Name:</b></div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            sBodyText = sBodyText + "<div class=""textData"">" & udtStyle.StyleName & "</div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "</tr>" & vbNewLine

            ' Divider that separates the pet and style identity rows from the measurement rows
            ' that follow.
            sBodyText = sBodyText + "<tr>" & vbNewLine
            sBodyText = sBodyText + "<td colspan=""2"">" & vbNewLine
            sBodyText = sBodyText + "<div><img src=""" & sBorderImage & """" & "class=""center""" & "alt=""""" & " /></div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "</tr>" & vbNewLine

            'if dome style
            If udtStyle.StyleType = 3 Then
                'should only update those measures available
                If cmbHeight.Enabled = True Then
                    ' For dome styles (StyleType 3), each measurement row is written only when its
                    ' matching control is enabled. Disabled measures are omitted entirely rather
                    ' than shown as zero.
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Height:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    ' Each value is the stored setting multiplied by udtGlobal.dUnits and then
                    ' converted with CInt, which rounds half to even. For example, Height 12.6
                    ' with dUnits 2 gives 25.2 and prints 25, while a product of 10.5 prints 10
                    ' and 11.5 prints 12.
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.Height * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If
                If cmbDepth.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Depth:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.Depth * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If

                ' Dome styles print this value under the Circumference label. The bag branch reads
                ' the same udtSetting.Circum field but labels it Bag Diameter.
                If cmbCircum.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Circumference:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.Circum * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If
            End If

            'if coat
            If udtStyle.StyleType = 1 Then
                ' For coat styles (StyleType 1), the six body measurement rows come from udtMeas
                ' and are written unconditionally. The finished-size rows further down come from
                ' udtSetting and depend on the enabled controls.
                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textLabel"">Body Length:</b></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                ' Same scaling as the other rows: body length times dUnits, rounded by CInt. For
                ' example, 18.4 with dUnits 1 prints 18.
                sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtMeas.BodyLength * udtGlobal.dUnits)) & "</div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine

                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textLabel"">Body Circumference:</b></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtMeas.BodyCir * udtGlobal.dUnits)) & "</div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine

                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textLabel"">Neck Circumference:</b></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtMeas.NeckCir * udtGlobal.dUnits)) & "</div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine

                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textLabel"">Front Leg Circumference:</b></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtMeas.FLegCir * udtGlobal.dUnits)) & "</div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine

                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textLabel"">Back Leg Circumference:</b></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtMeas.BLegCir * udtGlobal.dUnits)) & "</div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine

                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textLabel"">Front Leg Span:</b></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                ' The Front Leg Span row reads udtMeas.LegSpan.
                sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtMeas.LegSpan * udtGlobal.dUnits)) & "</div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine

                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td colspan=""2"">" & vbNewLine
                ' Divider between the pet's body measurements and the finished garment sizes. It
                ' is only emitted inside the coat branch.
                sBodyText = sBodyText + "<div><img src=""" & sBorderImage & """" & "class=""center""" & "alt=""""" & " /></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine

                ' The finished-size rows for coats each depend on their own control being enabled,
                ' so any subset of Length, Width, Height, Collar/Cuff Width and Leg Length can
                ' appear.
                If cmbLength.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Finished Length:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.Length * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If

                If cmbWidth.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Finished Width:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.Width * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If

                ' This Height row repeats the dome branch's logic under the coat branch. At most
                ' one of the two runs, because StyleType can match only one value.
                If cmbHeight.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Height:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.Height * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If
                If cmbCollarWidth.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Collar/Cuff Width:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.CollarWidth * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If
                If cmbLegLength.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Leg Length:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.LegLength * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If
            End If

            ' StyleType 2 reuses the same udtSetting fields as the other branches but labels them
            ' as bag dimensions, and again prints only the measures whose controls are enabled.
            If udtStyle.StyleType = 2 Then
                If cmbLength.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Finished Length:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.Length * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If
                If cmbWidth.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Bag Width:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.Width * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If
                If cmbHeight.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Bag Height:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.Height * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If
                If cmbDepth.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Bag Depth:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.Depth * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If
                If cmbCircum.Enabled = True Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Bag Diameter:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.Circum * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If
                ' Extra webbing rows are added only when the style name equals Backpack. Other
                ' type 2 styles get just the bag dimension rows.
                If (udtStyle.StyleName = "Backpack") Then
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Over Straps - Cut 2 Webbing:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    ' Over straps use a third of the body circumference. For example, BodyCir 30
                    ' with dUnits 1 gives 10.
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtMeas.BodyCir / 3 * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Under Strap - Cut 1 Webbing:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    ' Dividing by 1 leaves the full body circumference. For example, BodyCir 30
                    ' with dUnits 1 prints 30.
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtMeas.BodyCir / 1 * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                    sBodyText = sBodyText + "<tr>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    sBodyText = sBodyText + "<div class=""textLabel"">Front Strap - Cut 1 Webbing:</b></div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "<td>" & vbNewLine
                    ' The front strap is half the body length. For example, BodyLength 24 with
                    ' dUnits 1 prints 12.
                    sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtMeas.BodyLength / 2 * udtGlobal.dUnits)) & "</div>" & vbNewLine
                    sBodyText = sBodyText + "</td>" & vbNewLine
                    sBodyText = sBodyText + "</tr>" & vbNewLine
                End If
            End If

            ' The seam allowance row is written for every style type, including types that match
            ' none of the branches above.
            sBodyText = sBodyText + "<tr>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            sBodyText = sBodyText + "<div class=""textLabel"">Seam Allowance:</b></div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "<td>" & vbNewLine
            ' Unlike the other rows, this value is rounded to udtGlobal.RoundUnits decimal places
            ' instead of to a whole number, because seam allowances are small. Math.Round defaults
            ' to half-to-even, so 0.625 rounded to 2 places prints 0.62.
            sBodyText = sBodyText + "<div class=""textData"">" & CStr(Math.Round(udtSetting.SeamAll * udtGlobal.dUnits, udtGlobal.RoundUnits)) & "</div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "</tr>" & vbNewLine

            ' The pocket block is skipped both when no pocket name is set and when the name is the
            ' literal No Pocket. Both comparisons are evaluated, since And does not short-circuit.
            If udtStyle.PocketName <> "" And udtStyle.PocketName <> "No Pocket" Then
                'spacer row
                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td colspan=""2"">" & vbNewLine
                sBodyText = sBodyText + "<div><img src=""" & sBorderImage & """" & "class=""center""" & "alt=""""" & " /></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine

                gsPieceName = "Pocket Style: " & vbTab & vbTab & vbTab
                ' After this assignment, the global gsPieceName holds the pocket name when the
                ' method returns.
                gsPieceName = udtStyle.PocketName
                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textLabel"">Pocket Style:</b></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textData"">" & udtStyle.PocketName & "</div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine

                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textLabel"">Pocket Height:</b></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                ' Pocket height and width are scaled by dUnits and rounded with CInt, the same way
                ' as the body rows.
                sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.PocketHeight * udtGlobal.dUnits)) & "</div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine

                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textLabel"">Pocket Width:</b></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<div class=""textData"">" & CStr(CInt(udtSetting.PocketWidth * udtGlobal.dUnits)) & "</div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine
            End If

            'check to see if a user style picture is present
            'If so - display it
            gsStylePic = gsSystemPath & "\Contents\HTML\Images\sketch.png"
            ' The sketch image is included only when the file exists and giFormFlag is not 1. It
            ' is loaded first so its pixel size can set the img width and height.
            If IO.File.Exists(gsStylePic) And giFormFlag <> 1 Then
                'load picture
                Dim bmpImage1 As Bitmap = LoadImageFile(gsStylePic)    'style picture

                ' Divider placed above the sketch picture, only when the picture itself is shown.
                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td colspan=""2"">" & vbNewLine
                sBodyText = sBodyText + "<div><img src=""" & sBorderImage & """" & "class=""center""" & "alt=""""" & " /></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine

                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<br />"
                ' The src is the full local file path, not a relative one. The displayed size is
                ' the pixel size divided by 1.12; for example, a 560 by 420 image is shown at 500
                ' by 375. CStr can give decimals for sizes that do not divide evenly, such as 600
                ' giving 535.714285714286.
                sBodyText = sBodyText + "<div><img src=""" & gsStylePic & """" & "alt=""brivomex.com""" & " width=""" & CStr(bmpImage1.Width / 1.12) & """" & " height=""" & CStr(bmpImage1.Height / 1.12) & """ /></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine
            End If

            'check to see if a pet picture is present
            'If so - display it
            Dim FILE_NAME1 As String = gsSystemPath & "\Charts\Photos\" & udtMeas.Photo

            ' When udtMeas.Photo is empty, the path names the Photos folder itself, and
            ' File.Exists returns False for a folder, so no photo row is written.
            If IO.File.Exists(FILE_NAME1) Then
                'load picture
                Dim bmpImage As Bitmap = LoadImageFile(FILE_NAME1)    'pet picture

                sBodyText = sBodyText + "<tr>" & vbNewLine
                sBodyText = sBodyText + "<td>" & vbNewLine
                sBodyText = sBodyText + "<br />"
                ' The pet photo uses the same 1.12 reduction and full local path as the sketch
                ' above, so both pictures are scaled alike.
                sBodyText = sBodyText + "<div><img src=""" & FILE_NAME1 & """" & "alt=""brivomex.com""" & " width=""" & CStr(bmpImage.Width / 1.12) & """" & " height=""" & CStr(bmpImage.Height / 1.12) & """ /></div>" & vbNewLine
                sBodyText = sBodyText + "</td>" & vbNewLine
                sBodyText = sBodyText + "</tr>" & vbNewLine
            End If

            ' The footer divider switches to the gray image. Any divider added after this point
            ' would also be gray.
            sBorderImage = "images/grdGray.png"
            sBodyText = sBodyText + "<table>" & vbNewLine
            sBodyText = sBodyText + "<tr>" & vbNewLine
            ' The footer cell centers its contents with align=center.
            sBodyText = sBodyText + "<td align=""center"">" & vbNewLine
            sBodyText = sBodyText + "<div><img src=""" & sBorderImage & """" & "class=""center""" & "alt=""""" & " /></div>" & vbNewLine
            sBodyText = sBodyText + "<div class=""textFooter"">Copyright: 1995-Present BrivoMex Software, Inc.</div>" & vbNewLine
            sBodyText = sBodyText + "</td>" & vbNewLine
            sBodyText = sBodyText + "</tr>" & vbNewLine
            sBodyText = sBodyText + "</table>" & vbNewLine
            sBodyText = sBodyText + "</body>" & vbNewLine
            sBodyText = sBodyText + "</html>" & vbNewLine

            ' Passing False for append makes StreamWriter replace any earlier Summary.htm instead
            ' of adding to it. The Using block closes and flushes the file even if WriteLine
            ' fails.
            Using sw As New System.IO.StreamWriter(gsSystemPath & "\Contents\HTML\Summary.htm", False)
                Dim ln As String = sBodyText
                ' The whole page is written in a single call. WriteLine adds one extra line break
                ' after the closing html tag.
                sw.WriteLine(ln)
            End Using

        Catch ex As Exception
            ' If any step fails, including a missing Contents\HTML folder or an unreadable image,
            ' the error is reported through GeneralError with this method's name. The summary file
            ' is then not written, or keeps its earlier content.
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(st, ex)
        End Try
    End Sub
End Module
