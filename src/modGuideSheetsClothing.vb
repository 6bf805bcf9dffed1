''' <summary>
''' Builds the HTML body of sewing guide sheets, one garment or accessory per Sub, by appending
''' fixed table rows to a caller-owned string passed ByRef. Every Sub emits the same sequence: a
''' difficulty line, a Patterns to Cut heading with a bulleted piece list, then a Construction
''' heading with a numbered step list. The shirt, tee shirt and tank Subs first add a divider image
''' row. The Subs share no state and never inspect the incoming text, so their rows appear in call
''' order. The output holds only table rows, so the string must sit inside a table element to render
''' as intended.
''' </summary>
Module modGuideSheetsClothing

    ''' <summary>
    ''' Appends the guide for a muslin test garment, rated Easy, with a two-piece cut list and five
    ''' numbered steps. Friend scope limits callers to the same assembly. Each statement reassigns
    ''' sBodyText to its old value plus one line of markup. Because the parameter is ByRef, every
    ''' reassignment lands in the caller's variable, so after a normal return it holds its earlier
    ''' text followed by exactly these rows. A Nothing argument acts as an empty string under the
    ''' &amp; operator, so the result is then just this block. Calling the Sub twice appends the
    ''' same rows twice.
    ''' </summary>
    Friend Sub GuideSheetTestGarment(ByRef sBodyText As String)
        ' .NET strings are immutable, so each & builds a new string and copies all the text
        ' accumulated so far, and the cost of every statement grows with the length of the
        ' caller's string. For example, starting from 2,000 characters and adding about 60 per
        ' line over the 34 statements here copies roughly 100,000 characters in total. A caller
        ' string ten times longer makes most of those copies close to ten times larger.
        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' In a VB string literal each doubled quote yields one quote mark, so this line emits a td
        ' start tag whose colspan attribute is 2, followed by CR LF. The vbCrLf on every line only
        ' breaks the generated HTML into readable source lines. Browsers treat it as whitespace
        ' between tags, so it has no visible effect.
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        ' The rating is plain text after the textLabel span, so it can be edited without touching
        ' the markup. Across the module it takes five values: Super Easy, Very Easy, Easy,
        ' Moderately Easy and Difficult. Nothing here checks or sorts them, so any wording is
        ' accepted as is.
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        ' Headings and lists sit in separate rows with separate cells, so changing a heading's
        ' text never disturbs the list markup that follows. Each row can be moved as a unit as
        ' long as its opening and closing lines move together.
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        ' The label is element content, not an attribute value, so the trailing colon and any
        ' spacing inside the span are rendered as written.
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' The list cell carries the textStepBody class, while the heading cells above carry none.
        ' Every Sub repeats these class names as separate literals, so renaming a class means
        ' editing it in every Sub. Nothing here checks the names, so a mismatch shows up only in
        ' the rendered page.
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        ' Opens the bulleted cut list. Its end tag must come before the cell and row are closed.
        ' If that nesting is broken, browsers repair it by their own rules, and the rest of the
        ' sheet can shift into the wrong cell.
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        ' There is one list item per pattern piece, with a colour class chosen by position:
        ' blue-arrow first, red-arrow second, and across the module green, pink, purple and gold
        ' follow in that order. Adding a piece means appending the next class in that sequence.
        ' The piece name, count and fabric form one free-text string after the dash.
        sBodyText = sBodyText & "<li class=""blue-arrow"">Shirt Body - Cut 2 in muslin or similar fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Shirt Legs - Cut 2 in muslin or similar fabrics</li>" & vbCrLf
        ' Closes the list, cell and row in the reverse of the order they were opened. This keeps
        ' the markup balanced, so the next row can be appended directly.
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        ' This label row has the same shape as the cut-list heading; only the text differs, so the
        ' two headings render alike.
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' This cell spans three columns, one more than the heading and list cells above. Under the
        ' HTML table model, a single row with colspan 3 gives the whole table at least three
        ' columns.
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        ' Browsers number ordered-list items from 1 in source order, so the printed step numbers
        ' are not stored anywhere. Inserting or removing a step renumbers every later one. Any
        ' step text that refers back, such as a repeat instruction, must still point at the right
        ' earlier steps after the change.
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Step text is written into the HTML exactly as typed, with no encoding. A literal &
        ' or < added to any step must therefore be written as &amp; or &lt;, or the browser
        ' will read it as markup.
        sBodyText = sBodyText & "<li>Trim the seam allowances along the neckline and hemline.</li>" & vbCrLf
        ' Runs of spaces in normal HTML text collapse to one, so the double spaces between
        ' sentences here and in many other steps render as single spaces. Adding or removing them
        ' changes nothing on the page.
        sBodyText = sBodyText & "<li>To make the legs easier to sew, slash along the middle line between the dart legs through the outside and inside circles.  Cut out the inside circle for the leg opening.  The  larger outside circle is the seam line for the legs.</li>" & vbCrLf
        ' This step sews the legs to the opening cut out in the step above, so the two must keep
        ' this order. The same pair of instructions recurs, with small changes, in several other
        ' Subs that have legs.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the top of each leg to the leg opening on the body matching the seam lines (outside circle on the shirt body) and small circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the leg and shirt body matching the single notches, the dart legs, and small circle markings.  Stitch the legs together continuing on through the dart to the underseam.</li>" & vbCrLf
        ' This is the last of the five steps. The underseam runs through the leg darts, so it
        ' follows the leg seams.
        sBodyText = sBodyText & "<li>Stitch the long underseam from the neckline to the hemline matching the darts.</li>" & vbCrLf
        ' Closing the list, then the cell, then the row mirrors the opening order. The string
        ' therefore ends balanced, and another Sub's rows can follow immediately.
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the shirt guide, rated Moderately Easy: a divider image row, three pattern pieces
    ''' and twenty numbered steps. Output is built as in the test garment Sub, one reassignment per
    ''' line, and nothing is returned; the caller reads the result from its own variable. Of the
    ''' rows added, only the image row has no counterpart in that Sub.
    ''' </summary>
    Friend Sub GuideSheetShirt(ByRef sBodyText As String)
        ' The image row comes first, ahead of the difficulty line. Only the shirt, tee shirt and
        ' tank Subs emit it, so the other sheets start directly with their rating.
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        ' The source path is relative, so it resolves against the address of whatever page finally
        ' shows this HTML, and the image must sit in an images folder there. The literal "
        ' alt=""""" yields an alt attribute with an empty value, because each doubled quote
        ' produces one quote mark. Under HTML, an empty alt marks the image as decorative.
        sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png""" & " class=""center""" & " alt=""""" & " /></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        ' Same rating row as the test garment, with Moderately Easy as its text; the span markup
        ' around it is unchanged.
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Moderately Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Shirt Body - Cut 2 in fashion fabrics</li>" & vbCrLf
        ' Four collar pieces match the construction. Step three joins two sections into one
        ' collar, step four turns it, and step five repeats those steps for a second collar.
        sBodyText = sBodyText & "<li class=""red-arrow"">Shirt Collar - Cut 4 in fashion fabrics</li>" & vbCrLf
        ' Green is the third arrow class, after blue and red, which is the order every cut list in
        ' the module uses.
        sBodyText = sBodyText & "<li class=""green-arrow"">Shirt Legs - Cut 2 in fashion fabric or rib knit</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        ' Twenty steps follow in groups: pockets, collar (two to seven), closure extension (eight
        ' to thirteen), legs (fourteen to seventeen) and finishing (eighteen to twenty). Several
        ' later steps warn not to catch the collars, which only makes sense once the collars
        ' exist, so the groups must keep this order.
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Make and attach pockets to the shirt body, if desired.</li>" & vbCrLf
        ' The collar group begins by folding one neck edge. That folded edge is what step seven
        ' later pins over the seam line, so the fold must come before the collar is stitched.
        sBodyText = sBodyText & "<li>To make the collar, fold up the seam allowance on ONE neck edge with the rectangle marking and press.  You may have to clip the seam allowances.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the two collar sections together along the two short ends and curved unmarked seamlines.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the collar right side out and press.</li>" & vbCrLf
        ' This repeat instruction has no content of its own. It refers to steps two to four, so
        ' those must stay directly above it.
        sBodyText = sBodyText & "<li>Repeat to form two collars.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin and stitch the collar to the neckline.  Trim the neck seam and clip the neck seam at the center lines.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the seam allowances inside the collar, pin the folded edge of the neckline over the seam line, and stitch in place.  Stitch in the ditch" & ChrW(&H9D) & " or hand stitch, as desired.</li>" & vbCrLf
        ' The closure-extension group, steps eight to thirteen, appears with near-identical
        ' wording in the tank, dress and sailor dress Subs, and with small changes in the sundress
        ' Sub. Each copy is a separate literal, so an edit here is not carried to the others.
        sBodyText = sBodyText & "<li>Interface the closure extension from the center line to the seamline, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the closure extension back along the foldline matching the top and bottom seamlines.  Be certain not to catch the collars.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top and bottom seamlines from the center line to the folded edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the closure extension right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn under the seam allowance along the center seam and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Topstitch the closure extension in place along the seam line previously pressed under making certain not to catch the collars.</li>" & vbCrLf
        ' The leg group starts with the slash-and-cut instruction. Its circles define the opening
        ' and seam line used by the next two leg steps, so it must precede them.
        sBodyText = sBodyText & "<li>To make the legs easier to sew, slash along the middle line between the dart legs through the outside and inside circles.  Cut out the inside circle for the leg opening.  The  larger outside circle is the seam line for the legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom unmarked edge of each legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the top of each leg to the leg opening on the body matching the seam lines (outside circle on the shirt body) and small circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the leg and shirt body matching the single notches, the dart legs, and small circle markings.  Stitch the legs together continuing on through the dart to the underseams.</li>" & vbCrLf
        ' The underseam runs from the neckline to the hemline through the leg darts, so it follows
        ' the leg steps. Its warning about the collars depends on the collars attached in step
        ' six.
        sBodyText = sBodyText & "<li>Stitch the long underseam from the neckline to the hemline matching the darts and making certain not to catch the collars.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom edge of the shirts.</li>" & vbCrLf
        ' This is the last of the twenty steps; the closing lines below restore the nesting opened
        ' for the list.
        sBodyText = sBodyText & "<li>Add buttons, Velcro, or snaps, as desired, to the extension to close the shirts.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the tee shirt guide: a divider image row, an Easy rating, four knit pieces and
    ''' twelve steps. It has no closure-extension or collar-construction groups. Instead, the collar
    ''' and the lower band are folded strips stretched onto the garment, and the final underseam
    ''' joins both bands.
    ''' </summary>
    Friend Sub GuideSheetTeeShirt(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png""" & " class=""center""" & " alt=""""" & " /></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Tee Shirt Body - Cut 1 on fold in stretch knits only</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Tee Shirt Collar - Cut 1 in rib knit</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Tee Shirt Lower Band - Cut 1 in rib knit</li>" & vbCrLf
        ' Pink is the fourth arrow class in the fixed sequence and is used once a cut list reaches
        ' four pieces.
        sBodyText = sBodyText & "<li class=""pink-arrow"">Tee Shirt Legs - Cut 2 in stretch knits only</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        ' Twelve steps follow: pockets, legs (two to five), collar band (six to eight), lower band
        ' (nine to eleven) and the underseam. The underseam is last because it runs from one band
        ' to the other, so both must already be attached.
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Make and attach pockets to the tee shirt body, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>To make the legs easier to sew, slash along the middle line between the dart legs through the outside and inside circles.  Cut out the inside circle for the leg opening.  The  larger outside circle is the seam line for the legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the lower unmarked edge of the front legs.</li>" & vbCrLf
        ' Here the leg-attachment step adds a sentence about stretching the leg to fit. The shirt
        ' Sub's copy lacks it, so the two versions are not interchangeable when text is copied
        ' between Subs.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the top of each leg to the leg opening on the body matching the seam lines (outside circle on the tee shirt body) and small circle markings.  The legs are cut smaller than the leg openings and should be stretched slightly to fit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the leg and tee shirt body matching the single notches, the dart legs, and small circle markings.  Stitch the legs together continuing on through the dart to the underseam.</li>" & vbCrLf
        ' The collar fold must come before step seven, which pins the folded collar to the
        ' neckline. The extra spaces inside this sentence collapse to one when rendered.
        sBodyText = sBodyText & "<li>With WRONG sides together, fold the collar in half   lengthwise matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the collar to the neckline matching the rectangle markings.  The collar is cut shorter than the neckline and should be stretched to fit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam and press the collar up.</li>" & vbCrLf
        ' The lower-band group, steps nine to eleven, mirrors the collar group: fold, pin with
        ' stretch, then stitch, trim and press.
        sBodyText = sBodyText & "<li>With WRONG sides together, fold the lower band in half lengthwise matching the filled rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lower band to the hemline matching the rectangle markings.  The lower band is cut shorter than the hemline and should be stretched to fit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the lower band to the hemline.  Trim the seam and press the lower band down.</li>" & vbCrLf
        ' This twelfth step is the last item; after it, only the end tags of the list, cell and
        ' row remain.
        sBodyText = sBodyText & "<li>Stitch the long underseam from the neck band to the lower band matching the darts and raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the tank guide: a divider image row, a Moderately Easy rating, the same three pieces
    ''' as the shirt, and fourteen steps. The steps begin with pockets and the closure extension,
    ''' followed by the leg group and finishing.
    ''' </summary>
    Friend Sub GuideSheetTank(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div><img src=""images/grdGreenLg.png""" & " class=""center""" & " alt=""""" & " /></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Moderately Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        ' The cut list is textually identical to the shirt Sub's, line for line. It is held in
        ' separate literals, so editing one does not change the other.
        sBodyText = sBodyText & "<li class=""blue-arrow"">Shirt Body - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Shirt Collar - Cut 4 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Shirt Legs - Cut 2 in fashion fabric or rib knit</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        ' Fourteen steps follow: pockets, closure extension (two to seven), legs (eight to
        ' eleven), then underseam, hem and fastening.
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Make and attach pockets to the shirt body, if desired.</li>" & vbCrLf
        ' The closure-extension group matches the shirt Sub's steps eight to thirteen word for
        ' word. Here it is numbered two to seven because it follows the pocket step directly.
        sBodyText = sBodyText & "<li>Interface the closure extension from the center line to the seamline, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the closure extension back along the foldline matching the top and bottom seamlines.  Be certain not to catch the collars.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top and bottom seamlines from the center line to the folded edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the closure extension right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn under the seam allowance along the center seam and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Topstitch the closure extension in place along the seam line previously pressed under making certain not to catch the collars.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>To make the legs easier to sew, slash along the middle line between the dart legs through the outside and inside circles.  Cut out the inside circle for the leg opening.  The  larger outside circle is the seam line for the legs.</li>" & vbCrLf
        ' Hemming each leg comes before attachment in the next step, in the same order as the
        ' shirt Sub.
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom unmarked edge of each legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the top of each leg to the leg opening on the body matching the seam lines (outside circle on the shirt body) and small circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the leg and shirt body matching the single notches, the dart legs, and small circle markings.  Stitch the legs together continuing on through the dart to the underseams.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the long underseam from the neckline to the hemline matching the darts and making certain not to catch the collars.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom edge of the shirts.</li>" & vbCrLf
        ' The fourteenth and final step fastens the extension built in steps two to seven.
        sBodyText = sBodyText & "<li>Add buttons, Velcro, or snaps, as desired, to the extension to close the shirts.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the hoodie guide, with no image row: an Easy rating, four pieces and thirteen steps.
    ''' The body, legs and lower band follow the tee shirt's knit construction, and a two-piece hood
    ''' takes the place of the rib-knit collar.
    ''' </summary>
    Friend Sub GuideSheetHoodie(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Shirt Body - Cut 1 on fold in stretch knits only</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Hood - Cut 2</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Shirt Lower Band - Cut 1 in rib knit</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""pink-arrow"">Shirt Legs - Cut 2 in rib knit</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Make and attach pockets to the shirt body, if desired.</li>" & vbCrLf
        ' The slash-and-cut instruction is split across this step and the next. The hoodie's leg
        ' group therefore has one more numbered item than the shirt Sub's, and the step numbers
        ' below reflect that split.
        sBodyText = sBodyText & "<li>To make the legs easier to sew, slash along the middle line between the dart legs through the outside and inside circles.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Cut out the inside circle for the leg opening. The larger outside circle is the seam line for the legs.</li>" & vbCrLf
        ' Each leg is folded lengthwise before step five sews it to the body, and no separate
        ' leg-hem step appears in this list.
        sBodyText = sBodyText & "<li>With WRONG sides together, fold the each leg in half lengthwise matching the rectangle markings and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the top of each leg to the leg opening on the body matching the seam lines (outside circle on the shirt body) and small circle markings.  The legs are cut smaller than the leg openings and should be stretched slightly to fit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the leg and shirt body matching the single notches, the dart legs, and small circle markings.  Stitch the legs together continuing on through the dart to the underseam.</li>" & vbCrLf
        ' Hood group, steps seven to nine. The two hood pieces are joined at center back before
        ' the hood is pinned to the neckline, so the seam step must come first.
        sBodyText = sBodyText & "<li>With RIGHT sides together, stitch the hood sections along the center back seam.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the hood to the neckline matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim and finish the seam and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With WRONG sides together, fold the lower band in half lengthwise matching the filled rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lower band to the hemline matching the rectangle markings.  The lower band is cut shorter than the hemline and should be stretched to fit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the lower band to the hemline.  Trim the seam and press the lower band down.</li>" & vbCrLf
        ' The underseam is last because it runs from the neck to the lower band attached in steps
        ' ten to twelve.
        sBodyText = sBodyText & "<li>Stitch the long underseam from the neck band to the lower band matching the darts and raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the dress guide: Moderately Easy, four pieces and twenty-four steps. A gathered
    ''' skirt is joined to the body in steps two to five. The collar, closure-extension and leg
    ''' groups then follow in the shirt Sub's order, and the list ends with the skirt hem and
    ''' fastening.
    ''' </summary>
    Friend Sub GuideSheetDress(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Moderately Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Dress Bodice - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Dress Collar - Cut 4 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Dress Legs - Cut 2 in fashion fabric or rib knit</li>" & vbCrLf
        ' Pink, fourth in the arrow sequence, marks the skirt; these are the pieces the basting
        ' steps gather.
        sBodyText = sBodyText & "<li class=""pink-arrow"">Dress Skirt - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Make and attach pockets to the dress body, if desired.</li>" & vbCrLf
        ' Step four pulls the basting line stitched here to gather the skirt, so this step must
        ' come before the skirt is pinned in step three.
        sBodyText = sBodyText & "<li>Stitch a line of basting stitches on the skirt waistline between the filled rectangle and filled circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the skirt to the dress body matching the centers, rectangle, and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pull the basting thread to gather the skirt waistline and pin.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the skirt to the dress body.</li>" & vbCrLf
        ' Collar group, steps six to eleven. As in the shirt Sub, it builds one collar from two
        ' sections and then repeats.
        sBodyText = sBodyText & "<li>To make the collar, fold up the seam allowance on ONE neck edge with the rectangle marking and press.  You may have to clip the seam allowance.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the two collar sections together along the two short ends and curved unmarked seamline.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the collar right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Repeat to form two collars.  s</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin and stitch the collar to the neckline.  Trim the neck seam and clip the neck seam at the center line.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the seam allowances inside the collar, pin the folded edge of the neckline over the seam line, and stitch in place.  Stitch in the â€œditchâ€" & ChrW(&H9D) & " or hand stitch, as desired.</li>" & vbCrLf
        ' Closure-extension group, steps twelve to seventeen. Its warnings name a single collar,
        ' where the shirt Sub's copy uses the plural.
        sBodyText = sBodyText & "<li>Interface the closure extension from the center line to the seamline, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the closure extension back along the foldline matching the top and bottom seamlines.  Be certain not to catch the collar.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top and bottom seamlines from the center line to the folded edge.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the closure extension right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn under the seam allowance along the center seam and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Topstitch the closure extension in place along the seam line previously pressed under making certain not to catch the collar.</li>" & vbCrLf
        ' Leg group, steps eighteen to twenty-one, using the shared slash-and-cut wording.
        sBodyText = sBodyText & "<li>To make the legs easier to sew, slash along the middle line between the dart legs through the outside and inside circles.  Cut out the inside circle for the leg opening.  The  larger outside circle is the seam line for the legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom unmarked edge of each leg.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the top of each leg to the leg opening on the body matching the seam lines (outside circle on the shirt body) and small circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the leg and shirt body matching the single notches, the dart legs, and small circle markings.  Stitch the legs together continuing on through the dart to the underseam.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the long underseam from the neckline to the hemline matching the darts and making certain not to catch the collar.</li>" & vbCrLf
        ' The hem names the skirt, because the skirt attached in step five now forms the lower
        ' edge; this takes the place of the shirt Sub's body hem.
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom edge of the skirt.</li>" & vbCrLf
        ' This twenty-fourth item ends the list.
        sBodyText = sBodyText & "<li>Add buttons, Velcro, or snaps, as desired, to the extension to close the dress.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the gathered skirt guide: Very Easy, two pieces cut on fold and ten steps. The skirt
    ''' is gathered onto a tummy band. The band is then folded, stitched and turned to enclose the
    ''' waist seam before fastenings are added.
    ''' </summary>
    Friend Sub GuideSheetGatheredSkirt(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Very Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        ' Both pieces are cut on the fold, and no step joins separate skirt halves.
        sBodyText = sBodyText & "<li class=""blue-arrow"">Skirt - Cut 1 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Skirt Tummy Band - Cut 1 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Step three pulls this basting to gather the skirt. It is stitched before step two pins
        ' the skirt to the band, so the thread is already in place when gathering starts.
        sBodyText = sBodyText & "<li>Stitch a line of basting stitches on the skirt waistline between the circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the skirt to the tummy band matching the centers and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pull the basting thread to gather the skirt waistline and pin.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the skirt to the tummy band between the circle markings.</li>" & vbCrLf
        ' Steps five to eight build the band around the seam made in step four: fold, stitch the
        ' ends, turn, then press the allowance under.
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the tummy band in half lengthwise matching the raw edges and circles.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch from the circle to each end and along each short side of the tummy band.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tummy band right side out.  s</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn the tummy band seam allowance under along the long side and press.</li>" & vbCrLf
        ' Step nine encloses the skirt seam using the edge pressed under in step eight, so that
        ' pressing step must stay directly before it.
        sBodyText = sBodyText & "<li>Sandwich the skirt seam inside the tummy band and stitch the tummy seam allowance to enclose the skirt seam.</li>" & vbCrLf
        ' The tenth and final step adds fastenings to the band ends.
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps to each end of the tummy band overlapping as needed.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the vest guide: Easy, three pieces each cut in both fashion fabric and lining, and
    ''' twelve steps. The fabric and lining layers are assembled separately, the straps are basted
    ''' on, then the lining is stitched to the vest and the whole piece is turned.
    ''' </summary>
    Friend Sub GuideSheetVest(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        ' Each entry names two cuts separated by a semicolon, one in fashion fabric and one in
        ' lining. The lining cuts are the pieces joined in steps two and nine.
        sBodyText = sBodyText & "<li class=""blue-arrow"">Vest Body - Cut 1 on fold in fashion fabric; cut 1 on fold in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Vest Neck Straps - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Vest Tummy Strap - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Steps one and two join the shoulders to the neck straps, once for the fabric and once
        ' for the lining, so both layers match before they meet in step nine.
        sBodyText = sBodyText & "<li>Pin and stitch the vest shoulder seams to the vest neck straps matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin and stitch vest lining shoulder seams to the vest lining neck straps matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the seams.</li>" & vbCrLf
        ' Tummy-strap group, steps four to seven. The same four sentences appear in several other
        ' Subs as separate literals.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the tummy strap lining to the tummy strap matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top, bottom, and unmarked side of the tummy strap leaving the end with the circle markings open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Repeat to form two tummy straps.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tummy straps right side out.</li>" & vbCrLf
        ' The straps are basted on in step eight, before the lining is added in step nine. They
        ' therefore lie between fabric and lining when step ten stitches around the vest.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and baste the tummy straps to each side of the vest matching the raw edges and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lining to the vest matching the raw edges and circle markings.</li>" & vbCrLf
        ' The opening left here is what step eleven turns the vest through.
        sBodyText = sBodyText & "<li>Stitch around the vest leaving a small opening in the bottom of the vest.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the vest right side out and press.</li>" & vbCrLf
        ' The twelfth and final step names the neck strap and tummy straps as fastening points.
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps as desired to the neck strap and tummy straps to close the vest.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the pajama guide: Moderately Easy, five knit pieces and twenty-one steps. The legs
    ''' and collar follow the tee shirt pattern. Separate back pant legs and two tummy straps are
    ''' then added, and the remaining edges are finished.
    ''' </summary>
    Friend Sub GuideSheetPajamas(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Moderately Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Pajama Body - Cut 2 in stretch knits only</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Pajama Collar - Cut 1 in rib knit</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Pajama Tummy Band - Cut 4 in stretch knits only</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""pink-arrow"">Pajama Front Legs - Cut 2 in stretch knits only</li>" & vbCrLf
        ' Purple is the fifth arrow class and appears only in cut lists with at least five pieces.
        sBodyText = sBodyText & "<li class=""purple-arrow"">Pajama Back Legs - Cut 2 in stretch knits only</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Twenty-one steps follow: legs (one to four), back seam, collar (six to eight),
        ' underseam, back pant legs (ten to fourteen), tummy straps (fifteen to nineteen), then
        ' fastening and final hem.
        sBodyText = sBodyText & "<li>To make the legs easier to sew, slash along the middle line between the dart legs through the outside and inside circles.  Cut out the inside circle for the leg opening.  The  larger outside circle is the seam line for the legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the lower unmarked edge of the front legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the top of each leg to the leg opening on the body matching the seam lines (outside circle on the pajama body) and small circle markings.  The legs are cut smaller than the leg openings and should be stretched slightly to fit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the leg and pajama body matching the single notches, the dart legs, and small circle markings.  Stitch the legs together continuing on through the dart to the underseam.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the center back seam.</li>" & vbCrLf
        ' The collar must be folded here before step seven stretches it onto the neckline.
        sBodyText = sBodyText & "<li>With WRONG sides together, fold the collar in half  matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the collar to the neckline matching the rectangle markings.  The collar is cut shorter than the neckline and should be stretched to fit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam and press the collar up.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the underseam from the neckline to the hemline matching the darts.</li>" & vbCrLf
        ' The back pant legs are hemmed at the bottom and the top in steps ten and eleven, before
        ' step twelve pins them on.
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom of the back pant legs on the pajama pant legs and the separate back pant legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the top of separate back pant legs (the single notched edge).  Elastic can be stitch across the top of the back pant legs, if desired.  Cut elastic slight smaller than the measurement of the notched edge.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the back pant legs to the pant body matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the left and right sides of the back pant legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the back pant legs right side out.</li>" & vbCrLf
        ' This tummy-strap wording matches the vest Sub's four-step group. The step that follows
        ' it stitches the straps on rather than basting them, and no lining step comes after.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the tummy strap lining to the tummy strap matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top, bottom, and unmarked side of the tummy strap leaving the end with the circle markings open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Repeat to form two tummy straps.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tummy straps right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the tummy straps to each side of the pajamas matching the raw edges and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps, as desired to close the tummy strap.</li>" & vbCrLf
        ' This twenty-first step is last and comes after every piece has been attached.
        sBodyText = sBodyText & "<li>Clean finish and hem the remaining raw edges of the pajama around the tail section and the tummy section.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the raincoat guide: Easy, four pieces (three of them with linings) and eighteen
    ''' steps. After the back seam and shoulders, a hood is built and attached. Tummy straps are
    ''' then made and basted on, and the lining is stitched around, turned and closed.
    ''' </summary>
    Friend Sub GuideSheetRaincoat(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Raincoat Body - Cut 2 fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Raincoat Neck Straps - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Raincoat Tummy Strap - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""pink-arrow"">Raincoat Hood - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' The section left open between the X markings is the leash slit named in the text; no
        ' later step stitches it closed.
        sBodyText = sBodyText & "<li>Stitch the center back seam leaving the seam open between the X markings for the leash slit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin and stitch the raincoat shoulder seams to the  neck straps matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin and stitch raincoat lining shoulder seams to the raincoat lining neck straps matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the seams.</li>" & vbCrLf
        ' Hood group, steps five to eight: seam the hood, hem its front edge, attach it to the
        ' neck, then trim.
        sBodyText = sBodyText & "<li>Stitch the overhead seam on the hood.  Trim the seam.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the center front of the hood.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the neck edge of the hood to the neck edge of the raincoat matching the center seams and the single notch to the raincoat shoulder seam.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the neck seam.</li>" & vbCrLf
        ' Tummy-strap group, steps nine to thirteen. It ends with basting, so the straps sit
        ' between raincoat and lining when step fifteen stitches around.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the tummy strap lining to the tummy strap matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top, bottom, and unmarked side of the tummy strap leaving the end with the circle markings open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Repeat to form two tummy straps.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tummy straps right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and baste the tummy straps to each side of the raincoat matching the raw edges and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lining to the raincoat matching the raw edges and circle markings.</li>" & vbCrLf
        ' The opening left here is used to turn the raincoat in step sixteen and is closed in step
        ' seventeen, so these three steps must stay in this order.
        sBodyText = sBodyText & "<li>Stitch around the raincoat leaving a small opening in the side of the raincoat.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the raincoat right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the opening closed.</li>" & vbCrLf
        ' The eighteenth and final step names the neck strap and tummy straps as fastening points.
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps as desired to the neck strap and tummy straps to close the raincoat.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the sweater guide: Easy, four knit pieces and thirteen steps. Its text matches the
    ''' hoodie Sub step for step, except that a folded rib-knit collar band (steps seven to nine)
    ''' replaces the hood.
    ''' </summary>
    Friend Sub GuideSheetSweater(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Sweater Body - Cut 1 on fold in stretch knits only</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Sweater Collar - Cut 1 in rib knit</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Sweater Lower Band - Cut 1 in rib knit</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""pink-arrow"">Sweater Legs - Cut 2 in rib knit</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Pockets come first. The slash-and-cut wording is then split across steps two and three,
        ' as in the hoodie Sub.
        sBodyText = sBodyText & "<li>Make and attach pockets to the sweater body, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>To make the legs easier to sew, slash along the middle line between the dart legs through the outside and inside circles.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Cut out the inside circle for the leg opening. The larger outside circle is the seam line for the legs.</li>" & vbCrLf
        ' The legs are folded lengthwise here before step five stretches them onto the leg
        ' openings.
        sBodyText = sBodyText & "<li>With WRONG sides together, fold the each leg in half lengthwise matching the rectangle markings and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the top of each leg to the leg opening on the body matching the seam lines (outside circle on the sweater body) and small circle markings.  The legs are cut smaller than the leg openings and should be stretched slightly to fit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the leg and sweater body matching the single notches, the dart legs, and small circle markings.  Stitch the legs together continuing on through the dart to the underseam.</li>" & vbCrLf
        ' Collar band group, steps seven to nine: fold, stretch onto the neckline, then trim and
        ' press.
        sBodyText = sBodyText & "<li>With WRONG sides together, fold the collar in half lengthwise matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the collar to the neckline matching the rectangle markings.  The collar is cut shorter than the neckline and should be stretched to fit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam and press the collar up.</li>" & vbCrLf
        ' Lower-band group, steps ten to twelve, worded identically to the tee shirt and hoodie
        ' Subs.
        sBodyText = sBodyText & "<li>With WRONG sides together, fold the lower band in half lengthwise matching the filled rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lower band to the hemline matching the rectangle markings.  The lower band is cut shorter than the hemline and should be stretched to fit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the lower band to the hemline.  Trim the seam and press the lower band down.</li>" & vbCrLf
        ' The underseam runs from the neck band to the lower band, so both bands must already be
        ' attached and this step stays last.
        sBodyText = sBodyText & "<li>Stitch the long underseam from the neck band to the lower band matching the darts and raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the winter coat guide: Easy, four pieces each cut in fabric and lining, and
    ''' twenty-one steps. Back seams and neck straps come first, then a lined collar with a
    ''' drawstring casing. Tummy straps follow, and the lining is stitched around, turned and closed
    ''' at the end.
    ''' </summary>
    Friend Sub GuideSheetWinterCoat(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Winter Coat Body - Cut 2 fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Winter Coat Neck Straps - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Winter Coat Collar - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""pink-arrow"">Winter Coat Tummy Strap - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' The coat and its lining both get a back seam, with the same slit left open between the X
        ' markings.
        sBodyText = sBodyText & "<li>Stitch the center back seam on the winter coat and on the lining from the neckline down to the hemline leaving the seam open between the X markings for the leash slit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the seams open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the center front seams on the coat neck strap and the lining neck strap matching the double notches and the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the neck straps to the winter coat and the lining matching the circle and rectangle markings.</li>" & vbCrLf
        ' Collar group, steps five to eleven. The outer collar and lining sides are stitched, the
        ' lining is set inside, and the top seam is stitched and turned. A casing is then sewn, a
        ' drawstring inserted, and the collar attached to the neck.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the left and right sides of the collar matching the double notches.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the left and right sides of the collar lining matching the double notches.  Stitch the left side leaving the seam open between the small circle markings.  Stitch the right side.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, place the lining inside the collar matching the top and bottom raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the top collar unmarked seam.  Trim the seam and turn the collar right side out and press the lining to the inside of the collar.</li>" & vbCrLf
        ' Step nine stitches the casing lines through both layers, so the channel exists before
        ' step ten inserts the drawstring.
        sBodyText = sBodyText & "<li>To form the casing, stitch through both thicknesses along the casing lines.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Insert a drawstring and tie the ends.</li>" & vbCrLf
        ' Step eleven attaches the collar only after its casing and drawstring are in place.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the neck edge of the collar to the neck edge of the coat matching the center seams and the rectangle marking to the coat shoulder seam.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the tummy strap lining to the tummy strap matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top, bottom, and unmarked side of the tummy strap leaving the end with the circle markings open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Repeat to form two tummy straps.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tummy straps right side out.</li>" & vbCrLf
        ' The straps are basted on in step sixteen, so they sit between coat and lining when step
        ' eighteen stitches around.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and baste the tummy straps to each side of the winter coat matching the raw edges and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lining to the winter coat matching the raw edges and circle markings.</li>" & vbCrLf
        ' Step eighteen leaves an opening, which step nineteen uses for turning and step twenty
        ' closes.
        sBodyText = sBodyText & "<li>Stitch around the winter coat leaving a small opening in the side of the winter coat.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the winter coat right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the opening closed.</li>" & vbCrLf
        ' The twenty-first and final step names only the tummy straps as fastening points.
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps as desired to the  tummy straps to close the winter coat.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the union suit guide: Moderately Easy, five pieces and sixteen steps. After the back
    ''' seam and neck band, it adds separate front and back pant legs, two tummy straps, fastening
    ''' and final hemming. It has no slash-and-cut leg group.
    ''' </summary>
    Friend Sub GuideSheetUnionSuit(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Moderately Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Union Suit Body - Cut 2 in stretch knits only</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Union Suit Neck Band - Cut 1 in rib knit</li>" & vbCrLf
        ' Four tummy-band pieces are listed, and step twelve repeats the strap assembly to form
        ' two straps.
        sBodyText = sBodyText & "<li class=""green-arrow"">Union Suit Tummy Band - Cut 4 in stretch knits only</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""pink-arrow"">Union Suit Front Legs - Cut 2 in stretch knits only</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""purple-arrow"">Union Suit Back Legs - Cut 2 in stretch knits only</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the center back seam.</li>" & vbCrLf
        ' Neck band group, steps two to four, worded like the pajama collar group with neck band
        ' in place of collar.
        sBodyText = sBodyText & "<li>With WRONG sides together, fold the neck band in half  matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the neck band to the neckline matching the rectangle markings.  The neck band is cut shorter than the neckline and should be stretched to fit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam and press the neck band up.</li>" & vbCrLf
        ' Pant-leg group, steps five to nine. It covers both front and back legs, where the pajama
        ' Sub covers only back legs.
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom of the front and back pant legs on the union suit pant legs and the separate front back pant legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the top of separate front and back pant legs (the single notched edge).  Elastic can be stitch across the top of the front and back pant legs, if desired.  Cut elastic slight smaller than the measurement of the notched edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the front and back pant legs to the union suit body matching the rectangle and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the left and right sides of the front and back pant legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the front back pant legs right side out.</li>" & vbCrLf
        ' Tummy-strap group, steps ten to thirteen; step fourteen then attaches the straps to the
        ' body.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the tummy strap lining to the tummy strap matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top, bottom, and unmarked side of the tummy strap leaving the end with the circle markings open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Repeat to form two tummy straps.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tummy straps right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the tummy straps to each side of the pajamas matching the raw edges and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps, as desired to the neck strap and tummy strap.</li>" & vbCrLf
        ' The sixteenth and final step finishes the raw edges that remain once all pieces are
        ' attached.
        sBodyText = sBodyText & "<li>Clean finish and hem the remaining raw edges of the union suit around the tail section, the curved under seam, and the tummy section.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the tuxedo guide, the only one rated Difficult, with eight pieces and thirty-four
    ''' steps, the longest list in the module. Shirt and jacket are joined along with their linings.
    ''' Collar, cuffs, legs and tummy straps are then added before the lining is stitched and
    ''' turned. A separate bow tie is built in steps twenty-six to thirty-four and attached last.
    ''' </summary>
    Friend Sub GuideSheetTuxedo(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Difficult</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        ' This is the first of eight pieces, the longest cut list in the module.
        sBodyText = sBodyText & "<li class=""blue-arrow"">Tuxedo Shirt - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Tuxedo Jacket - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Tuxedo Collar - Cut 4 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""pink-arrow"">Tuxedo Front Legs - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""purple-arrow"">Tuxedo Tummy Straps - Cut 2 in fashion fabric; cut 4 in linings</li>" & vbCrLf
        ' Gold is the sixth arrow class and appears only in this cut list.
        sBodyText = sBodyText & "<li class=""gold-arrow"">Tuxedo Bow Tie - Cut 1 in fashion fabrics</li>" & vbCrLf
        ' After gold the sequence starts again: the seventh and eighth pieces reuse blue-arrow and
        ' green-arrow, so arrow colours in this list are not unique per piece.
        sBodyText = sBodyText & "<li class=""blue-arrow"">Tuxedo Bow Tie Knot - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Tuxedo French Cuffs - Cut 4 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Steps one and two join shirt to jacket in both fabric and lining, so the later lining
        ' steps work with two matched layers.
        sBodyText = sBodyText & "<li>With RIGHT sides together, stitch the shirt to the jacket and the shirt lining to the jacket lining at the shoulder seams matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, stitch the shirt to the jacket and the shirt lining to the jacket lining along the seam below the front leg opening matching the circle markings.</li>" & vbCrLf
        ' Collar group, steps three to five, joining the upper and under collar sections before
        ' attaching them to both necklines.
        sBodyText = sBodyText & "<li>To make the collar, pin and stitch the upper collar sections to the under collar section along the two short ends and curved unmarked seamline.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the collar right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin and stitch the collar to the left and right necklines matching the rectangle markings.  Trim the neck seam.</li>" & vbCrLf
        ' French cuff group, steps six to ten. The two cuff layers are stitched, turned and sewn
        ' to the front legs before step twelve attaches the legs to the body.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the upper french cuff to the under french cuff matching the notches and raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the french cuff between the small circle markings leaving the top notched edge open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the cuffs right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the cuffs to the lower edge of the front legs match the notches and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish the seams and press the cuffs down.</li>" & vbCrLf
        ' Leg group, steps eleven to fourteen, using the shared slash-and-cut wording.
        sBodyText = sBodyText & "<li>To make the legs easier to sew, slash along the middle line between the dart legs through the outside and inside circles.  Cut out the inside circle for the leg opening.  The  larger outside circle is the seam line for the legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the top of each leg to the leg opening on the body matching the seam lines (outside circle on the shirt body) and small circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the leg and shirt body matching the single notches, the dart legs, and small circle markings.  Stitch the legs together continuing on through the dart to the underseam.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the long underseam from the neckline to the hemline matching the darts and making certain not to catch the collar.</li>" & vbCrLf
        ' Tummy-strap group, steps fifteen to nineteen. It ends with basting, so the straps lie
        ' inside the seam stitched in step twenty-one.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the tummy strap lining to the tummy strap matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top, bottom, and unmarked side of the tummy strap leaving the end with the circle markings open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Repeat to form two tummy straps.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tummy straps right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and baste the tummy straps to each side of the jacket matching the raw edges and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lining to the shirt/jacket matching the raw edges and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the shirt/jacket leaving a small opening in the bottom of the for turning.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the shirt/jacket right side out and press.</li>" & vbCrLf
        ' The lining's leg opening is cut only after the turning in step twenty-two, and step
        ' twenty-four then stitches it around the garment's leg opening.
        sBodyText = sBodyText & "<li>Cut out the inside circle for the leg opening on the shirt/jacket lining.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the leg opening on the lining around the leg opening of the shirt/jacket.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps to the center back to close the tuxedo.</li>" & vbCrLf
        ' Bow-tie group, steps twenty-six to thirty-four: the tie body (twenty-six to
        ' twenty-nine), the knot (thirty and thirty-one) and the assembly (thirty-two to
        ' thirty-four).
        sBodyText = sBodyText & "<li>To make the bow tie, fold the tie in half lengthwise with RIGHT sides together.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around both short ends and the long side of the tie leaving a small opening for turning.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tie right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the tie and stitch the opening closed.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, stitch the right and left sides of the knot.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the knot right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Fold the tie in half width wise matching the short ends and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Wrap the knot around the center of the tie matching the small circle markings.  Bring the short ends of the knot together in the center of the back of the tie and stitch to hold in place.</li>" & vbCrLf
        ' The final step attaches the finished bow tie, so it depends on every bow-tie step above
        ' it.
        sBodyText = sBodyText & "<li>Attach the bow tie to the shirt front at the neck.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the cape guide: Super Easy, two pieces and thirteen steps. The cape and its lining
    ''' each get a back seam, and a collar with ties is built from four pieces and attached. The
    ''' lining is then stitched around, turned and closed.
    ''' </summary>
    Friend Sub GuideSheetCape(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Super Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        ' Four cape pieces supply both the cape and its lining, which steps one and two each close
        ' with a center back seam.
        sBodyText = sBodyText & "<li class=""blue-arrow"">Cape - Cut 4 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Cape Collar and Tie - Cut 4 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT SIDES together, stitch the cape center back seam from neck to hemline matching the filled circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT SIDES together, stitch the lining center back seam from neck to hemline matching the filled circle markings.</li>" & vbCrLf
        ' Collar group, steps three to seven. The short ends are joined, then collar and lining
        ' are stitched around with the neck edge left open, and finally clipped, trimmed and
        ' turned.
        sBodyText = sBodyText & "<li>To make the collar, stitch the short notched collar ends together on the collar and the collar lining.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim and press the seams open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the collar and the collar lining matching the raw edges and marking symbols.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the entire collar and tie leaving the neckline edge open between the circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clip the seams at the circle markings.  Trim the seams and turn the tie ends right side out.</li>" & vbCrLf
        ' Step eight pins the collar's open neck edge from step six to the cape; the basting in
        ' step nine is optional.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the neck edge of the collar to the neck edge of the cape matching the center back seams and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Baste in place, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together pin the lining to the cape matching raw edges and marking symbols.</li>" & vbCrLf
        ' The turning opening left in step eleven is closed in step thirteen.
        sBodyText = sBodyText & "<li>Stitch around the entire lining leaving a small opening for turning.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the cape right side out.</li>" & vbCrLf
        ' This thirteenth step ends the list.
        sBodyText = sBodyText & "<li>Press and stitch the opening closed.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the sundress guide: Easy, three pieces and eighteen steps. A gathered skirt is
    ''' attached first, then the closure extension, edge finishing and underseam. Finally, two
    ''' folded straps are made and stitched to the bodice.
    ''' </summary>
    Friend Sub GuideSheetSundress(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Sundress Bodice - Cut 2 in fashion fabrics</li>" & vbCrLf
        ' The straps are cut on the fold; steps fourteen and fifteen then fold and stitch each one
        ' into a tube.
        sBodyText = sBodyText & "<li class=""red-arrow"">Sundress Straps - Cut 2 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Sundress Skirt - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Skirt-gathering group, steps one to four, worded as in the dress Sub.
        sBodyText = sBodyText & "<li>Stitch a line of basting stitches on the skirt waistline between the filled rectangle and filled circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the skirt to the dress body matching the centers, rectangle, and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pull the basting thread to gather the skirt waistline and pin.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the skirt to the dress body.</li>" & vbCrLf
        ' Closure group, steps five to ten. No collar is cut for this garment, and its topstitch
        ' step carries no collar warning.
        sBodyText = sBodyText & "<li>Interface the closure extension from the center line to the seamline, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the closure extension back along the foldline matching the top and bottom seamlines.  s</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top and bottom seamlines from the center line to the folded edge.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the closure extension right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn under the seam allowance along the center seam and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Topstitch the closure extension in place along the seam line previously pressed.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the upper edge of the sundress.</li>" & vbCrLf
        ' The underseam runs only to the bodice hemline, with the skirt below already attached in
        ' step four.
        sBodyText = sBodyText & "<li>Stitch the underseam from the top of the dress bodice to the bodice hemline.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom edge of the skirt.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>To make the straps, with RIGHT sides together, fold each strap in half lengthwise.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the long side of each strap.  Trim the seam and turn right side out.</li>" & vbCrLf
        ' Strap placement follows the bodice circle markings, and stitching follows in step
        ' seventeen.
        sBodyText = sBodyText & "<li>Position the straps on the dress bodice matching the circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the straps to the dress bodice.</li>" & vbCrLf
        ' The eighteenth and final step fastens the closure extension from steps five to ten.
        sBodyText = sBodyText & "<li>Add buttons, Velcro, or snaps, as desired, to the closure extension to close the sundress.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the pants guide: Easy, three pieces and twelve steps. The legs are hemmed and
    ''' attached first. Two tummy straps are then made and attached, fastenings added, and the
    ''' remaining edges finished.
    ''' </summary>
    Friend Sub GuideSheetPants(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Pants - Cut 1 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Pants Legs - Cut 2 in fashion fabrics</li>" & vbCrLf
        ' Four tummy-band pieces are listed, and step eight repeats the strap steps to make two
        ' straps.
        sBodyText = sBodyText & "<li class=""green-arrow"">Pants Tummy Band - Cut 4 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Leg group, steps one to five, using the same structure as the pajama and union suit Subs
        ' use for their separate pant legs.
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom of the legs on the pants body and the separate pant legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the top of pant separate pant legs (the single notched edge).  Elastic can be stitch across the top of the pant legs, if desired.  Cut elastic slight smaller than the measurement of the notched edge.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the pant legs to the pant body matching the rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the left and right sides of the legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the pant legs right side out.</li>" & vbCrLf
        ' Tummy-strap group, steps six to nine; step ten then stitches the straps on.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the tummy strap lining to the tummy strap matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top, bottom, and unmarked side of the tummy strap leaving the end with the circle markings open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Repeat to form two tummy straps.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tummy straps right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the tummy straps to each side of the pants matching the raw edges and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps, as desired to close the tummy straps.</li>" & vbCrLf
        ' This twelfth step ends the list.
        sBodyText = sBodyText & "<li>Clean finish and hem the remaining raw edges of the pants around the tail section and the tummy section.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the paw protector guide: Super Easy, two pieces and six steps, with no fabric named
    ''' in the cut list. Hook tape is sewn to half the pieces, and loop tape is caught in the seam
    ''' as the pairs are stitched. The protectors are then turned and hemmed.
    ''' </summary>
    Friend Sub GuideSheetPawProtectors(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Super Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        ' Four front and four back pieces pair into two front and two back protectors, since step
        ' two joins one taped piece to one plain piece.
        sBodyText = sBodyText & "<li class=""blue-arrow"">Front Paw Protectors - Cut 4</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Back Paw Protectors - Cut 4</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Tape goes onto two of each four pieces first, so step two has one taped and one plain
        ' piece to pair.
        sBodyText = sBodyText & "<li>Sew the hook side of Velcro face up to the right side of 2 front paw protectors and 2 back paw protectors just below the X markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin one piece with Velcro and one piece without matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>In between these twos of fabric, insert the loop side of the Velcro with the loop side facing away from the hook side of the Velcro just below the X markings.</li>" & vbCrLf
        ' Leaving the top open here is what allows the turning in step five.
        sBodyText = sBodyText & "<li>Sew around the paw protectors leaving the top side open. Catch one edge of the loop side of the Velcro in the seam, but leave the other edge free.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn each paw protector right-side out.</li>" & vbCrLf
        ' The sixth and final step makes lining optional.
        sBodyText = sBodyText & "<li>Clean finish and hem the top edge or line the paw protectors, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the evening coat guide: Easy, five pieces and twenty-two steps. It follows the
    ''' raincoat sequence but replaces the hood with a collar (steps five to seven). It also adds a
    ''' gathered ruffle (steps eight to twelve) around the outer edge before the tummy straps and
    ''' lining.
    ''' </summary>
    Friend Sub GuideSheetEveningCoat(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Evening Coat Body - Cut 2 fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Evening Coat Neck Straps - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Evening Coat Tummy Strap - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""pink-arrow"">Evening Coat Collar - Cut 2 in fashion fabrics</li>" & vbCrLf
        ' Four ruffle pieces cut on fold are joined end to end in step eight to make one long
        ' strip.
        sBodyText = sBodyText & "<li class=""purple-arrow"">Evening Coat Ruffle - Cut 4 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the center back seam leaving the seam open between the X markings for the leash slit.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin and stitch the evening coat shoulder seams to the  neck straps matching the circle and rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin and stitch evening coat lining shoulder seams to the evening coat lining neck straps matching the  circle and rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the seams.</li>" & vbCrLf
        ' Collar group, steps five to seven, joining two sections into one collar.
        sBodyText = sBodyText & "<li>To make the collar, pin and stitch the two collar sections together along the two short ends and curved unmarked seamline.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the collar right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin and stitch the collar to the neckline matching the filled rectangle markings.  Trim the neck seam and clip the neck seam at the center line.</li>" & vbCrLf
        ' Ruffle group: join, fold and press, baste, pin, then pull the basting to gather and
        ' stitch. The basting in step ten must come before the gathering in step twelve.
        sBodyText = sBodyText & "<li>To make the ruffle, stitch the short ends of the four ruffle sections together to form one long ruffle.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With WRONG sides together, fold the ruffle in half lengthwise and press the ruffle.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch a basting stitch along one long side of the ruffle.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin the ruffle to the evening coat matching the raw edges and the rectangle markings on the neck strap.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pull the basting thread to gather the ruffle along the entire outside edge of the evening coat to gather the ruffle evenly.  Stitch the ruffle to the evening coat.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the tummy strap lining to the tummy strap matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top, bottom, and unmarked side of the tummy strap leaving the end with the circle markings open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Repeat to form two tummy straps.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tummy straps right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and baste the tummy straps to each side of the evening coat matching the raw edges and circle markings.</li>" & vbCrLf
        ' Step eighteen requires ruffle, straps and collar to stay inside, so all three must
        ' already be attached by the steps above.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lining to the evening coat matching the raw edges and circle markings.  Make sure to keep the ruffle, tummy straps, and collar sandwiched inside.</li>" & vbCrLf
        ' The opening left here is used to turn the coat in step twenty and is closed in step
        ' twenty-one.
        sBodyText = sBodyText & "<li>Stitch around the evening coat leaving a small opening in the side of the evening coat.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the evening coat right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the opening closed.</li>" & vbCrLf
        ' The twenty-second and final step names the neck strap and tummy straps as fastening
        ' points.
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps as desired to the neck strap and tummy straps to close the evening coat.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the sailor dress guide: Moderately Easy, four pieces and twenty-two steps. It
    ''' follows the dress Sub, but pleats the skirt instead of gathering it and ends with an
    ''' optional bow on the collar.
    ''' </summary>
    Friend Sub GuideSheetSailorDress(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Moderately Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Sailor Dress Bodice - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Sailor Dress Collar - Cut 4 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Sailor Dress Legs - Cut 2 in fashion fabric or rib knit</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""pink-arrow"">Sailor Dress Skirt - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Pleating replaces the dress Sub's basting and gathering, so the skirt group here has
        ' three steps instead of four.
        sBodyText = sBodyText & "<li>To make the pleats, fold each pleat on the black center line and bring the red lines on each side of the black line together.  Press the pleats and stitch down, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the skirt to the dress body matching the centers, rectangle, and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the skirt to the dress body.</li>" & vbCrLf
        ' Collar group, steps four to eight. The repeat instruction shares an item with turning
        ' and pressing, so this group is one item shorter than the dress Sub's.
        sBodyText = sBodyText & "<li>To make the collar, fold up the seam allowance on ONE neck edge with the rectangle marking and press.  You may have to clip the seam allowance.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the two collar sections together along the two short ends and curved unmarked seamline.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the collar right side out and press.  Repeat to form two collars.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin and stitch the collar to the neckline.  Trim the neck seam and clip the neck seam at the center line.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the seam allowances inside the collar, pin the folded edge of the neckline over the seam line, and stitch in place.  Stitch in the â€œditchâ€" & ChrW(&H9D) & " or hand stitch, as desired.</li>" & vbCrLf
        ' Closure-extension group, steps nine to fourteen.
        sBodyText = sBodyText & "<li>Interface the closure extension from the center line to the seamline, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the closure extension back along the foldline matching the top and bottom seamlines.  Be certain not to catch the collar.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top and bottom seamlines from the center line to the folded edge.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the closure extension right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn under the seam allowance along the center seam and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Topstitch the closure extension in place along the seam line previously pressed under making certain not to catch the collar.</li>" & vbCrLf
        ' Leg group, steps fifteen to eighteen, using the shared slash-and-cut wording.
        sBodyText = sBodyText & "<li>To make the legs easier to sew, slash along the middle line between the dart legs through the outside and inside circles.  Cut out the inside circle for the leg opening.  The  larger outside circle is the seam line for the legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom unmarked edge of each leg.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the top of each leg to the leg opening on the body matching the seam lines (outside circle on the shirt body) and small circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the leg and shirt body matching the single notches, the dart legs, and small circle markings.  Stitch the legs together continuing on through the dart to the underseam.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the long underseam from the neckline to the hemline matching the darts and making certain not to catch the collar.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom edge of the skirt.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Add buttons, Velcro, or snaps, as desired, to the extension to close the dress.</li>" & vbCrLf
        ' The twenty-second and final step refers to the collar built in steps four to eight.
        sBodyText = sBodyText & "<li>Attach a bow at the center front of the collar, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the evening gown guide: Very Easy, two pieces each cut in fabric and lining, and
    ''' twelve steps. Bodice and skirt are each lined separately, then joined at the waist with the
    ''' lining kept clear. The bodice lining is then closed over the waist seam.
    ''' </summary>
    Friend Sub GuideSheetEveningGown(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Very Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Gown Bodice - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Gown Skirt - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Steps one and two sew matching under seams in fabric and lining, so the two layers agree
        ' before step three pins them together.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the bodice under seam matching the single notches.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the lining under seam matching the single notches.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lining to the gown bodice matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the left and right bodice sections between the rectangle markings leaving the waistline at the bottom open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lining to the gown skirt matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the left and right skirt sections leaving the waistline at the top open.</li>" & vbCrLf
        ' The lining is kept clear here because step eleven later stitches the bodice lining over
        ' this waist seam.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the gown skirt to the gown bodice at the waistline matching the center and circle markings.  Make certain to leave the lining clear.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the right and left gown skirts to the gown bodice.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the skirt seams up.</li>" & vbCrLf
        ' Pressing the lining allowance up in step ten forms the folded edge that step eleven pins
        ' and stitches.
        sBodyText = sBodyText & "<li>Press the waistline seam allowance on the bodice lining up.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin the bodice lining waistline seam to the bodice waistline seam and stitch the waistline seam closed.</li>" & vbCrLf
        ' This twelfth step ends the list.
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps, as desired, along the center line marking to close the evening gown.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the party dress guide: Easy, four pieces and nineteen steps. Overskirt and
    ''' underskirt are gathered onto the bodice, and tummy straps are made and basted on. The bodice
    ''' lining is stitched and turned, and its bottom edge is closed over the skirt seams.
    ''' </summary>
    Friend Sub GuideSheetPartyDress(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Party Dress Bodice - Cut 1 on fold in fashion fabric; cut 1 on fold in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Party Dress Overskirt - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Party Dress Underskirt - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""pink-arrow"">Party Dress Tummy Strap - Cut 2 in fashion fabric; cut 2 in linings</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' The optional trim comes first, before any other piece is attached to the bodice.
        sBodyText = sBodyText & "<li>Stitch lace or ruffles to the dress bodice neckline and outside style lines, if desired.</li>" & vbCrLf
        ' Both skirts are basted in this one step, and their threads are pulled in steps four and
        ' six as each skirt is pinned.
        sBodyText = sBodyText & "<li>Stitch a line of basting stitches on the overskirt and underskirt waistlines between the filled rectangle and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the overskirt to the dress body matching the centers, rectangle, and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pull the basting thread to gather the overskirt waistline and pin.  Baste, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the underskirt to the dress body matching the centers, rectangle, and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pull the basting thread to gather the underskirt waistline and pin.</li>" & vbCrLf
        ' Step seven sews both skirts in a single pass through all layers.
        sBodyText = sBodyText & "<li>Stitch through all thicknesses to secure the overskirt and underskirt to the dress body.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the tummy strap lining to the tummy strap matching the raw edges.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the top, bottom, and unmarked side of the tummy strap leaving the end with the circle markings open.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Repeat to form two tummy straps.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tummy straps right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and baste the tummy straps to each side of the dress bodice matching the raw edges and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lining to the dress bodice matching the raw edges and circle markings.</li>" & vbCrLf
        ' The bodice bottom is left open in step fifteen, so that step seventeen can sandwich the
        ' skirt seams inside and step eighteen can close it.
        sBodyText = sBodyText & "<li>Stitch around the dress bodice leaving the bottom open between the rectangle and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the dress bodice right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn the bottom lining seam allowance under and sandwich the skirt waistline seams inside.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the bottom of the dress bodice closed.</li>" & vbCrLf
        ' The nineteenth and final step names the neck strap and tummy straps as fastening points.
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps as desired to the neck strap and tummy straps to close the party dress.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the pleated skirt guide: Very Easy, nine steps, and the same two pieces as the
    ''' gathered skirt Sub. A single pleating step replaces that Sub's basting and gathering. From
    ''' the pinning step on, the wording matches it line for line.
    ''' </summary>
    Friend Sub GuideSheetPleatedSkirt(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Very Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Skirt - Cut 1 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Skirt Tummy Band - Cut 1 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' The pleat instruction refers to black and red lines, so it relies on the pattern being
        ' printed in those colours.
        sBodyText = sBodyText & "<li>To make the pleats, fold each pleat on the black center line and bring the red lines on each side of the black line together.  Press the pleats and stitch down, if desired.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the skirt to the tummy band matching the centers and circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch the skirt to the tummy band between the circle markings.</li>" & vbCrLf
        ' Band group, steps four to seven; step eight then encloses the seam made in step three.
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the tummy band in half lengthwise matching the raw edges and circles.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch from the circle to each end and along each short side of the tummy band.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams and turn the tummy band right side out.  s</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn the tummy band seam allowance under along the long side and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Sandwich the skirt seam inside the tummy band and stitch the tummy seam allowance to enclose the skirt seam.</li>" & vbCrLf
        ' The ninth and final step adds fastenings to the band ends.
        sBodyText = sBodyText & "<li>Attach buttons, Velcro, or snaps to each end of the tummy band overlapping as needed.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the cycle jacket guide: Moderately Easy, four pieces and fourteen steps. Collar and
    ''' legs follow the dress Sub's wording. A two-piece lower band is then folded and attached, the
    ''' underseam runs through it, and a separating zipper finishes the back.
    ''' </summary>
    Friend Sub GuideSheetCycleJacket(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Moderately Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Jacket Body - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Jacket Collar - Cut 4 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""green-arrow"">Jacket Legs - Cut 2 in fashion fabrics</li>" & vbCrLf
        ' Two lower band pieces are listed; each is folded in step eleven and joined to the lower
        ' edge in step twelve.
        sBodyText = sBodyText & "<li class=""pink-arrow"">Jacket Lower Band - Cut 2 in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Make and attach pockets to the jacket body, if desired.</li>" & vbCrLf
        ' Collar group, steps two to six, with no separate repeat step.
        sBodyText = sBodyText & "<li>To make the collar, fold up the seam allowance on ONE neck edge with the rectangle marking and press.  You may have to clip the seam allowance.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the two collar sections together along the two short ends and curved unmarked seamline.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seam allowances and turn the collar right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin and stitch the collar to the neckline.  Trim the neck seam and clip the neck seam at the center line.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the seam allowances inside the collar, pin the folded edge of the neckline over the seam line, and stitch in place.  Stitch in the â€œditchâ€" & ChrW(&H9D) & " or hand stitch, as desired.</li>" & vbCrLf
        ' Leg group, steps seven to ten, using the shared slash-and-cut wording.
        sBodyText = sBodyText & "<li>To make the legs easier to sew, slash along the middle line between the dart legs through the outside and inside circles.  Cut out the inside circle for the leg opening.  The  larger outside circle is the seam line for the legs.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Clean finish and hem the bottom unmarked edge of each leg.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and stitch the top of each leg to the leg opening on the body matching the seam lines (outside circle on the shirt body) and small circle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the leg and shirt body matching the single notches, the dart legs, and small circle markings.  Stitch the legs together continuing on through the dart to the underseam.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With WRONG sides together, fold and pin each lower band section matching the filled rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin and the lower band to the lower edge of the jacket matching the filled rectangle markings.</li>" & vbCrLf
        ' The underseam reaches the bottom of the lower band, so the band must already be attached
        ' in step twelve.
        sBodyText = sBodyText & "<li>Stitch the long underseam from the neckline to the bottom of the lower band matching the darts and making certain not to catch the collar.</li>" & vbCrLf
        ' The fourteenth and final step runs the zipper through the lower band attached in step
        ' twelve.
        sBodyText = sBodyText & "<li>Insert a separating zipper along the center back seam through the lower band.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the bow tie guide: Easy, a single cut entry and five steps, the shortest cut list in
    ''' the module. Each of two interfaced pieces is paired with a plain piece, then stitched,
    ''' turned, closed and given snaps.
    ''' </summary>
    Friend Sub GuideSheetBowTie(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        ' This only cut entry uses a colon after the name where the other Subs use a dash; the
        ' text is free-form, so nothing depends on either.
        sBodyText = sBodyText & "<li class=""blue-arrow"">Bow Tie: Cut 4 in fashion fabric, 2 interfacings</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        sBodyText = sBodyText & "<li>Apply interfacing to two Bow Tie sections.</li>" & vbCrLf
        ' Each interfaced piece is paired with a plain piece, so four pieces cut and two
        ' interfaced give two assembled pieces.
        sBodyText = sBodyText & "<li>Lay 1 interfaced piece right sides together with 1 fashion fabric piece. Stitch all around, leaving an opening for turning between marks.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Turn each piece right sides out and press.</li>" & vbCrLf
        ' The openings closed here are the ones left for turning in step two.
        sBodyText = sBodyText & "<li>Slip stitch openings closed.</li>" & vbCrLf
        ' This fifth step ends the list.
        sBodyText = sBodyText & "<li>Apply snaps as marked.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the ruffle collar guide: Easy, two pieces and twelve steps. A ruffle and a neck tie
    ''' are each stitched as tubes and turned. The ruffle is basted on both sides of its seam, then
    ''' gathered onto the tie and topstitched.
    ''' </summary>
    Friend Sub GuideSheetRuffleCollar(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Ruffle - Cut 1 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Neck Tie - Cut 1 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Ruffle group, steps one to five, ending with two basting rows that step ten pulls.
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the ruffle in half lengthwise.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch both short ends and the long edge leaving a small opening for turning.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams, clip the corners, and turn right side out.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Press the ruffle flat with the seam line centered in the middle of the ruffle underneath.  This will create a folded edge on both the top and bottom of the ruffle.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch a row of basting stitches 1/4â€" & ChrW(&H9D) & " (.3 cm) on each side of the centered seam line down the length of the ruffle.</li>" & vbCrLf
        ' Neck-tie group, steps six to eight, using the same three sentences as the pointed ruffle
        ' collar and layered cape Subs.
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the neck tie in half lengthwise.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch both short ends and the long edge leaving a small opening for turning.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams, clip the corners, turn right side out and press.  Slip stitch the opening closed.</li>" & vbCrLf
        ' Positioning in step nine depends on the tie being finished in step eight.
        sBodyText = sBodyText & "<li>With the RIGHT side of the neck tie to the WRONG side of the ruffle, position the neck tie in the center of the ruffle along the seam line matching centers,  circle, and rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pull the basting stitches to gather the ruffle to fit the neck tie between the markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Top stitch the ruffle to the neck tie between the two rows of basting.</li>" & vbCrLf
        ' The final step removes the basting rows from step five, so it must follow the
        ' topstitching in step eleven.
        sBodyText = sBodyText & "<li>Remove the basting stitches when finished.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the pointed ruffle collar guide: Moderately Easy, two pieces and eleven steps. It
    ''' mirrors the ruffle collar Sub, except that the ruffle is two stacked pieces stitched around
    ''' their points rather than one folded piece.
    ''' </summary>
    Friend Sub GuideSheetPointedRuffleCollar(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Moderately Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Pointed Ruffle - Cut 2 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Neck Tie - Cut 1 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Ruffle group, steps one to four, ending with basting rows along the marked lines that
        ' step nine pulls.
        sBodyText = sBodyText & "<li>With RIGHT sides together, place one ruffle on top of the other ruffle.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the points and short ends leaving a small opening for turning.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams, clip the corners, turn right side out, and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch a row of basting stitches along the top and bottom marked lines along the length of the ruffle.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the neck tie in half lengthwise.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch both short ends and the long edge leaving a small opening for turning.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams, clip the corners, turn right side out and press.  Slip stitch the opening closed.</li>" & vbCrLf
        ' Positioning in step eight follows the completion of the tie in step seven.
        sBodyText = sBodyText & "<li>With the RIGHT side of the neck tie to the WRONG side of the ruffle, position the neck tie in the center of the ruffle top and bottom, centers,  circle, and rectangle markings.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pull the basting stitches to gather the pointed ruffle to fit the neck tie between the markings.</li>" & vbCrLf
        ' The topstitching in step ten lies just inside the basting rows, which step eleven then
        ' removes.
        sBodyText = sBodyText & "<li>Top stitch the ruffle to the neck tie just inside the rows of basting stitches.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Remove the basting stitches when finished.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends the layered cape guide, the last in the module: Easy, five pieces and thirteen
    ''' steps. Three hemmed layers are stacked, and a collar is built and basted on. The lining is
    ''' then stitched around and turned, and a neck bow is made and topstitched.
    ''' </summary>
    Friend Sub GuideSheetLayeredCape(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Difficulty Level: </span>Easy</p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Patterns to Cut:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">Cape Layer 1 - Cut 1 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""red-arrow"">Cape Layer 2 - Cut 1 on fold in fashion fabrics</li>" & vbCrLf
        ' Only the third layer also has a lining cut, which matches step six pinning a single
        ' lining to the stacked cape.
        sBodyText = sBodyText & "<li class=""green-arrow"">Cape Layer 3 - Cut 1 on fold in fashion fabric; cut 1 on fold in linings</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""pink-arrow"">Collar - Cut 2 on fold in fashion fabrics</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""purple-arrow"">Neck Bow - Cut 1 on fold in fashion fabric or complimentary ribbons</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<p><span class=""textLabel"">Construction:</span></p>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<ol>" & vbCrLf
        ' Each layer's curved hem is finished in step one, before step two stacks the three layers
        ' together.
        sBodyText = sBodyText & "<li>Clean finish and hem the outer curved hemline of each layer.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With WRONG sides to RIGHT sides, pin the three layers together matching the necklines and center fronts.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, stitch around the two short ends and the long unmarked edge of the collar.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams, clip the corners, turn right side out and press.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the collar to the neck edge matching the circle marking symbols, raw edges and center fronts.  Baste in place.</li>" & vbCrLf
        ' Step six lines the stacked cape after the collar is basted on in step five, so the
        ' collar lies between cape and lining when step seven stitches around.
        sBodyText = sBodyText & "<li>With RIGHT sides together, pin the lining to the cape matching the neck edges, center fronts, and hemlines.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch around the entire perimeter leaving an opening in the hemline for turning.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams, clip the corners and curves, turn right side out and press.</li>" & vbCrLf
        ' Tie group, steps nine to eleven, worded as in the two ruffle collar Subs.
        sBodyText = sBodyText & "<li>With RIGHT sides together, fold the neck tie in half lengthwise.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Stitch both short ends and the long edge leaving a small opening for turning.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Trim the seams, clip the corners, turn right side out and press.  Slip stitch the opening closed.</li>" & vbCrLf
        sBodyText = sBodyText & "<li>Pin the neck bow to the cape neck edge centering it over the neckline seam and matching the circle markings and center back.</li>" & vbCrLf
        ' The thirteenth and final step attaches the bow; the closing lines after it end the last
        ' block of rows in the module.
        sBodyText = sBodyText & "<li>Top stitch the bow to the cape.</li>" & vbCrLf
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

End Module
