' Builds an HTML report of one pet's body measurements and writes it to the file named by
' gsMeasChartHTML. PrintMeasurementsHTML is the entry point. It clears the module buffer
' sBodyText, then appends the page head, a table of labelled rows taken from udtMeas, an optional
' photo table, and a footer, before saving the buffer. The photo table is filled by LoadMeasPics,
' which calls PlaceImageBelow. Both helpers only append rows, so they depend on
' PrintMeasurementsHTML having opened a table first and closing it afterwards. sBorderImage is
' shared module state that each banner row sets just before it is used.
Imports System.IO
Imports System.Reflection

Module modMeasuresHTML

    ''' <summary>
    ''' Accumulates the whole page. Every routine here appends to it, and PrintMeasurementsHTML
    ''' clears it first so that a new report never carries text from an earlier one.
    ''' </summary>
    Dim sBodyText As String = ""
    ''' <summary>
    ''' Holds the divider image for the next banner row. It is reassigned before every use, so its
    ''' value means nothing between sections.
    ''' </summary>
    Dim sBorderImage As String = ""

    ''' <summary>
    ''' Reads the current udtMeas record and the global unit settings. When gsMeasChartHTML is empty
    ''' nothing is written to disk, although sBodyText still holds the finished page.
    ''' </summary>
    Friend Sub PrintMeasurementsHTML()

        sBodyText = ""

        sBodyText += "<!doctype html>" & vbNewLine
        sBodyText += "<html>" & vbNewLine
        sBodyText += "<head>" & vbNewLine
        sBodyText += "<title>Body Measurements: " & udtMeas.PetName & "</title>" & vbNewLine
        sBodyText += "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & ">" & vbNewLine
        sBodyText += "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbNewLine
        ' The stylesheet link and the banner images use relative paths. These resolve against the
        ' folder of the output file, so clients.css and the images folder must sit beside
        ' gsMeasChartHTML.
        sBodyText += "<link href=clients.css rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & ">" & vbNewLine
        sBodyText += "</head>" & vbNewLine
        sBodyText += "<body>" & vbNewLine

        sBorderImage = "images/grdBlueLg.png"

        sBodyText += "<table>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td  class=" & Chr(34) & "textHeader" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText += "<div>Body Measurements: " & udtMeas.PetName & "</div>" & vbNewLine
        sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "" & "class=" & Chr(34) & "center" & Chr(34) & "" & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Program:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">ObveBex</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        ' The date row is emitted only when a date string is present. An empty DateEntered simply
        ' drops the row.
        If udtMeas.DateEntered <> "" Then
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Date Saved:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">" & udtMeas.DateEntered & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
        End If
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Units:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        ' If iUnits matches neither constant, the data cell is left empty but the Units row is
        ' still written.
        Select Case udtGlobal.iUnits
            Case modConstants.unInch      'inches
                sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">Inches</div>" & vbNewLine
            Case modConstants.unCM      'centimeters
                sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">Centimeters</div>" & vbNewLine
        End Select
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        sBorderImage = "images/grdGreenLg.png"
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "" & "class=" & Chr(34) & "center" & Chr(34) & "" & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Body Length:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        ' Each stored length is multiplied by dUnits and rounded by CInt, which uses banker's
        ' rounding. For example, BodyLength 12 with dUnits 2.5 gives 30, and a product of 12.5
        ' shows as 12 rather than 13. The four rows below follow the same rule.
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">" & CInt(udtMeas.BodyLength * udtGlobal.dUnits) & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Body Circumference:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">" & CInt(udtMeas.BodyCir * udtGlobal.dUnits) & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Neck Circumference:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">" & CInt(udtMeas.NeckCir * udtGlobal.dUnits) & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Front Leg Circumference:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">" & CInt(udtMeas.FLegCir * udtGlobal.dUnits) & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Back Leg Circumference:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">" & CInt(udtMeas.BLegCir * udtGlobal.dUnits) & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Front Leg Span:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">" & CInt(udtMeas.LegSpan * udtGlobal.dUnits) & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Weight:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        ' Weight is written exactly as stored, with no dUnits scaling or rounding, unlike the
        ' length rows above.
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">" & udtMeas.Weight & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        ' The label and the note text share a single cell. An empty Notes value omits the row
        ' entirely.
        If udtMeas.Notes <> "" Then
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">" & "Notes: " & udtMeas.Notes & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
        End If

        sBodyText += "</table>" & vbNewLine

        ' The photo section is added only when a filename is set. LoadMeasPics appends its rows
        ' inside this separate table, which is closed here afterwards.
        If udtMeas.Photo <> "" Then
            sBodyText += "<table>" & vbNewLine
            LoadMeasPics()
            sBodyText += "</table>" & vbNewLine
        End If

        sBorderImage = "images/grdGrayLg.png"
        sBodyText += "<table>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "" & "class=" & Chr(34) & "center" & Chr(34) & "" & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textFooter" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Copyright: 1995-Present Northwind Sample Labs Ltd.</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        sBodyText += "</table>" & vbNewLine

        sBodyText += "</body>" & vbNewLine
        sBodyText += "</html>" & vbNewLine

        ' False means any existing file is overwritten rather than appended to. StreamWriter
        ' writes UTF-8 by default, which agrees with the charset declared in the meta tag.
        If gsMeasChartHTML <> "" Then
            Using writer As StreamWriter = New StreamWriter(gsMeasChartHTML, False)
                writer.WriteLine(sBodyText)
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Appends a header row with the pet name, then the photo row. Any exception is reported
    ''' through GeneralErrorNoDialog with this method's name instead of propagating, so the rest of
    ''' the report is still produced and saved.
    ''' </summary>
    Private Sub LoadMeasPics()   'Used for photos.
        Try
            Dim sFilename As String = ""

            sBorderImage = "images/grdBlueLg.png"
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">" & udtMeas.PetName & " Photo</div>" & vbNewLine
            sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "" & "class=" & Chr(34) & "center" & Chr(34) & "" & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine

            'photo:
            sFilename = gsSystemPath & "\Charts\Photos\" & udtMeas.Photo

            If File.Exists(sFilename) = True Then
                PlaceImageBelow(sFilename)
            End If

        Catch excep As Exception
            ' The method name is taken by reflection so the error report identifies where the
            ' failure happened.
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, excep)
        End Try

    End Sub

    ''' <summary>
    ''' Appends one centred image row, scaled so that wide images display 700 pixels wide.
    ''' </summary>
    Private Sub PlaceImageBelow(sImageName As String)
        Dim gDivider As Double = 1.0

        ' Existence is checked again here, so a missing path appends nothing instead of failing in
        ' LoadImageFile.
        If File.Exists(sImageName) = True Then
            Dim image As Bitmap = LoadImageFile(sImageName)

            If image.Width > 700 Then
                ' The divider works out to width divided by 700. For example, a 1400x1050 image
                ' gives (700/700)+1 = 2 and is shown at 700x525. Images 700 pixels wide or
                ' narrower keep a divider of 1 and their natural size.
                gDivider = ((image.Width - 700) / 700) + 1
            End If

            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td align=" & Chr(34) & "center" & Chr(34) & ">" & vbNewLine
            ' The src attribute is the full file-system path, unlike the relative banner images.
            ' Width and height are rounded with CInt after the divider is applied, so the aspect
            ' ratio is kept to within a pixel.
            sBodyText += "<div><img src=" & Chr(34) & sImageName & Chr(34) & "" & "class=" & Chr(34) & "center" & Chr(34) & "" & "alt=" & Chr(34) & Chr(34) & "" & " width=" & Chr(34) & CInt(image.Width / gDivider) & Chr(34) & "" & " height=" & Chr(34) & CInt(image.Height / gDivider) & Chr(34) & "" & " /></div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
        End If
    End Sub

End Module
