''' <summary>
''' Builds HTML guide sheets for sewing pet accessories, such as totes, carriers, beds, a harness
''' and placemats, by appending table rows to a string the caller passes by reference. Each Friend
''' Sub writes one sheet in a fixed order: a difficulty row, then a "Patterns to Cut" heading row
''' and a bulleted cut list, then a "Construction" heading row and a numbered step list. The methods
''' share no mutable state and never call one another. A caller picks the sheet it wants and can
''' call several in turn to stack sheets into one string. Nothing is returned; the finished text
''' lives only in the caller's variable.
''' </summary>
Module modGuideSheetsAccessories
    ''' <summary>
    ''' Module-level read-only text, fixed when the module is first initialized. Because it is
    ''' Private, code outside this module cannot read it.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Appends the open tote sheet to sBodyText. The parameter is ByRef and .NET strings are
    ''' immutable, so each += builds a new string and rebinds the caller's variable; the caller sees
    ''' the whole result once the Sub returns. Under VB string concatenation, a Nothing argument
    ''' behaves as an empty string, leaving only these rows. Nothing checks what is already in the
    ''' string, so calling this twice appends the same sheet twice.
    ''' </summary>
    Friend Sub GuideSheetOpenTote(ByRef sBodyText As String)
        ' Only row markup is produced. A <tr> is valid HTML only inside a table, so the caller
        ' must place this text within a table element. The vbCrLf after each piece keeps the
        ' generated source readable, and browsers treat it as whitespace.
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        ' A doubled quote inside a VB string literal emits one quote character, so this writes
        ' class="textLabel" into the HTML. The label span and the plain word after it render on
        ' the same line.
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        'Patterns to cut list
        sBodyText += "<tr>" & vbCrLf
        ' The heading sits in a row of its own, and the list follows in a separate row whose cell
        ' has the textStepBody class. Each part can therefore carry different styling without the
        ' two sharing a cell.
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        ' list-body on the <ul>, and the colour-named class on each <li>, take effect only if the
        ' page hosting this markup defines matching CSS rules. Apart from the item text, the
        ' colour word is the only thing that varies between items.
        sBodyText += "<ul class=""list-body"">" & vbCrLf

        ' Item text is written into the HTML as it stands, with no encoding. Any <, > or & added
        ' to these strings must be entered as an entity such as &amp;, or the browser will read it
        ' as markup.
        sBodyText += "<li class=""blue-arrow"">Tote Bag Body - Cut 1 in on fold fashion fabric; Cut 1 on fold in lining; Cut 1 in 1/2 inch (0.6 cm) thick foam or pre-quilted fabric on fold</li>" & vbCrLf
        ' HTML attribute names are case-insensitive, so Class here is read the same as the
        ' lowercase class on the line above.
        sBodyText += "<li Class=""red-arrow"">Tote Bag Pockets - Cut 2 In fashion fabrics</li>" & vbCrLf
        sBodyText += "<li Class=""green-arrow"">Tote Bag Straps - Cut 2 In fashion fabric Or webbing To length specified On strap pattern; Cut 2 In interfacing If Using fashion fabrics</li>" & vbCrLf
        sBodyText += "<li Class=""pink-arrow"">Tote Bag Closure - Cut 2 In fashion fabrics</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        ' The construction heading reuses the same two-column label row as the difficulty and
        ' cut-list headings, so all three headings line up.
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        ' This cell spans three columns, while the label rows span two. Under the HTML table model
        ' the widest row sets the grid, so the table is at least three columns wide and the
        ' shorter rows have no cell in the third column.
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        ' <ol> numbers the steps itself, so inserting, deleting or moving an <li> renumbers every
        ' later step. Steps also refer back to earlier ones ("the seams just sewn", "in the same
        ' manner"), so their order carries meaning as well as their wording.
        sBodyText += "<ol>" & vbCrLf
        sBodyText += "<li>Clean finish and hem the upper edge of the pockets turning the upper edge inside along the foldline.</li>" & vbCrLf
        sBodyText += "<li>Turn the bottom edge of the pocket to the inside  along the seam line and press.</li>" & vbCrLf
        sBodyText += "<li>On the RIGHT side of the tote body, pin the pockets to the tote body matching the rectangle symbols.  Top stitch along the bottom edge.</li>" & vbCrLf
        ' "Fig. 1" is only text here; this method emits no image markup for it.
        sBodyText += "<li>On the RIGHT side of tote body, pin the straps as shown centering them between the filled rectangle markings and overlapping the ends on one side (Fig. 1).</li>" & vbCrLf
        sBodyText += "<li>Stitch the straps close to each edge ending the stitching at the upper edge of each pocket.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin the closure patterns together.</li>" & vbCrLf
        sBodyText += "<li>Stitch around the closure leaving one short end open for turning.</li>" & vbCrLf
        sBodyText += "<li>Trim the seams and turn the closure right side out and press.</li>" & vbCrLf
        ' The closure is basted to one side of the body here, before the body is folded and
        ' seamed, so the later body and lining seams enclose its raw end. Moving this step below
        ' the seaming steps would change what the reader is told to do.
        sBodyText += "<li>Pin the short end of the closure that was left open to one side of the the tote bag body matching the raw edges and the small circle markings.  Baste in places</li>" & vbCrLf
        sBodyText += "<li>Pin and baste the foam or quilted fabric to the WRONG side of the tote body keeping the straps out of the way.</li>" & vbCrLf
        sBodyText += "<li>Fold the tote body in half with RIGHT sides together matching the filled circle markings.</li>" & vbCrLf
        sBodyText += "<li>Stitch the ends together.</li>" & vbCrLf
        sBodyText += "<li> Press the seams open.</li>" & vbCrLf
        sBodyText += "<li>Spread the tote body open and with RIGHT sides together, bring the seams just sewn to the match the circle markings and the lower raw edges.</li>" & vbCrLf
        sBodyText += "<li>Stitch the raw edges together on each side.</li>" & vbCrLf
        sBodyText += "<li>Turn the tote body RIGHT side out.</li>" & vbCrLf
        ' The lining steps are given by reference to the body steps above rather than listed
        ' again, so any edit to those body steps also changes what this one asks for.
        sBodyText += "<li>Construct the tote lining in the same manner leaving an opening in one of the side seams for turning the bag right side out.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, stitch the lining to the tote body along the upper edges of the bag.</li>" & vbCrLf
        sBodyText += "<li>Trim the seams.</li>" & vbCrLf
        sBodyText += "<li>Turn the tote right side out through the opening and slip stitch the opening closed.</li>" & vbCrLf
        sBodyText += "<li>Top stitch along the upper edge of the tote, if desired.</li>" & vbCrLf
        sBodyText += "<li>Attach buttons, Velcro, or snaps to the closure.</li>" & vbCrLf
        ' The closing tags end the <ol>, <td> and <tr> opened for the step list in reverse order.
        ' Added markup has to keep that nesting balanced.
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the zip-top tote sheet in the same three-part layout as the open tote. It swaps the
    ''' closure for a zipper band and places the zipper steps after the pockets and before the
    ''' straps. Like every method here it only appends, so calling it after another sheet leaves
    ''' both in the string.
    ''' </summary>
    Friend Sub GuideSheetPeekABooTote(ByRef sBodyText As String)
        'Difficulty Level
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        'Patterns to Cut List
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText += "<ul class=""list-body"">" & vbCrLf
        ' The cut list keeps four items with the blue, red, green, pink class order of the open
        ' tote; only the fourth item differs.
        sBodyText += "<li class=""blue-arrow"">Tote Bag Body - Cut 1 on fold in fashion fabric; Cut 1 on fold in lining; Cut 1 in 1/2 inch (.6 cm) thick foam or pre-quilted fabric on folds</li>" & vbCrLf
        sBodyText += "<li class=""red-arrow"">Tote Bag Pockets - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""green-arrow"">Tote Bag Straps - Cut 2 in fashion fabric or webbing to length specified on strap pattern; Cut 2 in interfacing if using Fashion Fabrics</li>" & vbCrLf
        sBodyText += "<li class=""pink-arrow"">Tote Bag Zipper Band - Cut 2 on fold in fashion fabric; cut 2 on fold in linings</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText += "<ol>" & vbCrLf
        sBodyText += "<li>Clean finish and hem the upper edge of the pockets turning the upper edge inside along the foldline.</li>" & vbCrLf
        sBodyText += "<li>Turn the bottom edge of the pocket to the inside  along the seam line and press.</li>" & vbCrLf
        sBodyText += "<li>On the RIGHT side of the tote body, pin the pockets to the tote body matching the rectangle symbols.  Topstitch along the bottom edge.</li>" & vbCrLf
        ' The zipper band is joined to the body before the straps are pinned, so the strap steps
        ' here come two numbers later than on the open tote sheet.
        sBodyText += "<li>Insert a separating zipper between the long unmarked edges of the tote bag zipper bands.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together pin and stitch each side of the zipper band to the top edge of the tote bag body matching the filled rectangle markings.</li>" & vbCrLf
        sBodyText += "<li>On the RIGHT side of tote body, pin the straps as shown centering them between the filled rectangle markings and overlapping the ends on one side.</li>" & vbCrLf
        sBodyText += "<li>Stitch the straps close to each edge ending the stitching at the upper edge of each pocket.</li>" & vbCrLf
        sBodyText += "<li>Pin and baste the foam or quilted fabric to the WRONG side of the tote body keeping the straps out of the way.</li>" & vbCrLf
        sBodyText += "<li>Fold the tote body in half with RIGHT sides together matching the filled circle markings.</li>" & vbCrLf
        ' Stitching the ends and pressing the seams open are merged into one <li>, which the open
        ' tote lists as two. The same instruction can therefore carry a different step number on
        ' the two sheets.
        sBodyText += "<li>Stitch the ends together and press the seams open.</li>" & vbCrLf
        sBodyText += "<li>Spread the tote body open and with RIGHT sides together, bring the seams just sewn to the match the circle markings and the lower raw edges.</li>" & vbCrLf
        sBodyText += "<li>Stitch the raw edges together on each side.</li>" & vbCrLf
        sBodyText += "<li>Turn the tote body RIGHT side out.</li>" & vbCrLf
        sBodyText += "<li>Construct the tote lining in the same manner leaving an opening in one of the side seams for turning the bag right side out.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, stitch the lining to the tote body along the upper edges of the bag.</li>" & vbCrLf
        ' This sheet adds clipping the curves to the trim step.
        sBodyText += "<li>Trim the seams and clip the curves.</li>" & vbCrLf
        sBodyText += "<li>Turn the tote right side out through the opening and slip stitch the opening closed.</li>" & vbCrLf
        sBodyText += "<li>Top stitch along the upper edge of the tote, if desired.</li>" & vbCrLf
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the travel bed sheet: three cut items and eleven numbered steps. The pocket and
    ''' strap steps are worded like the tote sheets, with "body" in place of "tote body".
    ''' </summary>
    Friend Sub GuideSheetTravelBed(ByRef sBodyText As String)
        'Difficulty Level
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf


        'Patterns to Cut
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText += "<ul class=""list-body"">" & vbCrLf
        ' The double space after the semicolon is collapsed to one by normal HTML whitespace
        ' handling, so it does not show on the page.
        sBodyText += "<li class=""blue-arrow"">Travel Bed Body - Cut 2 in on fold fashion fabric;  Cut 1 on fold in 1/2 inch (.6 cm) thick foam or pre-quilted fabrics</li>" & vbCrLf
        sBodyText += "<li class=""red-arrow"">Travel Bed Pockets - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""green-arrow"">Travel Bed Straps - Cut 2 in fashion fabric or webbing to length specified on strap pattern; Cut 2 in interfacing if using fashion fabrics</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText += "<ol>" & vbCrLf
        sBodyText += "<li>Clean finish and hem the upper edge of the pockets turning the upper edge inside along the foldline.</li>" & vbCrLf
        sBodyText += "<li>Turn the bottom edge of the pocket to the inside  along the seam line and press.</li>" & vbCrLf
        sBodyText += "<li>On the RIGHT side of the body, pin the pockets to the body matching the rectangle symbols.  Topstitch along the bottom edge.</li>" & vbCrLf
        sBodyText += "<li>On the RIGHT side of the body, pin the straps centering them between the filled rectangle markings and overlapping the ends on one side.</li>" & vbCrLf
        sBodyText += "<li>Stitch the straps close to each edge ending the stitching at the upper edge of each pocket.</li>" & vbCrLf
        ' The step is marked optional in its text, but as an <li> it still takes a number, so
        ' later steps are numbered as if it were done.
        sBodyText += "<li>Apply separating zippers to the side edges of the travel bed, if desired.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, stitch the lining to the travel bed body leaving an opening in one top edge for turnings</li>" & vbCrLf
        sBodyText += "<li>Trim the seams and clip the corners.</li>" & vbCrLf
        sBodyText += "<li>Turn the travel bed right side out through the opening.</li>" & vbCrLf
        ' Padding goes in through the same opening used for turning, which is why the closing
        ' stitch comes only after this step.
        sBodyText += "<li>Insert the padding through the opening.</li>" & vbCrLf
        sBodyText += "<li>Stitch the opening closed.</li>" & vbCrLf
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the travel carrier sheet, the only one these methods rate "Advanced". It has ten cut
    ''' items, more than any other sheet here, and twenty steps. The layout and tags match the other
    ''' methods; only the text differs.
    ''' </summary>
    Friend Sub GuideSheetTravelCarrier(ByRef sBodyText As String)
        'Difficulty Level
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Advanced</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf


        'Patterns to Cut
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText += "<ul class=""list-body"">" & vbCrLf
        ' With ten items and six colour classes, the colours repeat: blue appears three times. A
        ' colour does not identify one item, so anything keyed on the class would match several
        ' lines.
        sBodyText += "<li class=""blue-arrow"">Travel Carrier Body - Cut 2 in meshs</li>" & vbCrLf
        sBodyText += "<li class=""red-arrow"">Travel Carrier Bottom - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""green-arrow"">Travel Carrier Sides - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""pink-arrow"">Travel Carrier Pocket - Cut 1 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""blue-arrow"">Travel Carrier Panels - Cut 4 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""purple-arrow"">Travel Carrier Zipper Outside - Cut 1 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""gold-arrow"">Travel Carrier Zipper Inside - Cut 1 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""blue-arrow"">Travel Carrier Safety Strap - Cut 1 in webbings</li>" & vbCrLf
        sBodyText += "<li class=""red-arrow"">Travel Carrier Handles - Cut 2 in webbings</li>" & vbCrLf
        ' The zipper is a notion rather than a pattern piece, but it uses the same <li> markup as
        ' the cut pieces.
        sBodyText += "<li class=""green-arrow"">Zipper - length as indicated on design sheets</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText += "<ol>" & vbCrLf
        ' The zipper is set into the outside and inside sections first, and the check at the end
        ' of the next step depends on both halves being attached before the top is sewn on.
        sBodyText += "<li>Attach one side of the zipper to the travel carrier zipper outside section along the three sides with X markings.</li>" & vbCrLf
        sBodyText += "<li>Attach the other side of the zipper to the travel carrier zipper inside section along the three sides with X markings.  Check that the inside and outside sections zip together correctly.</li>" & vbCrLf
        sBodyText += "<li>Clean finish and hem pocket.  With pocket WRONG side to side panel RIGHT side pin and baste pocket to one travel carrier side section match the bottom and side raw edges.</li>" & vbCrLf
        sBodyText += "<li>Make and attach any additional pockets, as desired.  Pockets can be closed with Velcro, buttons, or snaps, as desired.   A flap can be attached, if desired.</li>" & vbCrLf
        sBodyText += "<li>Press the single notched seam allowance under on the on two panel sections.</li>" & vbCrLf
        ' The panels are placed in two rounds: this round uses the single-notch fold and the
        ' triple notches, and the later round swaps the two. The handles are stitched between the
        ' rounds.
        sBodyText += "<li>With the panel WRONG side to the body RIGHT side, pin the panel sections to the top of each body section matching the triple notches and raw edges.</li>" & vbCrLf
        sBodyText += "<li>Top stitch along the single notched foldline to hold the panels in place.</li>" & vbCrLf
        sBodyText += "<li>On the RIGHT side of each body, pin the handles centering them between the filled rectangle markings and matching the raw edges on the bottom.</li>" & vbCrLf
        sBodyText += "<li>Stitch the handles close to each edge.</li>" & vbCrLf
        sBodyText += "<li>Press the triple notched seam allowance under on the on remaining two panel sections.</li>" & vbCrLf
        sBodyText += "<li>With the panel WRONG side to the body RIGHT side, pin the panel sections to the bottom of each body section matching the singles notches and raw edges.</li>" & vbCrLf
        sBodyText += "<li>Top stitch along the triple notched foldline to hold the panels in place.</li>" & vbCrLf
        ' The safety strap is stitched to the wrong side of the body before the sides are joined,
        ' while that side is still open to reach.
        sBodyText += "<li>On the WRONG side of one body section, stitch the safety strap securely in place in the desired location.  Attach a leash hook to the other end of the safety strap.</li>" & vbCrLf
        sBodyText += "<li>If desired, attach a zipper around the top and sides of one side panel and the top and sides of one body to allow one end to open.</li>" & vbCrLf
        sBodyText += "<li>Pin and stitch the left and right seams of the two sides to the body section matching the filled circle markings.</li>" & vbCrLf
        ' The top goes on with the zipper closed, so the inside and outside halves stay aligned
        ' while their seams are sewn.
        sBodyText += "<li>With the zipper closed and RIGHT sides together, pin and stitch the top zippered section the top of the body and sides matching the double and triple notches.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the carrier bottom to the bottom of the body and sides matching the raw edges and single notches.</li>" & vbCrLf
        sBodyText += "<li>Clean finish the seams.</li>" & vbCrLf
        sBodyText += "<li>Attach a shoulder strap to each side panel, if desired.</li>" & vbCrLf
        sBodyText += "<li>Insert a padded bottom piece, if desired.</li>" & vbCrLf
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the bicycle carrier sheet: six cut items, including webbing and buckles, and
    ''' twenty-one steps. The outer shell and the lining are built in two parallel passes, and the
    ''' flap is attached last.
    ''' </summary>
    Friend Sub GuideSheetBicycleCarrier(ByRef sBodyText As String)
        'Difficulty Level
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf


        'Patterns to Cut
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText += "<ul class=""list-body"">" & vbCrLf
        sBodyText += "<li class=""blue-arrow"">Bicycle Carrier Body  - Cut 2 in fashion fabric; cut 2 in lining; cut 2 in padding, if desireds</li>" & vbCrLf
        sBodyText += "<li class=""red-arrow"">Bicycle Carrier Bottom - Cut 1 in fashion fabric; cut 1 in lining; cut 1 in padding, if desired; cut 1 in stiffeners</li>" & vbCrLf
        sBodyText += "<li class=""green-arrow"">Bicycle Carrier Flap - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""pink-arrow"">Bicycle Carrier Side Panel - Cut 2 in fashion fabric; cut 2 in lining; cut 2 in padding, if desireds</li>" & vbCrLf
        sBodyText += "<li class=""purple-arrow"">Webbing - width as desireds</li>" & vbCrLf
        ' The count is part of the item text, not markup, so changing the number of buckles means
        ' editing this string.
        sBodyText += "<li class=""gold-arrow"">3 Squeeze buckless</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText += "<ol>" & vbCrLf
        sBodyText += "<li>Attach any desired pockets to the flap at this time.</li>" & vbCrLf
        sBodyText += "<li>Attach any desired inside or outside pockets to the carrier body at this time.  Pockets can be positioned on both side panels and the carrier front, if desired.  Pockets can be closed with zippers, snaps, buttons, or Velcro as desired.</li>" & vbCrLf
        ' This step leaves strap placement to the maker ("where necessary"), so no marking is
        ' named for it, unlike most other attachment steps.
        sBodyText += "<li>For the straps that secure the carrier to the bicycle, cut webbing and attach oval rings or squeeze buckles to the back of the carrier positioning them where necessary to attach to the bicycle.  Stitch several times to secure the webbing.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT SIDES together, pin and stitch the two flaps together along the sides and the shaped bottom leaving the top edge with the circle marking open.</li>" & vbCrLf
        sBodyText += "<li>Turn the flap right side out and press flat.  Top stitch around the flap.</li>" & vbCrLf
        sBodyText += "<li>Cut a short piece of webbing and attach one side of the squeeze buckle to the flap at the filled circle marking.</li>" & vbCrLf
        sBodyText += "<li>Cut a short piece of webbing and attach the other side of the squeeze buckle to at the filled circle marking on one carrier body piece.</li>" & vbCrLf
        sBodyText += "<li>Baste padding to the front and back carrier body and side panels, if desired.</li>" & vbCrLf
        ' The shell is assembled here, and the lining repeats the same two seams a few steps
        ' later, leaving one side open for turning.
        sBodyText += "<li>With RIGHT sides together, pin and stitch the left and right sides of the carrier side panels to the left and right sides of the carrier bodys matching the single notches.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the carrier bottom to the carrier body and side panels matching the rectangle markings and pivoting at each corner.  Clip the corners and trim the seams.</li>" & vbCrLf
        sBodyText += "<li>Insert the stiffener for the bottom trim the seam allowances to fit.   Insert padding, if desired.</li>" & vbCrLf
        sBodyText += "<li>If desired, stitch straps with squeeze buckles or a leash hook to the inside of the lining on the carrier back body to hold your pet inside the carrier.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the left and right sides of the carrier side panel linings to the left and right sides of the carrier body linings matching the single notches.  s</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the carrier lining bottom to the carrier lining front, back, and side panels matching the rectangle markings and pivoting at each corner.  Leave one side open for turning the carrier right side out.   Clip corners and trim seams.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the lining to the carrier body and side panels around the top matching the raw edges.</li>" & vbCrLf
        sBodyText += "<li>Turn the carrier right side out and place the lining down inside the carrier.</li>" & vbCrLf
        sBodyText += "<li>Slip stitch the opening closed.</li>" & vbCrLf
        ' The flap is stitched on after the lining is closed, so its raw edge is covered only by
        ' the press-and-topstitch in the step that follows.
        sBodyText += "<li>Center the flap with the flap placement line along the placement line on the back carrier body with the raw edge facing up.   s</li>" & vbCrLf
        sBodyText += "<li>Stitch across the flap placement line.  Trim the seam.  s</li>" & vbCrLf
        sBodyText += "<li>Press the flap up and over the raw edge and top stitch in place to cover the raw edge.</li>" & vbCrLf
        sBodyText += "<li>Tack the lining in several places inside the carrier to keep it in place.</li>" & vbCrLf
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the hands-free carrier sheet: four cut items and twenty steps. The webbing lengths
    ''' are set in the steps themselves, measured against the wearer, rather than in the cut list.
    ''' </summary>
    Friend Sub GuideSheetHandsFreeCarrier(ByRef sBodyText As String)
        'Difficulty Level
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        'Patterns to Cut
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText += "<ul class=""list-body"">" & vbCrLf
        sBodyText += "<li class=""blue-arrow"">Carrier Upper Back - Cut 1 in fashion fabric; cut 1 in linings</li>" & vbCrLf
        sBodyText += "<li class=""red-arrow"">Carrier Lower Back - Cut 1 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""green-arrow"">Carrier Pouch - Cut 1 in fashion fabric; cut 1 in linings</li>" & vbCrLf
        sBodyText += "<li class=""pink-arrow"">Carrier Bottom - Cut 1 in fashion fabric; cut 1 in lining; cut 1 in padding, if desireds</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText += "<ol>" & vbCrLf
        ' The first eight steps fit the strap and waist webbing and buckles before any panels are
        ' joined, since the webbing ends are stitched to the marked raw edges of the separate back
        ' pieces.
        sBodyText += "<li>Cut two of webbing long enough to go over your shoulders, crisscross in back, and attach to the top side of the carrier.  Add a few inches for adjustability.</li>" & vbCrLf
        sBodyText += "<li>Pin one end of each webbing piece to the X markings on the top of the carrier upper back piece matching raw edges.  Stitch securely in place.</li>" & vbCrLf
        sBodyText += "<li>Attach one end of a squeeze buckle to the other end of each long piece of webbing threading it through the squeeze buckle so that the straps are adjustable.</li>" & vbCrLf
        sBodyText += "<li>Cut two smalls of webbing and attach the other end of a squeeze buckle to the X markings at the top of the carrier lower back matching the raw edges.  Stitch securely in place.</li>" & vbCrLf
        sBodyText += "<li>Cut one piece of webbing long enough to go around your waist from one side of the carrier to the other.   Add a few inches for adjustability.</li>" & vbCrLf
        sBodyText += "<li>Stitch one end of the waist webbing on one side of the lower back piece at the X marking matching the raw edges.  Stitch securely in place. s</li>" & vbCrLf
        sBodyText += "<li>Attach one end of a squeeze buckle to the other end of waist webbing threading it through the squeeze buckle so that the straps are adjustable.</li>" & vbCrLf
        sBodyText += "<li>Cut small piece of webbing and attach the other end of a squeeze buckle to the X marking on the other side of the bottom of the carrier lower back matching the raw edges.  Stitch securely in place.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the upper back to the lower back matching the circle markings.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the lining upper back to the lining lower back matching the circle markings.</li>" & vbCrLf
        ' The shell pouch seam is left open between the small circles for the drawstring, while
        ' the lining pouch seam in the next step is stitched closed; the casing formed later
        ' relies on that opening.
        sBodyText += "<li>With RIGHT sides together, pin and stitch the left and right sides of the pouch to the lower back matching the circle and filled rectangle markings leaving the seam open between the small circle markings for the drawstring.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the left and right sides of the pouch lining to the lower back  lining matching the circle and filled rectangle markings.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the pouch bottom to the pouch matching the raw edges and the single notch to the center of the pouch at the bottom.</li>" & vbCrLf
        sBodyText += "<li>Repeat to attach the pouch bottom lining to the pouch lining.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin the lining to the carrier matching the notches and raw edges.</li>" & vbCrLf
        sBodyText += "<li>Stitch the lining to the carrier leaving a small opening for turning.</li>" & vbCrLf
        sBodyText += "<li>Trim the seam and turn the pouch right side out and press.</li>" & vbCrLf
        sBodyText += "<li>Slip stitch the opening closed.</li>" & vbCrLf
        ' The casing is formed only after turning and closing, and the drawstring step after it
        ' needs this casing.
        sBodyText += "<li>Top stitch across the two black lines on the pouch to form the drawstring casing.</li>" & vbCrLf
        sBodyText += "<li>Insert the drawstring through the casing and knot on both sides or stitch one side at the sideseam to prevent it from pulling out.</li>" & vbCrLf
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the backpack harness sheet: six cut items and sixteen steps. A note tells the reader
    ''' to build two backpacks, so each step is done twice, although each is listed once.
    ''' </summary>
    Friend Sub GuideSheetBackpackHarness(ByRef sBodyText As String)
        'Difficulty Level
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        'Patterns to Cut
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText += "<ul class=""list-body"">" & vbCrLf
        ' The front, back, bottom and side panel items each give counts for both fashion fabric
        ' and lining, while the flap is cut four times in fashion fabric only.
        sBodyText += "<li class=""blue-arrow"">Back Pack Front  - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText += "<li class=""red-arrow"">Back Pack Back  - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText += "<li class=""green-arrow"">Back Pack Bottom - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText += "<li class=""pink-arrow"">Back Pack Flap - Cut 4 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""purple-arrow"">Back Pack Side Panel - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText += "<li class=""gold-arrow"">Webbing - Cut as indicated on design sheets</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        ' The note is a <p> placed inside the step cell ahead of the <ol>, so it renders above
        ' step 1 and takes no number. Its <span> has no class, so "NOTE:" gets only default span
        ' styling.
        sBodyText += "<p><span>NOTE:</span>  Assemble two separate backpacks using the steps below.  Webbing and squeeze buckles are used to connect the backpacks and secure them to your pet.</p>" & vbCrLf
        sBodyText += "<ol>" & vbCrLf
        sBodyText += "<li>Attach any desired pockets to the flap at this time.</li>" & vbCrLf
        sBodyText += "<li>Attach any desired inside or outside pockets to the body at this time.  Pockets can be positioned on both side panels and the carrier front, if desired.  Pockets can be closed with zippers, snaps, buttons, or Velcro as desired.</li>" & vbCrLf
        sBodyText += "<li>For the over straps, pin the over strap webbing to the top of the backpack back matching the raw edges and X markings.  Stitch securely in place.</li>" & vbCrLf
        sBodyText += "<li>For the under strap, pin the under strap webbing to the bottom of the backpack back matching the raw edges and X markings.  Stitch securely in place.</li>" & vbCrLf
        sBodyText += "<li>For the front straps, pin the front strap webbing to the left and right sides of the backpack back matching the raw edges and X markings.  Stitch securely in place.</li>" & vbCrLf
        ' These two steps split the buckle halves between the two backpacks, which is how the
        ' note's joined pair is formed.
        sBodyText += "<li>Attach one side of the squeeze buckles to the other ends of the webbing on one backpack threading the webbing through the buckle to make it adjustable.</li>" & vbCrLf
        sBodyText += "<li>Attach the other side of the squeeze buckles to the other ends of the webbing on the other backpack threading the webbing through the buckle to make it adjustable.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT SIDES together, pin and stitch the two flaps together along the sides and the shaped bottom leaving the top edge with the circle marking open.</li>" & vbCrLf
        sBodyText += "<li>Turn the flap right side out and press flat.  Top stitch around the flap.</li>" & vbCrLf
        sBodyText += "<li>Cut a short piece of webbing and attach one side of the squeeze buckle to the flap at the filled circle marking.</li>" & vbCrLf
        sBodyText += "<li>Cut a short piece of webbing and attach the other side of the squeeze buckle to the front at the filled circle marking.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the left and right sides of the backpack side panels to the left and right sides of the backpack bodys matching the single notches.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the backpack bottom to the backpack body and side panels matching the rectangle markings and pivoting at each corner.  Clip the corners and trim the seams.  Finish the seams.</li>" & vbCrLf
        sBodyText += "<li>Insert the stiffener for the bottom, if desired. s</li>" & vbCrLf
        ' The flap goes on last, after the body is complete, and the second line of stitching in
        ' the next step sits 1/8 inch from this seam.
        sBodyText += "<li>With RIGHT sides together, pin the flap to the top of the backpack back matching the circle markings and stitch.</li>" & vbCrLf
        sBodyText += "<li>Stitch again 1/8 inch (.3 cm) from the seam line.  Trim and finish the seam.</li>" & vbCrLf
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the treat bag sheet: two cut items and ten steps.
    ''' </summary>
    Friend Sub GuideSheetTreatBag(ByRef sBodyText As String)
        'Difficulty Level
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        'Patterns to Cut
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText += "<ul class=""list-body"">" & vbCrLf
        ' The body and bottom items give separate counts for fashion fabric, lining and foam; the
        ' base layering step below uses all three bottom pieces.
        sBodyText += "<li class=""blue-arrow"">Bag Body  - Cut 2 in fashion Fabric; Cut 1 in linings</li>" & vbCrLf
        sBodyText += "<li class=""red-arrow"">Bag Bottom - Cut 1 in fashion fabric; cut 1 in lining; cut 1 in foam paddings</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText += "<ol>" & vbCrLf
        ' The base layers are basted together first, so the bottom is joined to the body as one
        ' piece two steps later.
        sBodyText += "<li>With WRONG sides together, pin and baste the bag base sections together sandwiching the foam in between the outside fabric and the lining.</li>" & vbCrLf
        sBodyText += "<li>Attach outside pockets at this time.</li>" & vbCrLf
        ' The shell side seams are left open between the small circles, and the casing made later
        ' depends on that gap; the lining seams in the next step are stitched fully.
        sBodyText += "<li>With RIGHT sides together, pin and stitch the sideseams of the bag matching the small circle markings leaving the seam open between the small circles.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the sideseams of the lining matching the small circle markings.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT SIDES together, pin and stitch the bag bottom to the bag body matching the circle markings.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the lining to the bag around the top edge.</li>" & vbCrLf
        sBodyText += "<li>Trim the seam and clip the curves.</li>" & vbCrLf
        ' The casing is topstitched only after the lining is turned in, since it is stitched
        ' through both layers between the two casing lines.
        sBodyText += "<li>Turn the lining to the inside of the bag and topstitch around the two casing lines between the small circles to create the drawstring casing.</li>" & vbCrLf
        sBodyText += "<li>Insert drawstring.</li>" & vbCrLf
        sBodyText += "<li>Hand stitch the lining into place around the bag bottom.</li>" & vbCrLf
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the placemat sheet, rated "Super Easy": one cut item and two steps, the shortest
    ''' sheet here. It still writes all three heading rows, so it has the same structure as the
    ''' longer sheets.
    ''' </summary>
    Friend Sub GuideSheetPlacemats(ByRef sBodyText As String)
        'Difficulty Level
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Super Easy</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        'Patterns to Cut
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText += "<ul class=""list-body"">" & vbCrLf
        ' One item offers two cutting choices in a single line, and the first step applies only to
        ' the second choice.
        sBodyText += "<li class=""blue-arrow"">Cut 1 from pre-quilted fabric or vinyl or cut 2 from fashion fabric and 1 from battings</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText += "<ol>" & vbCrLf
        sBodyText += "<li>If using fashion fabric, sandwich the batting between the two layers of fabric.</li>" & vbCrLf
        sBodyText += "<li>Bind edges of the placemat with double folded bias binding, trim, or decorative stitching, as desired.</li>" & vbCrLf
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the sofa bed sheet: three cut items and nine steps.
    ''' </summary>
    Friend Sub GuideSheetSofaBed(ByRef sBodyText As String)
        'Difficulty Level
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        'Patterns to Cut
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText += "<ul class=""list-body"">" & vbCrLf
        sBodyText += "<li class=""blue-arrow"">Sofa Bed Bolster - Cut 1 in fashion fabrics</li>" & vbCrLf
        ' The item text is written as it stands; changing it changes the page only.
        sBodyText += "<li class=""red-arrow"">Soft Bed End - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""green-arrow"">Sofa Bed Cover - Cut 2 in fashion fabric; cut 1 in battings</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText += "<ol>" & vbCrLf
        ' The cover is stitched with the batting laid on top and is then turned, so the batting
        ' ends up between the two cover layers.
        sBodyText += "<li>With RIGHT sides together, pin the two sofa bed covers together matching the raw edges and notches.  Lay the batting on top and stitch around the cover on the left and right sides and the bottom leaving the top with the double notches open.</li>" & vbCrLf
        sBodyText += "<li>Trim the seams and turn the cover right side out sandwiching the batting in between and press.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin the sofa cover to the sofa bolster matching the raw edges, double notches, and rectangle markings.</li>" & vbCrLf
        sBodyText += "<li>Stitch the entire seam.  Trim the seam.</li>" & vbCrLf
        ' The bolster is folded around the finished cover, and the seam is left open between the
        ' rectangle markings; that gap is later used both for turning and for stuffing.
        sBodyText += "<li>With RIGHT sides together, fold the bolster in half matching the raw edges, double notches, and rectangle markings and sandwiching the sofa cover inside the bolster.  Be sure not to catch the sofa cover in the seams when stitching.</li>" & vbCrLf
        sBodyText += "<li>Stitch the seam from each end to the rectangle markings leaving the center section open for turning.</li>" & vbCrLf
        sBodyText += "<li>Pin and stitch the sofa bed ends to each end of the bolster matching the small circle markings.</li>" & vbCrLf
        sBodyText += "<li>Trim the seams and turn the sofa bed right side out.</li>" & vbCrLf
        sBodyText += "<li>Stuff the bolster with batting and slip stitch or top stitch the opening closed.</li>" & vbCrLf
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the pet house sheet: four cut items, a note about stiffeners, and fifteen steps.
    ''' </summary>
    Friend Sub GuideSheetPetHouse(ByRef sBodyText As String)
        'Difficulty Level
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        'Patterns to Cut
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText += "<ul class=""list-body"">" & vbCrLf
        sBodyText += "<li class=""blue-arrow"">House Front and Back - Cut 2 from quilted fashion fabric;  cut 1 in linings</li>" & vbCrLf
        sBodyText += "<li class=""red-arrow"">House Sides - Cut 2 from quilted fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""green-arrow"">House Bottom - Cut 1 from quilted fashion fabrics</li>" & vbCrLf
        sBodyText += "<li class=""pink-arrow"">House Roof - Cut 2 from quilted fashion fabrics</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        ' The note is appended straight after the cut list and before the Construction heading
        ' row, so on the page it follows the cut list. In the backpack sheet, by contrast, the
        ' note opens the step cell.
        sBodyText += "<p><span>NOTE:</span>  Depending upon the dimensions of the house, you may need cardboard or other stiffeners to hold it up.</p>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText += "<ol>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin the lining to the house front matching the raw edges and entrance markings.</li>" & vbCrLf
        sBodyText += "<li>Stitch around the entrance markings.</li>" & vbCrLf
        ' The measurement is plain text; changing units or values means editing the string, as
        ' nothing computes it.
        sBodyText += "<li>Slash on the inside of the rectangle marking the entrance and trim the fabric away to within 1/2 inch (.6 cm) of the seam line.</li>" & vbCrLf
        sBodyText += "<li>Turn the lining to the inside and press.</li>" & vbCrLf
        sBodyText += "<li>Top stitch around the entrance to hold the lining in place.</li>" & vbCrLf
        sBodyText += "<li>Pin the house side panels to the house front and back matching the single notches, rectangle, and circle markings.</li>" & vbCrLf
        sBodyText += "<li>Stitch the left and right side seams.</li>" & vbCrLf
        sBodyText += "<li>Trim and finish the seams.</li>" & vbCrLf
        ' The bottom is joined only after the side seams, since it is pinned to the sides, front
        ' and back together.
        sBodyText += "<li>Pin and stitch the bottom of the house to the sides, front, and backs matching the circle markings.</li>" & vbCrLf
        sBodyText += "<li>Trim and finish the seams.</li>" & vbCrLf
        ' The roof is assembled and bound as a separate unit before it is pinned to the house in
        ' the step after next.
        sBodyText += "<li>To make the roof, pin and stitch the two roof sections together matching the double notches.  Trim and finish the seam.</li>" & vbCrLf
        sBodyText += "<li>Finish the entire perimeter of the roof with bias binding or other trim as desired.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin the roof to the house matching the rectangle and filled circle markings.</li>" & vbCrLf
        sBodyText += "<li>Trim and finish the seams.</li>" & vbCrLf
        sBodyText += "<li>Insert padded bottom for bedding, if desired.</li>" & vbCrLf
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the harness sheet, rated "Moderately Easy": four cut items and fourteen steps.
    ''' </summary>
    Friend Sub GuideSheetHarness(ByRef sBodyText As String)
        'Difficulty Level
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Difficulty Level: </span>Moderately Easy</p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        'Patterns to Cut
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText += "<ul class=""list-body"">" & vbCrLf
        sBodyText += "<li class=""blue-arrow"">Harness Body - Cut 1 in fashion fabric; Cut 1 in lining; Cut 1 in padding, if desired</li>" & vbCrLf
        sBodyText += "<li class=""red-arrow"">Handle - Cut 1 in fashion fabric</li>" & vbCrLf
        ' The pocket is listed as optional, but the pocket steps in the construction list are not
        ' marked optional and still take numbers.
        sBodyText += "<li class=""green-arrow"">Pocket - optional - Cut 2 in fashion fabric</li>" & vbCrLf
        sBodyText += "<li class=""pink-arrow"">Webbing or self-made straps for chest and neck</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        'Construction
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""2"">" & vbCrLf
        sBodyText += "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText += "<ol>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, fold the handle in half lengthwise.  Stitch the two short ends and the long side leaving an opening for turning.</li>" & vbCrLf
        sBodyText += "<li>Trim the seams, turn right side out and press.  Top stitch around the handle to close the opening.</li>" & vbCrLf
        ' The D-ring webbing is only pinned here; it is secured in the next step, when the handle
        ' ends are stitched over it.
        sBodyText += "<li>Cut two short pieces of webbing and insert into each of two D-rings.  Pin the webbing to the rectangle markings on each side of the harness body.</li>" & vbCrLf
        sBodyText += "<li>Position the handle on the harness body matching the rectangle marking symbols.  Stitch the two short ends securely to the harness body catching the webbing in the seams.</li>" & vbCrLf
        sBodyText += "<li>Fold the seam allowances to the inside of the long end of each of the two pocket sections and press.  Attach a zipper or velcro for closing the pocket.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin and stitch the two short ends of the pocket.  Trim the seams and turn right side out.</li>" & vbCrLf
        sBodyText += "<li>With RIGHT sides together, pin the pocket to the bottom end of the harness body matching the raw edges.</li>" & vbCrLf
        sBodyText += "<li>Attach webbing or straps to the left and right sides of the harness body at the neck and chest.  Stitch to secure.</li>" & vbCrLf
        ' The lining is sewn on last, after the handle, pocket and straps are attached, so its
        ' seam encloses their raw ends inside the harness body.
        sBodyText += "<li>With RIGHT sides together, pin the harness body lining to the harness matching the raw edges and sandwiching the pocket inside the harness body.</li>" & vbCrLf
        sBodyText += "<li>Stitch around the harness body leaving an opening for turning.</li>" & vbCrLf
        sBodyText += "<li>Trim the seams and cut the corners on the diagonal to remove bulk.</li>" & vbCrLf
        sBodyText += "<li>Turn right side out and press.</li>" & vbCrLf
        sBodyText += "<li>Stitch the opening closed.</li>" & vbCrLf
        ' The closing tags after this step end the list, cell and row opened for the construction
        ' steps, finishing the sheet.
        sBodyText += "<li>Attach buckles or velcro to the straps.</li>" & vbCrLf
        sBodyText += "</ol>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub

End Module
