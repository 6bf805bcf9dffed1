''' <summary>
''' Builds the HTML body of a printable sewing guide sheet, with one Sub for each hat style. Each
''' Sub takes the caller's accumulating text ByRef and only appends to it. The rows always come in
''' the same order: a difficulty rating, a "Patterns to Cut" heading, a bulleted cut list, a
''' "Construction" heading, and a numbered list of steps. No Sub reads the incoming text or any
''' module field, so the caller picks which one to call. The caller must also open the surrounding
''' table before the call and close it afterwards. Calling two Subs in a row stacks their rows one
''' after the other.
''' </summary>
Friend Module modGuideSheetsHats

    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Appends the sun hat sheet. Each &amp;= builds a new String, and ByRef writes that new string
    ''' back into the caller's variable. If the parameter were changed to ByVal, the caller would
    ''' get its original text back with nothing added. A caller variable that holds Nothing still
    ''' works, because VB's &amp; operator treats Nothing as an empty string, so the first append
    ''' yields just this row.
    ''' </summary>
    Friend Sub GuideSheetSunHat(ByRef sBodyText As String)
        ' Every literal ends with vbCrLf only so the generated source has one tag per line.
        ' Browsers collapse that whitespace, so removing it would change no rendering. A doubled
        ' quote inside a literal emits one quote character: "<td colspan=""2"">" writes <td
        ' colspan="2">.
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        ' The rating is plain text after the closing span, and only the label sits inside the
        ' textLabel span. To change the rating shown, edit just the word after </span>.
        sBodyText &= "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        ' The list's class and each item's arrow class are styling hooks. In every cut list in
        ' this module the item classes run blue-arrow, red-arrow, green-arrow in that order and
        ' stop when the list ends, so a new fourth item has no class yet to follow.
        sBodyText &= "<ul class=""list-body"">" & vbCrLf
        sBodyText &= "<li class=""blue-arrow"">Crown - Cut 1 in fashion fabric; Cut 1 in linings</li>" & vbCrLf
        sBodyText &= "<li class=""red-arrow"">Brim - Cut 4 in fashion fabric; Cut 2 in interfacings</li>" & vbCrLf
        sBodyText &= "<li class=""green-arrow"">Band - Cut 1 in fashion fabric; Cut 1 in lining; Cut 1 in interfacings</li>" & vbCrLf
        sBodyText &= "</ul>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        ' An ol numbers its li items itself, so no step number appears in the text. The numbering
        ' comes only from the order of these append lines: moving or inserting a line renumbers
        ' every step after it.
        sBodyText &= "<ol>" & vbCrLf
        sBodyText &= "<li>Interface the band.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the band at center back matching the symbols.</li>" & vbCrLf
        sBodyText &= "<li>Stitch band to crown matching the rectangle symbols.</li>" & vbCrLf
        sBodyText &= "<li>Interface the brim and stitch brim at center back matching the symbols to form a circle.</li>" & vbCrLf
        sBodyText &= "<li>Stitch brim facing at center back matching the symbols to form a circle.</li>" & vbCrLf
        ' The capitalised words are emphasis typed into the text, not markup. Changing the styling
        ' of these phrases means editing each literal by hand.
        sBodyText &= "<li>Pin brim to facing with RIGHT SIDES together matching the center back seams.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the outside edges together.</li>" & vbCrLf
        sBodyText &= "<li>Trim and grade the seams and clip the curves.</li>" & vbCrLf
        sBodyText &= "<li>Turn the facing to the inside and press.</li>" & vbCrLf
        sBodyText &= "<li>Pin the brim to the band with RIGHT SIDES matching the symbols and center front lines.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the seams in the lining sections the same as for the hat leaving an opening in the center back seam of the hat band for turning the hat right side out.</li>" & vbCrLf
        sBodyText &= "<li>With RIGHT SIDES together, pin the lining to the hat over the brim matching the symbols, center back seams, and center front lines.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the lining to the hat.</li>" & vbCrLf
        sBodyText &= "<li>Trim the seams and turn right side out through the opening in the center back seam.</li>" & vbCrLf
        sBodyText &= "<li>Slip stitch the center back seam closed and tack the lining to the crown seam.</li>" & vbCrLf
        sBodyText &= "</ol>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the rain hat sheet. It is the only Sub here that puts a full-width image row before
    ''' the difficulty row.
    ''' </summary>
    Friend Sub GuideSheetRainHat(ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""3"">" & vbCrLf
        ' The four pieces join into <img src="images/grdGreenLg.png" class="center" alt="" />. The
        ' relative src resolves against the location of the page that displays the output. The
        ' empty alt marks the image as decorative, so screen readers skip it.
        sBodyText &= "<div><img src=""images/grdGreenLg.png""" & " class=""center""" & " alt=""""" & " /></div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        ' "Super Easy" is shared only with the ski hat sheet.
        sBodyText &= "<p><span class=""textLabel"">Difficulty Level: </span>Super Easy</p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText &= "<ul class=""list-body"">" & vbCrLf
        ' This is a two-item cut list, so only the blue and red arrow classes are used.
        sBodyText &= "<li class=""blue-arrow"">Crowns - Cut 6 each in Fashion Fabric; Cut 6 each in Linings</li>" & vbCrLf
        sBodyText &= "<li class=""red-arrow"">Brim - Cut 2 in Fashion Fabric; Cut 1 in Interfacings</li>" & vbCrLf
        sBodyText &= "</ul>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText &= "<ol>" & vbCrLf
        ' The count of 6 here repeats the cut count on the crowns bullet. Nothing in the code ties
        ' the two together, so changing one number means editing the other literal too.
        sBodyText &= "<li>Stitch all 6 crown patterns RIGHT SIDES together.</li>" & vbCrLf
        sBodyText &= "<li>Interface the brim.</li>" & vbCrLf
        sBodyText &= "<li>Pin the brim sections RIGHT SIDES together and stitch the outer edge of the brim.</li>" & vbCrLf
        sBodyText &= "<li>Trim and grade the seam allowance and clip the curves.</li>" & vbCrLf
        sBodyText &= "<li>Turn right side out and press.</li>" & vbCrLf
        sBodyText &= "<li>With RIGHT SIDES together, pin the brim to the crown.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the lining sections together in the same manner as for the hat leaving an opening at the center back for turning the hat right side out.</li>" & vbCrLf
        sBodyText &= "<li>Pin the lining to the hat with RIGHT SIDES together over the brim and stitch.</li>" & vbCrLf
        ' The two spaces between sentences render as one, because HTML collapses runs of
        ' whitespace. The same holds for every step here that holds two sentences.
        sBodyText &= "<li>Cut the corners at the crown back diagonally.  Trim the seams and clip the curves.</li>" & vbCrLf
        sBodyText &= "<li>Turn right side out and press.</li>" & vbCrLf
        sBodyText &= "<li>Slipstitch the opening at center back together and tack the lining to the crown seams.</li>" & vbCrLf
        sBodyText &= "</ol>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the beret sheet. Its cut list has three pieces: crown, band and lower band. It has
    ''' twelve construction steps.
    ''' </summary>
    Friend Sub GuideSheetBeret(ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText &= "<ul class=""list-body"">" & vbCrLf
        sBodyText &= "<li class=""blue-arrow"">Crown - Cut 1 in fashion fabric; Cut 1 in linings</li>" & vbCrLf
        sBodyText &= "<li class=""red-arrow"">Band - Cut 1 in fashion fabric; Cut 1 in linings</li>" & vbCrLf
        ' The lower band is the only piece in this list that is cut in interfacing.
        sBodyText &= "<li class=""green-arrow"">Lower Band - Cut 1 in fashion fabric; Cut 1 in interfacings</li>" & vbCrLf
        sBodyText &= "</ul>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText &= "<ol>" & vbCrLf
        ' This first step runs before any seam is sewn, and the steps that follow assume the
        ' pieces are already interfaced.
        sBodyText &= "<li>Interface the crown, band and lower band.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the center back seam in the band.</li>" & vbCrLf
        sBodyText &= "<li>Pin band to crown with RIGHT SIDES together matching the filled rectangle symbols.</li>" & vbCrLf
        sBodyText &= "<li>Stitch seams in lining section same as for beret.</li>" & vbCrLf
        sBodyText &= "<li>Pin the lining to the hat with WRONG SIDES together matching the symbols and center back seams and baste.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the center back seam in the lower band.</li>" & vbCrLf
        ' Measurements are written in both imperial and metric units as literal text. No
        ' conversion happens in code, so a size change must update both figures in the string.
        sBodyText &= "<li>Press under 3/8 inch (1 cm) On one Long side Of the lower band.</li>" & vbCrLf
        sBodyText &= "<li>With RIGHT SIDES together, stitch the lower band To the hat matching the center back seams And center front lines.</li>" & vbCrLf
        sBodyText &= "<li>Trim the seam allowance And press them toward the lower band.</li>" & vbCrLf
        sBodyText &= "<li>Press the lower band To the inside Of the hat matching the folded edge With the seam line.</li>" & vbCrLf
        sBodyText &= "<li>Slipstitch Or top stitch the lower band In place.</li>" & vbCrLf
        sBodyText &= "<li>Tack the lining To the crown.</li>" & vbCrLf
        sBodyText &= "</ol>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the baseball hat sheet. Its seventeen steps tie with the newsboy cap for the longest
    ''' construction list in this module.
    ''' </summary>
    Friend Sub GuideSheetBaseballHat(ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        ' "Moderately Difficult" is shared only with the newsboy cap sheet.
        sBodyText &= "<p><span class=""textLabel"">Difficulty Level: </span>Moderately Difficult</p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText &= "<ul class=""list-body"">" & vbCrLf
        sBodyText &= "<li class=""blue-arrow"">Crowns - Cut 2 each in Fashion Fabric; Cut 2 each in Linings</li>" & vbCrLf
        sBodyText &= "<li class=""red-arrow"">Brim - Cut 2 in Fashion Fabric; Cut 1 in Interfacings</li>" & vbCrLf
        ' Tie ends appear in no other cut list here. They are cut only in fashion fabric, with no
        ' lining or interfacing.
        sBodyText &= "<li class=""green-arrow"">Tie Ends - Cut 2 in Fashion Fabrics</li>" & vbCrLf
        sBodyText &= "</ul>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText &= "<ol>" & vbCrLf
        ' These first three steps assemble the crown from front, side front and back pieces. Each
        ' step names the marking symbol (empty circle, empty rectangle, filled rectangle) that
        ' pairs up its seam.
        sBodyText &= "<li>Stitch the center front seam of the crown front RIGHT SIDES together matching the empty circle symbols.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the crown fronts RIGHT SIDES together to the crown side fronts matching the empty rectangle symbols.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the crown backs RIGHT SIDES together to the crown side fronts matching the filled rectangle symbols.</li>" & vbCrLf
        sBodyText &= "<li>Interface the brim.</li>" & vbCrLf
        sBodyText &= "<li>Pin the brim sections RIGHT SIDES together and stitch the outer edge of the brim.</li>" & vbCrLf
        sBodyText &= "<li>Trim and grade the seam allowance and clip the curves.</li>" & vbCrLf
        sBodyText &= "<li>Turn right side out and press.</li>" & vbCrLf
        sBodyText &= "<li>With RIGHT SIDES together, pin the brim to the crown matching the filled circle symbols and the brim center front to the crown center front.</li>" & vbCrLf
        ' The tie-end steps come after the brim is attached but before the lining is sewn in. Step
        ' 13 then stitches the lining over both the brim and the ties, so moving them later would
        ' place them outside the enclosing seam.
        sBodyText &= "<li>Fold each tie end in half lengthwise and stitch both long sides and one short side.</li>" & vbCrLf
        sBodyText &= "<li>Trim the seams and turn the tie ends right side out.</li>" & vbCrLf
        sBodyText &= "<li>Form a pleat in the unstitched end of the tie and baste on top of the filled circle marking symbol at the crown back matching the raw edge of the crown back opening with the raw edge of the tie end.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the lining sections together in the same manner as for the hat leaving an opening at the center back for turning the hat right side out.</li>" & vbCrLf
        sBodyText &= "<li>Pin the lining to the hat with RIGHT SIDES together over the brim and the tie ends matching the center front, center back, and marking symbols and stitch.</li>" & vbCrLf
        sBodyText &= "<li>Cut the corners at the crown back diagonally.  Trim the seams and clip the curves.</li>" & vbCrLf
        sBodyText &= "<li>Turn right side out and press.</li>" & vbCrLf
        sBodyText &= "<li>Slipstitch the opening at center back together and tack the lining to the crown seams.</li>" & vbCrLf
        ' "if desired" is only wording: the code has no condition, so every call emits this step.
        sBodyText &= "<li>Stitch a button at the top of the crown, if desired.</li>" & vbCrLf
        sBodyText &= "</ol>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the ski hat sheet. It is the shortest sheet here, with one cut item and two
    ''' construction steps.
    ''' </summary>
    Friend Sub GuideSheetSkiHat(ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        ' The attribute is written as Class rather than class. HTML attribute names are
        ' case-insensitive, so this label is styled the same as the others.
        sBodyText &= "<p><span Class=""textLabel"">Difficulty Level: </span>Super Easy</p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText &= "<ul class=""list-body"">" & vbCrLf
        ' The only bullet tells the reader to cut the piece on the fold at centre front. That is
        ' why the cut count is 1 rather than a pair.
        sBodyText &= "<li class=""blue-arrow"">Hat - Cut 1 in Fashion Fabric with the Center Front on the fold</li>" & vbCrLf
        sBodyText &= "</ul>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText &= "<ol>" & vbCrLf
        sBodyText &= "<li>With RIGHT SIDES together, stitch across the top of the hat, down the diagonal seam And the center back seam.</li>" & vbCrLf
        ' The hem depth is given in both units as fixed text, and it must be edited by hand if the
        ' pattern's hem allowance changes.
        sBodyText &= "<li>Turn the 2.5 in (6 cm) hem to the inside and topstitch in place.</li>" & vbCrLf
        sBodyText &= "</ol>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the newsboy cap sheet. It has eight crown sections, a brim, and a band with its
    ''' facing, assembled in seventeen steps.
    ''' </summary>
    Friend Sub GuideSheetNewsboyCap(ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Difficulty Level: </span>Moderately Difficult</p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText &= "<ul class=""list-body"">" & vbCrLf
        ' The count of 8 is repeated in steps 2 and 3 below. As with the other sheets, no shared
        ' value keeps these numbers in step.
        sBodyText &= "<li class=""blue-arrow"">Crown - Cut 8 in Fashion Fabric; Cut 8 in Linings</li>" & vbCrLf
        sBodyText &= "<li class=""red-arrow"">Brim - Cut 2 in Fashion Fabric; Cut 1 in Interfacings</li>" & vbCrLf
        sBodyText &= "<li class=""green-arrow"">Band - Cut 2 in Fashion Fabrics</li>" & vbCrLf
        sBodyText &= "</ul>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText &= "<ol>" & vbCrLf
        sBodyText &= "<li>Interface the crown sections and brim.</li>" & vbCrLf
        ' The turning opening is left in the crown here, in the outer fabric rather than the
        ' lining. The last step closes it by slipstitching.
        sBodyText &= "<li>Stitch the 8 crown sections RIGHT SIDES together along their long sides leaving an opening at the center back for turning the hat right side out.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the 8 crown lining sections RIGHT SIDES together along their long sides.</li>" & vbCrLf
        sBodyText &= "<li>Pin the brim sections RIGHT SIDES together and stitch around the outer edge of the brim.</li>" & vbCrLf
        sBodyText &= "<li>Trim and grade the seam allowance and clip the curves.</li>" & vbCrLf
        sBodyText &= "<li>Turn right side out and press.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the band together at the center back seam.  Repeat for the band facing.</li>" & vbCrLf
        ' This item holds two instructions separated by two spaces, which display as a single
        ' space.
        sBodyText &= "<li>With RIGHT SIDES together, pin the brim to the band matching the filled circle symbols and the brim center front to the band center front clipping the brim where necessary.  Baste.</li>" & vbCrLf
        sBodyText &= "<li>With RIGHT SIDES together, pin the band facing to the band sandwiching the brim in between.</li>" & vbCrLf
        sBodyText &= "<li>Stitch around the band.</li>" & vbCrLf
        sBodyText &= "<li>Trim the seam and turn the band and brim right sides out.</li>" & vbCrLf
        ' The band's second raw edge is joined to the crown only after the band and brim have been
        ' turned right side out in the previous step.
        sBodyText &= "<li>With RIGHT SIDES together, pin the remaining raw edge of the band to the crown sections matching the empty circle symbol marking the center front of the band and brim with the center front of the crown.</li>" & vbCrLf
        sBodyText &= "<li>Pin the lining to the hat with RIGHT SIDES together matching the raw edges of the lining with the raw edges of the band and matching the center front, center back, and marking symbols.</li>" & vbCrLf
        sBodyText &= "<li>Stitch around the band.</li>" & vbCrLf
        sBodyText &= "<li>Turn right side out and press.</li>" & vbCrLf
        sBodyText &= "<li>Slipstitch the opening at center back together and tack the lining to the crown seams.</li>" & vbCrLf
        sBodyText &= "<li>Stitch a button at the top of the crown, if desired.</li>" & vbCrLf
        sBodyText &= "</ol>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the fedora sheet. Its cut list matches the sun hat's word for word. Its steps are
    ''' the sun hat's, except that the sun hat's first two steps (interfacing the band, stitching it
    ''' at centre back) are merged into one, giving fourteen steps instead of fifteen.
    ''' </summary>
    Friend Sub GuideSheetFedora(ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText &= "<ul class=""list-body"">" & vbCrLf
        sBodyText &= "<li class=""blue-arrow"">Crown - Cut 1 in fashion fabric; Cut 1 in linings</li>" & vbCrLf
        sBodyText &= "<li class=""red-arrow"">Brim - Cut 4 in fashion fabric; Cut 2 in interfacings</li>" & vbCrLf
        sBodyText &= "<li class=""green-arrow"">Band - Cut 1 in fashion fabric; Cut 1 in lining; Cut 1 in interfacings</li>" & vbCrLf
        sBodyText &= "</ul>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText &= "<ol>" & vbCrLf
        ' The merged first step is the only point where this list differs from the sun hat's.
        sBodyText &= "<li>Interface the band and stitch the band at center back matching the symbols.</li>" & vbCrLf
        sBodyText &= "<li>Stitch band to crown matching the rectangle symbols.</li>" & vbCrLf
        sBodyText &= "<li>Interface the brim and stitch brim at center back matching the symbols to form a circle.</li>" & vbCrLf
        sBodyText &= "<li>Stitch brim facing at center back matching the symbols to form a circle.</li>" & vbCrLf
        sBodyText &= "<li>Pin brim to facing with RIGHT SIDES together matching the center back seams.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the outside edges together.</li>" & vbCrLf
        sBodyText &= "<li>Trim and grade the seams and clip the curves.</li>" & vbCrLf
        sBodyText &= "<li>Turn the facing to the inside and press.</li>" & vbCrLf
        sBodyText &= "<li>Pin the brim to the band with RIGHT SIDES matching the symbols and center front lines.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the seams in the lining sections the same as for the hat leaving an opening in the center back seam of the hat band for turning the hat right side out.</li>" & vbCrLf
        sBodyText &= "<li>With RIGHT SIDES together, pin the lining to the hat over the brim matching the symbols, center back seams, and center front lines.</li>" & vbCrLf
        sBodyText &= "<li>Stitch the lining to the hat.</li>" & vbCrLf
        sBodyText &= "<li>Trim the seams and turn right side out through the opening in the center back seam.</li>" & vbCrLf
        sBodyText &= "<li>Slip stitch the center back seam closed and tack the lining to the crown seam.</li>" & vbCrLf
        sBodyText &= "</ol>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the chef's hat sheet. It has six steps, and its cut list includes a notion (hook and
    ''' loop tape) alongside the fabric pieces.
    ''' </summary>
    Friend Sub GuideSheetChefsHat(ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText &= "<ul class=""list-body"">" & vbCrLf
        ' The apostrophe in "Chef’s" is a typographic right single quotation mark stored as a
        ' Unicode character in the literal. It displays correctly only if the page is written in,
        ' and declared as, an encoding that can hold it, such as UTF-8.
        sBodyText &= "<li class=""blue-arrow"">Chef’s Hat: Cut 1 of fashion fabrics</li>" & vbCrLf
        sBodyText &= "<li class=""red-arrow"">Hat Band: Cut 1 of fashion fabric, 1 of interfacings</li>" & vbCrLf
        sBodyText &= "<li class=""green-arrow"">Short piece of Hook and Loop tapes</li>" & vbCrLf
        sBodyText &= "</ul>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText &= "<ol>" & vbCrLf
        ' The slit is cut and hemmed first, while the hat is still flat and before any gathering.
        sBodyText &= "<li>Cut slit in Chef’s Hat where indicated. Turn under and stitch a narrow hem to finish cut edge.</li>" & vbCrLf
        sBodyText &= "<li>Using large stitches, baste all around Chef’s Hat. Pull up stitches to gather.</li>" & vbCrLf
        ' The 1 inch left free on the band becomes the overlap that the last step fastens with the
        ' hook and loop tape.
        sBodyText &= "<li>Apply interfacing to Hat Band. Pin one long edge of Hat Band to Chef’s Hat, distributing gathers evenly and leaving 1 inch of Hat Band free at one end. Stitch. Remove basting.</li>" & vbCrLf
        sBodyText &= "<li>Fold Hat Band In half, right sides together. Stitch both Short ends Of Hat Band. Turn right sides out.</li>" & vbCrLf
        ' This step uses a straight apostrophe inside the string literal. In VB, ' starts a
        ' comment only outside literals, so here it is ordinary text.
        sBodyText &= "<li>Fold Hat Band In half, wrong sides together. From right side, stitch In the ditch around Chef's Hat, catching back of Hat Band in stitching.</li>" & vbCrLf
        sBodyText &= "<li>Stitch Loop section of Hook and Loop tape to wrong side of free end of Hat Band. Stitch Hook section to right side of other end of Hat Band.</li>" & vbCrLf
        sBodyText &= "</ol>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the sailor cap sheet. It has six crown sections, a brim with lining, and a separate
    ''' lining piece, assembled in ten steps.
    ''' </summary>
    Friend Sub GuideSheetSailorCap(ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText &= "<ul class=""list-body"">" & vbCrLf
        ' The crown is cut six times in both fabric and interfacing, which matches the first step
        ' interfacing each crown section.
        sBodyText &= "<li class=""blue-arrow"">Crown - Cut 6 in fashion fabric; cut 6 in interfacings</li>" & vbCrLf
        sBodyText &= "<li class=""red-arrow"">Brim - Cut 1 in fashion fabric; cut 1 in lining; cut 1 in interfacings</li>" & vbCrLf
        sBodyText &= "<li class=""green-arrow"">Lining - Cut 1 in linings</li>" & vbCrLf
        sBodyText &= "</ul>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText &= "<ol>" & vbCrLf
        sBodyText &= "<li>Apply interfacing to crowns and brim.</li>" & vbCrLf
        sBodyText &= "<li>With RIGHT sides together, pin the crown sections together matching the filled circle markings and stitch to form the crown.</li>" & vbCrLf
        sBodyText &= "<li>Trim seams and press open.</li>" & vbCrLf
        sBodyText &= "<li>With RIGHT sides together, stitch the short ends of the brim matching the notches.  Press the seam open.</li>" & vbCrLf
        sBodyText &= "<li>Repeat for the brim lining.</li>" & vbCrLf
        ' The lining goes in with wrong sides together and is basted at the lower edge. The next
        ' step can then stitch the brim through crown and lining as one layer.
        sBodyText &= "<li>With WRONG sides together, insert the crown lining into the crown matching the lower raw edges and seams and baste around the lower raw edge.</li>" & vbCrLf
        sBodyText &= "<li>Pin the RIGHT side of the brim to the WRONG side of the crown and stitch through all thickness.</li>" & vbCrLf
        sBodyText &= "<li>Trim and clean finish the seam.</li>" & vbCrLf
        sBodyText &= "<li>Turn the brim to right side of the hat covering the seam.</li>" & vbCrLf
        ' This optional step is always emitted. The choice is left to the reader.
        sBodyText &= "<li>Sew a covered button to the point of the crown, if desired.</li>" & vbCrLf
        sBodyText &= "</ol>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the darted beret sheet. It has two pieces, each cut in fashion fabric, interfacing
    ''' and lining, with eleven steps.
    ''' </summary>
    Friend Sub GuideSheetDartedBeret(ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText &= "<ul class=""list-body"">" & vbCrLf
        sBodyText &= "<li class=""blue-arrow"">Crown - Cut 1 in fashion fabric; cut 1 in interfacing; cut 1 in linings</li>" & vbCrLf
        sBodyText &= "<li class=""red-arrow"">Band - Cut 1 in fashion fabric, cut 1 in interfacing; cut 1 in linings</li>" & vbCrLf
        sBodyText &= "</ul>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""2"">" & vbCrLf
        sBodyText &= "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText &= "<ol>" & vbCrLf
        sBodyText &= "<li>Apply interfacing to crown and band.</li>" & vbCrLf
        ' Darts are sewn in both the crown and its lining before either is joined to a band. Steps
        ' 5 and 6 then build the outer beret and the lining the same way.
        sBodyText &= "<li>Stitch darts in the crown and crown lining tapering to a point at end of center line as marked.</li>" & vbCrLf
        sBodyText &= "<li>With RIGHT sides together, pin the band together at the short ends matching the notches and stitch the short ends together.  Trim and press the seam open.</li>" & vbCrLf
        sBodyText &= "<li>Repeat to sew the band lining together at the short ends.</li>" & vbCrLf
        sBodyText &= "<li>With RIGHT sides together, pin the outer edge of the band to crown matching the circle markings and stitch the band to the crown.</li>" & vbCrLf
        sBodyText &= "<li>Repeat to join the band lining to the crown lining.</li>" & vbCrLf
        sBodyText &= "<li>With RIGHT sides together, pin lower edge of lining to lower edge of beret matching the raw edges, rectangle markings, and seam lines.</li>" & vbCrLf
        ' The opening left here is what lets the hat turn right side out. Step 10 closes it.
        sBodyText &= "<li>Stitch to join leaving a small opening for turning the hat right side out.</li>" & vbCrLf
        sBodyText &= "<li>Trim the seams and clip the curves and turn the hat right side out.</li>" & vbCrLf
        sBodyText &= "<li>Slip stitch the opening closed.</li>" & vbCrLf
        ' This final fold uses the rectangle markings placed in step 7, so it must stay after the
        ' lining is joined and the hat turned.
        sBodyText &= "<li>On the RIGHT side of the beret, fold the beret down at the top two rectangle markings to match the rectangle markings on the lower edge and slip stitch firmly in place.</li>" & vbCrLf
        sBodyText &= "</ol>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

End Module
