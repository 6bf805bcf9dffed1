''' <summary>
''' Builds the pocket and pocket-flap steps of a sewing guide sheet as HTML table rows and appends
''' them to a caller-owned string passed ByRef, handing a drawing path to PlaceImageBelow after each
''' section. PocketGuideSheet and FlapGuideSheet map udtStyle.PocketName onto module-level Boolean
''' flags, then call private section writers that read the same flags to choose type-specific
''' instruction blocks. InsetPocketGuideSheet, WeltPocketGuideSheet and ZipPouchPocketGuideSheet
''' each write one fixed section and ignore the flags. Because the flags persist at module level,
''' FlapGuideSheet's test of bLinedPocket sees whatever the latest PocketGuideSheet call left, so
''' the pocket step should run first for the current style. Every section uses the same row pattern:
''' divider image, title, optional intro, then one body cell spanning three columns.
''' </summary>
Module modGuideSheetsPockets

    ''' <summary>
    ''' Shared by every section writer; each one assigns it just before writing its title row, so
    ''' its value only matters within that writer.
    ''' </summary>
    Dim sStepTitle As String
    ''' <summary>
    ''' Full file path of the drawing passed to PlaceImageBelow; rebuilt from sImagePath right
    ''' before each call.
    ''' </summary>
    Dim sImageName As String = ""
    ''' <summary>
    ''' Folder of the pocket drawings, built from gsSystemPath by each writer. Every writer uses the
    ''' same folder.
    ''' </summary>
    Dim sImagePath As String = ""

    ''' <summary>
    ''' Section selectors. PocketGuideSheet sets bFlatPocket and bLinedPocket, and FlapGuideSheet
    ''' sets bFlatFlap and bLinedFlap. One pocket name can turn on several sections: Hoodie sets
    ''' both bFlatPocket and bLinedPocket. FlapGuideSheet also reads bLinedPocket to avoid writing
    ''' the lined section twice.
    ''' </summary>
    Dim bFlatPocket As Boolean = False
    Dim bFlatFlap As Boolean = False
    Dim bLinedPocket As Boolean = False
    Dim bLinedFlap As Boolean = False

    ''' <summary>
    ''' Pocket type flags. PocketGuideSheet sets at most one per call. FlatPocketGuideSheet reads
    ''' all of them except bBaseballPocket, which instead routes to BaseballPocketGuideSheet.
    ''' </summary>
    Dim bAccordionPocket As Boolean = False
    Dim bBandedPocket As Boolean = False
    Dim bBaseballPocket As Boolean = False
    Dim bBellowsPocket As Boolean = False
    Dim bBoxPocket As Boolean = False
    Dim bGatheredPocket As Boolean = False
    Dim bGussetPocket As Boolean = False
    Dim bHoodiePocket As Boolean = False
    Dim bPleatedPocket As Boolean = False
    Dim bTuckedPocket As Boolean = False
    Dim bZipPatchPocket As Boolean = False

    ''' <summary>
    ''' Flap type flags set by FlapGuideSheet and read only by FlatFlapGuideSheet to add the
    ''' matching pleat or tuck block ahead of the general flap steps.
    ''' </summary>
    Dim bBellowsFlap As Boolean = False
    Dim bPleatedFlap As Boolean = False
    Dim bTuckedFlap As Boolean = False

    ''' <summary>
    ''' Pocket entry point. It clears every flag, sets flags from the style's pocket name, then
    ''' calls up to three writers in a fixed order: flat, baseball, lined. For example, "Hoodie"
    ''' writes the flat section with its hoodie block and then the full lined section. "Cargo"
    ''' writes only the lined section. A name with no matching case appends nothing. sBodyText is
    ''' only ever added to, never replaced.
    ''' </summary>
    Friend Sub PocketGuideSheet(ByRef sBodyText As String)

        Dim iFound As Integer = 0

        'Set pocket types
        Dim sPocketName As String = udtStyle.PocketName

        ' The flags are module fields and keep their values between calls, so a True left by a
        ' previous style would add a section that does not belong to this one. Everything is
        ' cleared before the Select Case sets only what the current name needs.
        bAccordionPocket = False
        bBandedPocket = False
        bBaseballPocket = False
        bBellowsPocket = False
        bBoxPocket = False
        bGatheredPocket = False
        bGussetPocket = False
        bHoodiePocket = False
        bPleatedPocket = False
        bTuckedPocket = False
        bZipPatchPocket = False

        bFlatPocket = False
        bLinedPocket = False

        'set flap types
        bFlatFlap = False
        ' The flap flags are cleared here too, although FlapGuideSheet clears and sets them again
        ' itself and does not depend on this reset.
        bLinedFlap = False

        bBellowsFlap = False
        bPleatedFlap = False
        bTuckedFlap = False

        ' Each name is matched exactly against the listed strings. Only the flags named in the
        ' matching case become True; every other flag keeps the False set above.
        Select Case sPocketName

            ' Accordion and the other single-type cases below set bFlatPocket plus one type flag,
            ' so the flat section gets exactly one extra instruction block.
            Case "Accordion"

                bAccordionPocket = True

                bFlatPocket = True

            Case "Banded"

                bFlatPocket = True

                bBandedPocket = True

            ' Baseball sets both flags. FlatPocketGuideSheet then writes the generic section with
            ' no type block, because it has no baseball branch. BaseballPocketGuideSheet follows
            ' with its own section, and the result is two "Pockets" steps.
            Case "Baseball"

                bFlatPocket = True

                bBaseballPocket = True

            Case "Bellows"

                bFlatPocket = True

                bBellowsPocket = True

            Case "Box"

                bFlatPocket = True

                bBoxPocket = True

            Case "Gathered"

                bFlatPocket = True

                bGatheredPocket = True

            Case "Gusset"

                bFlatPocket = True

                bGussetPocket = True

            ' The only case that sets three flags. It produces the flat section with the hoodie
            ' block (which itself carries unlined and lined lists), followed by the complete
            ' LinedPocketGuideSheet section.
            Case "Hoodie"

                bHoodiePocket = True

                bLinedPocket = True

                bFlatPocket = True

            ' These names set no type flag, so the flat section contains only the intro and the
            ' general Attach Pockets steps.
            Case "Patch",
                "Chevron",
                "Jeans"

                bFlatPocket = True

            Case "Pleated"

                bFlatPocket = True

                bPleatedPocket = True

            Case "Tucked"

                bFlatPocket = True

                bTuckedPocket = True

            Case "Zip Patch"

                bFlatPocket = True

                bZipPatchPocket = True

            ' Lined-only names get no flat section. Apart from Cargo, all of them also appear in
            ' FlapGuideSheet's lined-flap list, and FlapGuideSheet then skips its own lined call
            ' because bLinedPocket is already True.
            Case "Cargo",
                "Angled",
                "Tulip",
                "Round",
                "Slant",
                "Scalloped",
                "Pointed",
                "Diamond",
                "Tab"

                bLinedPocket = True

            ' An unlisted name leaves all flags False, so none of the writers below runs and
            ' sBodyText is returned unchanged.
            Case Else


        End Select

        'Draw flat pocket if needed
        If bFlatPocket = True Then FlatPocketGuideSheet(sBodyText)
        ' The order of these calls fixes the order of sections in the HTML: flat first, then
        ' baseball, then lined. Each call appends to the same string.
        If bBaseballPocket = True Then BaseballPocketGuideSheet(sBodyText)
        ' Independent of the two checks above, so Hoodie reaches this call after the flat section
        ' has already been written.
        If bLinedPocket = True Then LinedPocketGuideSheet(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the flat (hemmed) pocket section. It has an intro row, then a body cell holding at
    ''' most one type-specific block chosen by the type flags, then the Attach Pockets list that
    ''' every flat pocket gets. The patch pockets drawing comes last.
    ''' </summary>
    Private Sub FlatPocketGuideSheet(ByRef sBodyText As String)

        'define step title
        sStepTitle = "Pockets"

        ' The trailing backslash lets a bare file name be appended below to form the drawing path.
        sImagePath = gsSystemPath & "\Drawings\GuideSheets\Pockets\"

        ' Divider row. The relative src points at the page's own images folder, unlike the
        ' drawings, which use the system path.
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png"" class=""center"" alt="""" /></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'print step title
        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' colspan 3 makes each row span the full width of the three-column table used by the guide
        ' sheet.
        sBodyText = sBodyText & "<td class=""textStep"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>" & sStepTitle & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' The intro row is written for every flat pocket, so its wording stays generic and
        ' mentions the patch pocket illustrations.
        sBodyText = sBodyText & "<td class=""textStepIntro"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "<div>The patch pocket is shown in most illustrations.  Instructions for completing all other pockets are the same except where noted.  <span class=""txt-dkred"">NOTE:</span> Some pockets are drafted with both rounded and square corners.  Choose to sew the rounded or square corners, as desired.</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'print draw of pocket flat


        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' This body cell stays open through all of the type blocks and the Attach Pockets list,
        ' and is closed only after them. Any new block must go before the closing tags.
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf

        'print draw of pocket instructions appropriate to type
        If bAccordionPocket = True Then

            ' The type blocks are tested one after another in a fixed order. Since
            ' PocketGuideSheet sets at most one type flag, at most one of them is written.
            sBodyText = sBodyText & "<div><span class=""textLabel"">Accordion Pocket</span></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Follow Hemmed Pocket Construction diagrams below.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Serge, overcast, or clean finish the top raw edge as desired.  With RIGHT sides together fold the top edge down along foldline. Stitch the top hem on both sides of the pocket. Trim the seam allowances for the top hem only and cut the upper corners diagonally.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Trim remaining seam allowances to 1/2 inch (1.25 cm), if wider.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Turn the top hem to the outside and press pulling the corners out.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Apply any desired embellishments.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together, fold left zigzag section at the circle marking and matching the triangle markings.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Stitch along the zigzag seam.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together, fold the right zigzag section at the circle marking and matching the rectangle markings.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Stitch along the zigzag seam.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>To hold their shape, edgestitch the fold of each pleat.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        ' Banded, Gathered and Tucked share the band-folding steps, but each is written out in
        ' full rather than shared, so a wording change must be made in each block.
        If bBandedPocket = True Then

            sBodyText = sBodyText & "<div><span class=""textLabel"">Banded Pocket</b></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Follow Hemmed Pocket Construction diagrams below.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With WRONG sides together, fold one long edge of pocket band along the seam line and press.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together, pin the raw edge of the pocket band to the top of the pocket and stitch.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Trim the seam allowances and press them toward the pocket band.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together fold the pocket band in half down over the seam allowances. Stitch around the pocket as shown. Trim the seam allowances for the top hem only and cut the upper corners diagonally.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Trim remaining seam allowances to 1/2 inch (1.25 cm), if wider.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Turn the pocket band to the outside pulling the corners out and press.  Slip stitch or top stitch in place.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Press the remaining seam allowances to the inside, mitreing square corners, if desired.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        If bGatheredPocket = True Then

            sBodyText = sBodyText & "<div><span class=""textLabel"">Gathered Pocket</b></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Apply interfacing to pocket, if desired.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Stitch two rows of basting stitches along the top seam line of the pocket.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With WRONG sides together, fold one long edge of pocket band along the seam line and press.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together, pin the raw edge of the pocket band to the top of the pocket.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Pull up the basting stitches gathering the pocket to fit the pocket band and stitch in place.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Trim the seam allowances and press them toward the pocket band.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together fold the pocket band in half down over the seam allowances. Stitch around the pocket as shown. Trim the seam allowances for the top hem only and cut the upper corners diagonally.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        ' The gusset band is stitched around three sides, so unlike the banded variants there is
        ' no top-hem trimming step here.
        If bGussetPocket = True Then

            sBodyText = sBodyText & "<div><span class=""textLabel"">Gusset Pocket</b></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Apply interfacing to pocket, if desired.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With WRONG sides together fold and press on long edge of pocket band along the seam line.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Stitch reinforcement stitches along the seam line 1 inch (2.5 cm) on each side of the bottom right and left corners.  Clip both corners diagonally to the stitching.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together, pin the pocket band to the pocket around the left, bottom, and right sides.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Stitch the band to the pocket pivoting at the left and right bottom corners.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Trim the seam allowance and edge stitch around the pocket, if desired.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        If bTuckedPocket = True Then

            sBodyText = sBodyText & "<div><span class=""textLabel"">Tucked Pocket</b></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Apply interfacing to pocket, if desired.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Fold and press pleat as desired.  The red line is the center of the pleat.  Pleat can be folded and pressed as box or inverted pleat.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With WRONG sides together, fold one long edge of pocket band along the seam line and press.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together, pin the raw edge of the pocket band to the top of the pocket.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Trim the seam allowances and press them toward the pocket band.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together fold the pocket band in half down over the seam allowances. Stitch around the pocket as shown. Trim the seam allowances for the top hem only and cut the upper corners diagonally.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        ' Writes only the pleat preparation. The hemming and attaching steps come from the general
        ' list that follows.
        If bBellowsPocket = True Then

            sBodyText = sBodyText & "<div><span class=""textLabel"">Bellows Pocket</b></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Apply interfacing to pocket, if desired.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Fold the pocket along the red center line of the pleat, RIGHT sides together, bringing the two black lines together and press the pleat such that the center line is matched to the two black lines.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Baste along the top and bottom of the pocket to hold the pleat in place.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        ' The window size in the note matches the one written by ZipPouchPocketGuideSheet. Both
        ' texts would need updating together.
        If bZipPatchPocket = True Then

            sBodyText = sBodyText & "<div><span class=""textLabel"">Zip Patch Pocket</b></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Apply interfacing to pocket, if desired.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together, pin the facing to the pocket over the marked rectangle.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Stitch around the marked rectangle with small reinforcement stitches.</li>" & vbCrLf
            sBodyText = sBodyText & "<li><span class=""txt-dkred"">NOTE:</span> The marked rectangle creates a 1/2 inch (1.25 cm) window opening for the zipper.  If a wider window opening is desired for a larger zipper, remark the rectangle accordingly.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Slash through all layers along the center of the rectangle to within 1/2 inch (1.25 cm) of each end and then diagonally into each corner.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Turn the facing through the opening to the WRONG side of the garment.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Press the pocket flat around the window opening pulling out the triangular ends to create square corners and pin the pocket section to hold it in place.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With the RIGHT side of the zipper against the WRONG side of the fabric, center the zipper inside the window opening and stitch around it as desired.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        If bBoxPocket = True Then

            sBodyText = sBodyText & "<div><span class=""textLabel"">Box Pocket</b></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Apply interfacing to pocket, if desired.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together, fold left corner section matching the circle markings.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Stitch along the corner seam.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together, fold the right section matching the rectangle markings.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Stitch along the corner seam.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        ' Writes two numbered lists, unlined then lined, so the reader can pick either.
        ' LinedPocketGuideSheet adds its full section afterwards for this type.
        If bHoodiePocket = True Then

            sBodyText = sBodyText & "<div><span class=""textLabel"">Hoodie Pocket</b></div>" & vbCrLf
            sBodyText = sBodyText & "<span class=""txt-dkred"">NOTE:</span>This pocket can be constructed lined or unlined." & vbCrLf
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf

            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>For an unlined pocket, turn under and clean finish the raw curved edges of the pocket openings.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Apply any desired embellishments.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Apply any desired seam finishes.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Press under the remaining seams, position the pocket on the garment, and top stitch in place.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf


            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>For a lined pocket, follow the Lined Pocket Construction diagrams below.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Apply interfacing to pocket, if desired.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>With RIGHT sides together, pin the pocket to the pocket facing.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Stitch around the pocket along the seam line leaving a small opening for turning.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Trim the seam allowances.  Clip any curves and cut any corners diagonally.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Turn the pocket right side out through the opening and press.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Slipstitch the opening closed.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Apply any desired embellishments.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Position pocket on the garment and top stitch in place.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        ' Pleated has the shortest block: just the pleat folding. All construction comes from the
        ' general list below.
        If bPleatedPocket = True Then

            sBodyText = sBodyText & "<div><span class=""textLabel"">Pleated Pocket</b></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Fold and press pleats as desired.  The red line is the center of each pleat.  Pleats can be folded and pressed as knife, box, or inverted pleats.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        ' Always written, whatever the type block was, so every flat pocket ends with the same
        ' hem-and-attach instructions.
        sBodyText = sBodyText & "<div><span class=""textLabel"">Attach Pockets</b></div>" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Follow Hemmed Pocket Construction diagrams below.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Apply interfacing to pocket, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Serge, overcast, or clean finish the top raw edge as desired.  With RIGHT sides together fold the top edge down along foldline. Stitch around the pocket as shown. Trim the seam allowances for the top hem only and cut the upper corners diagonally.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim remaining seam allowances to 1/2 inch (1.25 cm), if wider.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn the top hem to the outside pulling the corners out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the remaining seam allowances to the inside, mitreing square corners, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Apply any desired embellishments.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Position pocket onto garment and top stitch in place.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf

        ' Closes the body cell and row opened before the type blocks; the drawing is placed only
        ' after the row is complete.
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'Draw pocket specifics
        sImageName = sImagePath & "sewpatchpockets.png"
        ' PlaceImageBelow gets only the path, not sBodyText. The caller's string holds the text
        ' rows, and placing the drawing is left to that routine.
        PlaceImageBelow(sImageName)

    End Sub

    ''' <summary>
    ''' Writes the separate Baseball section. PocketGuideSheet calls it after FlatPocketGuideSheet
    ''' when the name is "Baseball". The gathered band and corner pleat steps are fixed text in one
    ''' list, so no type flags are consulted.
    ''' </summary>
    Private Sub BaseballPocketGuideSheet(ByRef sBodyText As String)
        'define step title
        sStepTitle = "Pockets"

        ' Rebuilt even though FlatPocketGuideSheet already set it, so this writer does not depend
        ' on which writer ran before it.
        sImagePath = gsSystemPath & "\Drawings\GuideSheets\Pockets\"

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png"" class=""center"" alt="""" /></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'print step title
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStep"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>" & sStepTitle & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepIntro"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' This intro leaves out the rounded-or-square-corners note that the flat section's intro
        ' carries.
        sBodyText = sBodyText & "<div>The patch pocket is shown in most illustrations.  Instructions for completing all other pockets are the same except where noted.</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'print draw of pocket flat

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf


        ' The label is fixed, since this writer only ever produces the baseball instructions.
        sBodyText = sBodyText & "<div><span class=""textLabel"">Baseball Pocket</b></div>" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Apply interfacing to pocket, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch two rows of basting stitches along the top seam line of the pocket.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With WRONG sides together, fold one long edge of pocket band along the seam line and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the raw edge of the pocket band to the top of the pocket.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pull up the basting stitches gathering the pocket to fit the pocket band and stitch in place.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and press them toward the pocket band.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together fold the pocket band in half down over the seam allowances. Stitch around the pocket as shown. Trim the seam allowances for the top hem only and cut the upper corners diagonally.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Follow Hemmed Pocket Construction diagrams below.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim remaining seam allowances to 1/2 inch (1.25 cm), if wider.</li>" & vbCrLf
        ' The corner pleats come after the hem steps in this list, so the order of the items
        ' follows the sewing sequence.
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold lower the left corner of the pocket to match the marking circles and press along the fold to create a pleat.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Fold the resulting pleat to one side or press to create an inverted pleat and baste the pleat in place.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Repeat for the right corner of the pocket.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the remaining seam allowances to the inside.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Apply any desired embellishments.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Position pocket onto garment and top stitch in place.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf

        ' Closes the body cell before the drawing check below.
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'Draw pocket specifics
        If bFlatPocket = False Then


            ' Skipped when bFlatPocket is set, because FlatPocketGuideSheet has then already
            ' placed the same sewpatchpockets drawing for this pocket.
            sImageName = sImagePath & "sewpatchpockets.png"
            PlaceImageBelow(sImageName)

        End If


    End Sub

    ''' <summary>
    ''' Writes the generic lined pocket or flap section: a corners note, one fixed list and the
    ''' lined pockets drawing. It is called from PocketGuideSheet for lined pocket names and from
    ''' FlapGuideSheet for lined flap names when the pocket step did not already write it. The title
    ''' is "Pockets" on either path.
    ''' </summary>
    Private Sub LinedPocketGuideSheet(ByRef sBodyText As String)

        Dim bLined As Boolean = False
        Dim bLinedFacing As Boolean = False

        Dim bLinedFlap As Boolean = False

        'define step title
        sStepTitle = "Pockets"

        ' Same folder as the other writers; only the file name at the end of this writer changes.
        sImagePath = gsSystemPath & "\Drawings\GuideSheets\Pockets\"

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png"" class=""center"" alt="""" /></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'print step title
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStep"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>" & sStepTitle & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepIntro"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' The intro carries only the corners note, because the label below already says it covers
        ' both pockets and flaps.
        sBodyText = sBodyText & "<div><span class=""txt-dkred"">NOTE:</span> Some pockets are drafted with both rounded and square corners.  Choose to sew the rounded or square corners, as desired.</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'print draw of pocket flat


        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf

        'print draw of pocket instructions appropriate to type
        sBodyText = sBodyText & "<div><span class=""textLabel"">Lined Pockets or Flaps</b></div>" & vbCrLf
        ' One list serves pockets and flaps alike, which is why the flap path can reuse this whole
        ' writer instead of writing its own lined text.
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Follow Lined Pocket Construction diagrams.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Apply interfacing to pocket, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the pocket to the pocket facing.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the pocket along the seam line leaving a small opening for turning.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances.  Clip any curves and cut any corners diagonally.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn the pocket right side out through the opening and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Slipstitch the opening closed.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Apply any desired embellishments.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Position pocket on the garment and top stitch in place.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'Draw pocket specifics
        sImageName = sImagePath & "sewlinedpockets.png"
        ' Placed after the row closes, matching the flat writer's pattern.
        PlaceImageBelow(sImageName)

    End Sub

    ''' <summary>
    ''' Writes the inset pocket section from fixed text. No flag is read or set, so the result does
    ''' not depend on PocketGuideSheet or FlapGuideSheet having run. It has no intro row: the title
    ''' row is followed directly by the body cell.
    ''' </summary>
    Friend Sub InsetPocketGuideSheet(ByRef sBodyText As String)

        Dim bLined As Boolean = False
        Dim bLinedFacing As Boolean = False

        Dim bLinedFlap As Boolean = False

        'define step title
        sStepTitle = "Pockets"

        ' Only sImagePath, sStepTitle and sImageName are shared with the other writers, and each
        ' is overwritten before use.
        sImagePath = gsSystemPath & "\Drawings\GuideSheets\Pockets\"

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png"" class=""center"" alt="""" /></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'print step title
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStep"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>" & sStepTitle & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' With no intro row, the spacer div is the only gap between the title and the
        ' instructions.
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf

        'print draw of pocket instructions appropriate to type
        sBodyText = sBodyText & "<div><span class=""textLabel"">Inset Pocket</b></div>" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' The steps assume a waistband is attached later, as the last two items in this list
        ' state.
        sBodyText = sBodyText & "<li>Stitch any waistline darts or princess seams prior to attaching the inset pocket bag.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together and matching the stitching lines, pin one pocket bag to the garment front along the waistline where desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the pocket bag to the front between the marking circles reinforcing the stitches at each circle.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Click the seam allowances to the circles and trim the seams between the circles.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn the pocket bag to the WRONG side of the front and press flat between the circles.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin the remaining pocket bag to the pocket bag attached to the front with the RIGHT side facing the attached pocket bag.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the two sides and the bottom of the pocket bag.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Apply any desired seam finish and press the pocket bag.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Attach the waistband to the garment as instructed being certain not to catch the pocket opening.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>The seam allowance for the back pocket bag section will be caught in the seamline for the waistband.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'Draw pocket specifics
        sImageName = sImagePath & "sewinsetpocket.png"
        ' One drawing for this section.
        PlaceImageBelow(sImageName)

    End Sub

    ''' <summary>
    ''' Writes the welt pocket section from fixed text, without reading any flag. Like the inset
    ''' section it skips the intro row. It is the only writer that places two drawings, one after
    ''' the other.
    ''' </summary>
    Friend Sub WeltPocketGuideSheet(ByRef sBodyText As String)

        Dim bLined As Boolean = False
        Dim bLinedFacing As Boolean = False

        Dim bLinedFlap As Boolean = False

        'define step title
        sStepTitle = "Pockets"

        sImagePath = gsSystemPath & "\Drawings\GuideSheets\Pockets\"

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png"" class=""center"" alt="""" /></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'print step title
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStep"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>" & sStepTitle & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf

        'print draw of pocket instructions appropriate to type
        sBodyText = sBodyText & "<div><span class=""textLabel"">Welt Pocket</b></div>" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Follow Welt Pocket Construction diagrams below.</li>" & vbCrLf
        ' The seam widths in strong tags differ from the usual allowance, so they are emphasised
        ' in the output.
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the welt in half lengthwise and stitch <strong>1/4 inch (0.6 cm) seams</strong> on both short ends.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the welt right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the pocket bag to the garment in the desired location with the longer side on top.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the marked rectangle with small reinforcement stitches.</li>" & vbCrLf
        ' Uses the same slash-and-turn steps as the zip patch and zip pouch instructions. A
        ' wording change here may need repeating in those texts.
        sBodyText = sBodyText & "<li>Slash through all layers along the center of the rectangle to within 1/2 inch (1.25 cm) of each end and then diagonally into each corner.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn the pocket through the opening to the WRONG side of the garment.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the pocket flat around the window opening pulling out the triangular ends to create square corners.  Press the seam allowances away from the opening.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With the raw edge facing UP, pin the welt to the opening matching the raw edge of the welt with the bottom seam line of the opening.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the welt to the pocket with a <strong>1/8 inch (0.3 cm) seam allowance</strong>.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>On the RIGHT side of the garment, fold the welt up over the window opening and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the welt on three sides to hold it in place.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Lay the garment with the WRONG side up.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Fold the longer side of the pocket down over the pocket opening at the foldline matching the raw edges of the shorter side and pin.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Lay the garment on the machine with the RIGHT side up.  Fold the garment back so that the pocket bag is visible.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the pocket bag along the seam line catching the triangular ends and encasing the raw edges of the welt.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Apply any desired seam finish and press the pocket bag.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'Draw pocket specifics
        sImageName = sImagePath & "sewweltpocket.png"
        ' The two drawings are placed in sequence, so the first file must show the earlier
        ' construction steps.
        PlaceImageBelow(sImageName)

        ' Reuses sImageName for the second drawing. The first path is no longer needed once it has
        ' been passed on.
        sImageName = sImagePath & "sewweltpocket2.png"
        PlaceImageBelow(sImageName)


    End Sub

    ''' <summary>
    ''' Writes the zip pouch pocket section from fixed text, without reading any flag. It skips the
    ''' intro row and places one drawing. The window note duplicates the zip patch text in
    ''' FlatPocketGuideSheet.
    ''' </summary>
    Friend Sub ZipPouchPocketGuideSheet(ByRef sBodyText As String)

        Dim bLined As Boolean = False
        Dim bLinedFacing As Boolean = False

        Dim bLinedFlap As Boolean = False

        'define step title
        sStepTitle = "Pockets"

        ' Rebuilt here as in every writer, so call order among the writers does not affect the
        ' drawing path.
        sImagePath = gsSystemPath & "\Drawings\GuideSheets\Pockets\"

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png"" class=""center"" alt="""" /></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'print step title
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStep"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>" & sStepTitle & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf

        'print draw of pocket instructions appropriate to type
        sBodyText = sBodyText & "<div><span class=""textLabel"">Zip Pouch Pocket</b></div>" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Follow Zip Pouch Pocket Construction diagrams below.</li>" & vbCrLf
        ' Variations are written as NOTE list items, so they are numbered along with the real
        ' steps.
        sBodyText = sBodyText & "<li><span class=""txt-dkred"">NOTE:</span> The zip pouch pocket can also be constructed with a welt covering the pocket opening with or without a zipper.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the pocket bag to the garment in the desired location.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the marked rectangle with small reinforcement stitches.</li>" & vbCrLf
        sBodyText = sBodyText & "<li><span class=""txt-dkred"">NOTE:</span> The marked rectangle creates a 1/2 inch (1.25 cm) window opening for the zipper.  If a wider window opening is desired for a larger zipper, remark the rectangle accordingly.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Slash through all layers along the center of the rectangle to within 1/2 inch (1.25 cm) of each end and then diagonally into each corner.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn the pocket through the opening to the WRONG side of the garment.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the pocket flat around the window opening pulling out the triangular ends to create square corners and pin the pocket section to hold it in place.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With the RIGHT side of the zipper against the WRONG side of the fabric, center the zipper inside the window opening and stitch around it as desired.</li>" & vbCrLf
        ' The facing steps follow the zipper steps, and the list order is the sewing order.
        sBodyText = sBodyText & "<li>Lay the garment with the WRONG side up and position the pocket facing over the pocket matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the entire pocket facing making certain not to catch the garment in the stitching.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Apply any desired seam finishes.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'Draw pocket specifics
        sImageName = sImagePath & "sewzippouchpocket.png"
        ' One drawing for this section.
        PlaceImageBelow(sImageName)


    End Sub

    ''' <summary>
    ''' Flap entry point. It resets the flap flags, maps the pocket name to a flat or lined flap,
    ''' and writes the matching section. Unlike PocketGuideSheet, any name not listed falls to a
    ''' flat flap, so every call writes at least one section. For example, "Round" is a lined flap;
    ''' if PocketGuideSheet already set bLinedPocket for "Round", nothing is written. "Triangle"
    ''' appears in no pocket case, so this call writes the lined section itself.
    ''' </summary>
    Friend Sub FlapGuideSheet(ByRef sBodyText As String)

        'set flap types
        bFlatFlap = False
        bLinedFlap = False

        bBellowsFlap = False
        bPleatedFlap = False
        bTuckedFlap = False

        ' Flap style comes from the same PocketName field as the pocket, so pocket and flap cannot
        ' be chosen separately here.
        Select Case udtStyle.PocketName

            ' Bellows, Pleated and Tucked each add their pleat or tuck block in FlatFlapGuideSheet
            ' on top of the general flat flap steps.
            Case "Bellows"

                bBellowsFlap = True

                bFlatFlap = True

            Case "Pleated"

                bPleatedFlap = True

                bFlatFlap = True

            Case "Tucked"

                bTuckedFlap = True

                bFlatFlap = True

            ' "Triangle" is listed here but in no PocketGuideSheet case, and "Cargo" is lined in
            ' PocketGuideSheet but falls to the flat flap below.
            Case "Angled",
                "Diamond",
                "Pointed",
                "Round",
                "Scalloped",
                "Tab",
                "Triangle",
                "Tulip"

                bLinedFlap = True

            ' The default here is a flat flap, whereas PocketGuideSheet's default writes nothing.
            ' A Patch or Cargo name therefore still gets the flap section.
            Case Else

                bFlatFlap = True

        End Select

        'Draw flat flap if needed
        If bFlatFlap = True Then FlatFlapGuideSheet(sBodyText)
        ' bLinedPocket is whatever the latest PocketGuideSheet call set. If that call ran for the
        ' same style and already wrote the lined section, it is not written again; if it has not
        ' run yet, the module starts with False and the lined section is written here.
        If bLinedFlap = True And bLinedPocket = False Then LinedPocketGuideSheet(sBodyText)


    End Sub

    ''' <summary>
    ''' Writes the flat flap section titled "Pocket Flaps". It has an intro, an optional pleat or
    ''' tuck block chosen by the flap type flags, a general construction list that every flat flap
    ''' gets, and the pocket flaps drawing.
    ''' </summary>
    Private Sub FlatFlapGuideSheet(ByRef sBodyText As String)

        'define step title
        sStepTitle = "Pocket Flaps"

        ' Same drawing folder as the pocket writers.
        sImagePath = gsSystemPath & "\Drawings\GuideSheets\Pockets\"

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png"" class=""center"" alt="""" /></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'print step title
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStep"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>" & sStepTitle & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepIntro"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' This intro is written for every flat flap, so its wording covers all flap shapes.
        sBodyText = sBodyText & "<div>The rectangle flap is shown in most illustrations.  Instructions for completing all other flaps are the same except where noted.  <span class=""txt-dkred"">NOTE: </span> Some flaps are drafted with both rounded and square corners.  Choose to sew the rounded or square corners, as desired.</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'print draw of Flap flat

        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' The body cell stays open through the type blocks and the general list below, and closes
        ' just before the drawing.
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf


        'print draw of flap instructions appropriate to type
        If bPleatedFlap = True Then

            ' At most one of the three flap blocks is written, because FlapGuideSheet sets at most
            ' one flap type flag per call.
            sBodyText = sBodyText & "<div><span class=""text-Bold"">Pleated Flap</b></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Fold and press pleats as desired.  The red line is the center of each pleat.  Pleats can be folded and pressed as knife, box, or inverted pleats.  Repeat for pocket facing.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        If bTuckedFlap = True Then

            ' The tucks are stitched, whereas the pleated and bellows blocks only press and baste.
            ' Each block ends by repeating for the facing.
            sBodyText = sBodyText & "<div><span class=""text-Bold"">Tucked Flap</b></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Fold the pocket along each red center pleat line WRONG sides together matching the two black outside lines of each tuck.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Stitch along the black lines for each tuck.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Press the tucks in the desired direction.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Repeat for pocket facing.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        If bBellowsFlap = True Then

            ' Same wording as the bellows pocket block, with an added step for the facing.
            sBodyText = sBodyText & "<div><span class=""text-Bold"">Bellows Flap</b></div>" & vbCrLf
            sBodyText = sBodyText & "<ol>" & vbCrLf
            sBodyText = sBodyText & "<li>Fold the pocket along the red center line of the pleat, RIGHT sides together, bringing the two black lines together and press the pleat such that the center line is matched to the two black lines.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Baste along the top and bottom of the pocket to hold the pleat in place.</li>" & vbCrLf
            sBodyText = sBodyText & "<li>Repeat for pocket facing.</li>" & vbCrLf
            sBodyText = sBodyText & "</ol>" & vbCrLf

        End If

        ' The general list has no label and is always written, so it follows directly after any
        ' type block.
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Follow Flap Construction diagrams below.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Apply interfacing to pocket facing, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the pocket flap to the pocket facing.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the flap leaving the top edge open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the flap right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Top stitch the flap, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Position the flap in the desired location with the open edge facing down or toward the center of the garment.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch across the opening along the seam line.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam close to the stitching.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Fold the flap down over the seam allowance and top stitch along the top of the flap encasing the raw edge.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf

        ' Closes the body cell and row opened before the type blocks.
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        sImageName = sImagePath & "sewpocketflaps.png"
        ' The drawing is placed after the row closes, as in the other writers.
        PlaceImageBelow(sImageName)

    End Sub


End Module
