' Builds an HTML guide sheet for the current style and writes it to GuideSheet.htm under the
' system path. The module-level buffer sBodyText collects all the markup. GenerateGuideSheetHTML
' empties the buffer, writes the header and settings rows, then calls LoadStylePics. It then hands
' off to one style routine picked by accessory type and style name, adds pocket and flap sections,
' and writes the footer. The image and dispatch helpers only append to the buffer, so they give a
' full page only when called from GenerateGuideSheetHTML, after it has reset sBodyText.
Imports System.IO

Module modGuideSheets
    ''' <summary>
    ''' Shared output buffer: every routine in the module appends to it, and the style routines take
    ''' it as an argument.
    ''' </summary>
    Private sBodyText As String = ""
    Friend Sub GenerateGuideSheetHTML()
        ' The buffer must be reset here; otherwise the text from an earlier call would stay at the
        ' front of the new page.
        sBodyText = ""
        sBodyText &= "<!doctype html>" & vbNewLine
        sBodyText &= "<html>" & vbNewLine
        sBodyText &= "<head>" & vbNewLine
        sBodyText &= "<title>Guide Sheet</title>" & vbNewLine
        sBodyText &= "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >"
        sBodyText &= "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbNewLine
        sBodyText &= "<link href=""guidesheet.css"" rel=""stylesheet"" style type=""text/css"" />" & vbNewLine
        sBodyText &= "</head>" & vbNewLine
        sBodyText &= "<body>" & vbNewLine
        sBodyText &= "<table>" & vbNewLine
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td colspan=""2"">" & vbNewLine
        sBodyText &= "<div class=""textHeader"">Guide Sheet: " & udtStyle.StyleName & "</div>" & vbNewLine
        sBodyText &= "<div><img src=""images/grdBlueLg.png"" class=""center"" alt=""" & Chr(34) & " /></div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td colspan=""1"">" & vbNewLine
        sBodyText &= "<p class=""textLabel"">Units:  </p>" & vbNewLine
        sBodyText &= "<p class=""textLabel"">Seam Allowance:  </p>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "<td colspan=""2"">" & vbNewLine
        sBodyText &= "<p class=""textData"">" & udtGlobal.sUnits & "</p>" & vbNewLine
        ' The seam allowance is multiplied by dUnits and rounded to RoundUnits decimal places. For
        ' example, SeamAll 0.5, dUnits 2.54 and RoundUnits 2 give 1.27, followed by the
        ' lower-cased unit name.
        sBodyText &= "<p class=""textData"">" & Math.Round((udtSetting.SeamAll * udtGlobal.dUnits), udtGlobal.RoundUnits) & " " & udtGlobal.sUnits.ToLower & "</p>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine
        ' The description rows are added only when the style has a non-empty description.
        ' Otherwise the table goes straight on to the style picture.
        If udtStyle.Desc <> "" Then
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""3"">" & vbNewLine
            sBodyText &= "<p class=""textLabel"">Description:  </p>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
            sBodyText &= "<td colspan=""2"">" & vbNewLine
            sBodyText &= "<p class=""textData"">" & udtStyle.Desc & "</p>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
        End If
        ' Appends the style image rows while the first table is still open, so they sit inside it
        ' before it is closed on the next line.
        LoadStylePics()
        sBodyText &= "</table>" & vbNewLine
        sBodyText &= "<table>" & vbNewLine

        ' Accessory type 1 goes to clothing, 2 to accessories and 3 to hats. Any other value adds
        ' no style-specific section, but the pocket and footer still follow.
        Select Case giAccessoryType
            Case 2 : GuideSheetsAccessories()
            Case 1 : GuideSheetsClothing()
            Case 3 : GuideSheetsHats()
        End Select
        ' Pocket instructions are skipped when the pocket name is empty or "No Pocket". Flap
        ' instructions are only reached inside this branch, so a flap without a pocket adds
        ' nothing.
        If udtStyle.PocketName <> "" And udtStyle.PocketName <> "No Pocket" Then
            PocketGuideSheet(sBodyText)
            If udtStyle.Flap Then FlapGuideSheet(sBodyText)
        End If
        sBodyText &= "</table>" & vbNewLine
        sBodyText &= "<table>" & vbNewLine
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div><img src=""images/grdGrayLg.png"" class=""center"" alt=""" & Chr(34) & " /></div>" & vbNewLine
        sBodyText &= "<div class=""textFooter"">Copyright: 1995-Present Bramble Lane Patterns, LLC.  All rights reserved.</div>" & vbNewLine
        sBodyText &= "<div class=""textFooter"">No part of this document may be reproduced or distributed in any form or format without the express written consent of</div>" & vbNewLine
        sBodyText &= "<div class=""textFooter"">Bramble Lane Patterns, LLC.</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine
        sBodyText &= "</table>" & vbNewLine

        sBodyText &= "</body>" & vbNewLine
        sBodyText &= "</html>" & vbNewLine
        ' The output path is fixed under gsSystemPath.
        Dim sFileName As String = gsSystemPath & "\Contents\HTML\GuideSheet.htm"
        ' Passing False overwrites any existing guide sheet instead of appending to it.
        Dim writer As New StreamWriter(sFileName, False)
        Try
            writer.WriteLine(sBodyText)
        Finally
            ' Disposing in Finally closes the file even if the write throws. The exception still
            ' reaches the caller.
            writer.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Adds a green divider and a "Style Image" label row every time, then adds the picture row
    ''' only if Style_Pic.png exists.
    ''' </summary>
    Friend Sub LoadStylePics()
        Dim sFileName As String = ""
        Dim oBitMap As System.Drawing.Bitmap
        sFileName = gsSystemPath & "\Contents\HTML\Images\Style_Pic.png"
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td colspan=""2"">" & vbNewLine
        sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png"" class=""center"" alt=""" & Chr(34) & " /></div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td colspan=""2"">" & vbNewLine
        sBodyText &= "<p class=""textLabel"">Style Image</p>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine
        If File.Exists(sFileName) Then
            oBitMap = LoadImageFile(sFileName)
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td align=""center"" colspan=""1"">" & vbNewLine
            ' The bitmap is loaded only to read its pixel size for the width and height
            ' attributes. It is disposed right after so the file handle is released. The src is
            ' the full file path built above.
            sBodyText = sBodyText & "<div><img src=""" & sFileName & """" & " width=""" & oBitMap.Width & """" & " height=""" & oBitMap.Height & """" & " /></div>" & vbNewLine
            oBitMap.Dispose()
            sBodyText &= "</td>" & vbNewLine
        End If
        sBodyText &= "</tr>" & vbNewLine
    End Sub
    ''' <summary>
    ''' Adds a three-column divider row and an image row for the given file, sized to the image's
    ''' pixel dimensions. If the file does not exist, nothing is appended.
    ''' </summary>
    Friend Sub PlaceImageBelow(ByVal sImageName As String)
        Dim oBitMap As System.Drawing.Bitmap
        If File.Exists(sImageName) Then
            oBitMap = LoadImageFile(sImageName)
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""3"">" & vbNewLine
            sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png"" class=""center"" alt=""" & Chr(34) & " /></div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""3"">" & vbNewLine
            ' Width and height come from the loaded bitmap, so the image is shown at its native
            ' pixel size.
            sBodyText = sBodyText & "<div><img src=""" & sImageName & """" & " class=""center"" alt=""" & Chr(34) & " width=""" & oBitMap.Width & """" & " height=""" & oBitMap.Height & """" & " /></div>" & vbNewLine
            oBitMap.Dispose()
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
        End If
    End Sub
    ''' <summary>
    ''' Sends clothing styles to their guide routine by exact style name. A name with no matching
    ''' case adds nothing to the buffer.
    ''' </summary>
    Private Sub GuideSheetsClothing()
        Select Case udtStyle.StyleName
            Case "Test Garment" : GuideSheetTestGarment(sBodyText)
            Case "Shirt" : GuideSheetShirt(sBodyText)
            Case "Tee Shirt" : GuideSheetTeeShirt(sBodyText)
            Case "Dress" : GuideSheetDress(sBodyText)
            Case "Gathered Skirt" : GuideSheetGatheredSkirt(sBodyText)
            Case "Vest" : GuideSheetVest(sBodyText)
            Case "Pajamas" : GuideSheetPajamas(sBodyText)
            Case "Rain Coat" : GuideSheetRaincoat(sBodyText)
            Case "Sweater" : GuideSheetSweater(sBodyText)
            Case "Winter Coat" : GuideSheetWinterCoat(sBodyText)
            Case "Union Suit" : GuideSheetUnionSuit(sBodyText)
            Case "Tuxedo" : GuideSheetTuxedo(sBodyText)
            Case "Cape" : GuideSheetCape(sBodyText)
            Case "Sundress" : GuideSheetSundress(sBodyText)
            Case "Pants" : GuideSheetPants(sBodyText)
            Case "Paw Protectors" : GuideSheetPawProtectors(sBodyText)
            Case "Evening Coat" : GuideSheetEveningCoat(sBodyText)
            Case "Sailor Dress" : GuideSheetSailorDress(sBodyText)
            Case "Evening Gown" : GuideSheetEveningGown(sBodyText)
            Case "Party Dress" : GuideSheetPartyDress(sBodyText)
            Case "Pleated Skirt" : GuideSheetPleatedSkirt(sBodyText)
            Case "Cycle Jacket" : GuideSheetCycleJacket(sBodyText)
            Case "Bow Tie" : GuideSheetBowTie(sBodyText)
            Case "Cummerbund"
            Case "Hoodie" : GuideSheetHoodie(sBodyText)
            Case "Ruffled Collar" : GuideSheetRuffleCollar(sBodyText)
            ' "Jester Collar" is served by the pointed ruffle collar routine, not by a routine
            ' with its own name.
            Case "Jester Collar" : GuideSheetPointedRuffleCollar(sBodyText)
            Case "Layered Cape" : GuideSheetLayeredCape(sBodyText)
            Case "Petal Cape"
        End Select
    End Sub
    ''' <summary>
    ''' Sends accessory styles to their guide routine by style name. Unmatched names add nothing.
    ''' </summary>
    Friend Sub GuideSheetsAccessories()
        Select Case udtStyle.StyleName
            Case "Open Tote" : GuideSheetOpenTote(sBodyText)
            Case "Peek-a-Boo Tote" : GuideSheetPeekABooTote(sBodyText)
            Case "Travel Bed" : GuideSheetTravelBed(sBodyText)
            Case "Travel Carrier" : GuideSheetTravelCarrier(sBodyText)
            Case "Bicycle Carrier" : GuideSheetBicycleCarrier(sBodyText)
            Case "Hands-free Carrier" : GuideSheetHandsFreeCarrier(sBodyText)
            Case "Backpack" : GuideSheetBackpackHarness(sBodyText)
            Case "Treat or Toy Bag" : GuideSheetTreatBag(sBodyText)
            ' Both placemat styles share one routine.
            Case "Dog Placemat", "Cat Placemat" : GuideSheetPlacemats(sBodyText)
            Case "House" : GuideSheetPetHouse(sBodyText)
            Case "Sofa Bed" : GuideSheetSofaBed(sBodyText)
            Case "Harness" : GuideSheetHarness(sBodyText)
        End Select
    End Sub
    ''' <summary>
    ''' Sends hat styles to their guide routine by style name. Unmatched names add nothing.
    ''' </summary>
    Friend Sub GuideSheetsHats()
        Select Case udtStyle.StyleName
            Case "Sun Hat" : GuideSheetSunHat(sBodyText)
            Case "Beret" : GuideSheetBeret(sBodyText)
            Case "Baseball Hat" : GuideSheetBaseballHat(sBodyText)
            Case "Newsboy Cap" : GuideSheetNewsboyCap(sBodyText)
            Case "Ski Hat" : GuideSheetSkiHat(sBodyText)
            Case "Fedora" : GuideSheetFedora(sBodyText)
            Case "Chefs Hat" : GuideSheetChefsHat(sBodyText)
            Case "Sailor Cap" : GuideSheetSailorCap(sBodyText)
            Case "Darted Beret" : GuideSheetDartedBeret(sBodyText)
            Case "Rain Hat" : GuideSheetRainHat(sBodyText)
        End Select
    End Sub
End Module
