Imports System.IO

''' <summary>
''' Members of a Module are shared and need no instance, so the single sBodyText field below serves
''' every call into these routines for as long as the program runs. Friend on the methods makes them
''' visible anywhere in this assembly and nowhere outside it.
''' </summary>
Module modGlossary

    ''' <summary>
    ''' Page buffer. A Dim at module level is private to this module and keeps its value between
    ''' calls, so GenerateGlossaryHTML must empty it before it builds a new page. Both picture
    ''' helpers append here directly, not through a parameter. Callers that want pictures mixed into
    ''' their text therefore pass this field ByRef, so that the parameter and the field are the same
    ''' variable.
    ''' </summary>
    Dim sBodyText As String = ""

    ''' <summary>
    ''' Divider picture under the page title. It is written as a relative URL, so the browser
    ''' resolves it against the folder that holds Glossary.htm, and an images folder must sit beside
    ''' the generated page for it to show. ReadOnly keeps the path from changing after
    ''' initialization.
    ''' </summary>
    ReadOnly sBorderImage As String = "images/grdBlueLg.png"
    
    ''' <summary>
    ''' Builds one complete page for the term key sDictItem and saves it over Glossary.htm. The key
    ''' reaches GetGlossaryItem unchanged, so it must equal one of that method's Case strings. Any
    ''' other value still produces a page, one that asks the user to pick a term. Every call
    ''' rewrites the same file, so only the most recently requested term is kept on disk.
    ''' </summary>
    Friend Sub GenerateGlossaryHTML(ByVal sDictItem As String)

        Dim sImage As String = ""
        Dim sToFile As String = ""
        Dim sHandbook As String = ""
        Dim sBulletImage As String = ""

        ' Clears the text left by the previous call. Without this the new page would be appended
        ' after the old one, and the file would hold two doctype and html blocks one after the
        ' other.
        sBodyText = ""

        ' The doctype puts browsers into standards mode, so the tables and divs below follow
        ' current HTML layout rules rather than quirks-mode rules.
        sBodyText += "<!doctype html>" & vbCrLf
        sBodyText += "<html>" & vbCrLf

        sBodyText += "<head>" & vbCrLf
        sBodyText += "<title>Glossary</title>" & vbCrLf
        ' IE=edge asks Internet Explorer rendering engines to use their newest document mode
        ' instead of falling back to an older compatibility mode. chrome=1 is a token read only by
        ' the Chrome Frame plug-in and is ignored everywhere else.
        sBodyText += "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >" & vbCrLf
        ' Declares UTF-8, which matches the file writer at the end of this method. A StreamWriter
        ' built from a path and an append flag encodes in UTF-8, so characters in the entry text
        ' are read back the way they were written.
        sBodyText += "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbCrLf
        ' The stylesheet is referenced relative to the page, so help.css has to be in the same
        ' folder as Glossary.htm. The class names used below, such as textHeader, textStepBody,
        ' list-body, blue-marker and textFooter, have an effect only if that file defines them.
        sBodyText += "<link href=" & Chr(34) & "help.css" & Chr(34) & " rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & " />" & vbCrLf
        sBodyText += "</head>" & vbCrLf

        sBodyText += "<body>" & vbCrLf

        ' The first table holds the fixed title cell, a spacer row, and the cell into which the
        ' selected entry and its pictures are written.
        sBodyText += "<table>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=" & Chr(34) & "textHeader" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & vbCrLf
        sBodyText += "<div><b>Sewing Help</b></div>" & vbCrLf
        ' Places the blue divider named by sBorderImage under the title. The field is inserted
        ' exactly as stored, so changing sBorderImage changes only this picture and nothing else
        ' on the page.
        sBodyText = sBodyText & "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' The spacer row holds only a non-breaking space, so the otherwise empty cell still takes
        ' one line of height between the title and the entry.
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>"
        sBodyText += "&nbsp;"
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        ' This cell stays open while GetGlossaryItem runs. Everything that method and the picture
        ' helpers append lands inside it until the cell is closed after the call, including the
        ' table rows the helpers emit.
        sBodyText += "<td class=" & Chr(34) & "textStepBody" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf

        ' The argument here is the module field itself, passed ByRef. VB passes a field by
        ' reference directly, so the method's parameter and this field are the same string
        ' variable. Text appended through the parameter and pictures appended by the helpers
        ' straight to the field therefore appear in the order the calls were made.
        GetGlossaryItem(sDictItem, sBodyText)

        ' Closes the entry cell and the first table only after the entry and its trailing picture
        ' have been appended, so no part of the entry falls outside the table.
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "</table>"

        ' The second table is the footer. It is written after the entry whatever term was chosen
        ' and whether or not the key matched, so every generated page ends the same way.
        sBodyText += "<table>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        ' Gray divider above the footer text. Like the header divider it is a relative path that
        ' the browser resolves from the page's own folder.
        sBodyText += "<div><img src=" & Chr(34) & "images/grdGrayLg.png" & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        ' The footer lines are constant text, the same on every page this method writes.
        sBodyText += "<div class=" & Chr(34) & "textFooter" & Chr(34) & ">Copyright: 1995-Present BrivoMex Software, Inc.  All rights reserved.</div>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textFooter" & Chr(34) & ">No part of this document may be reproduced or distributed in any form or format without the express written consent of BrivoMex Software, Inc.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "</table>" & vbCrLf

        ' The closing tags carry no line break of their own. WriteLine below adds the final
        ' newline to the file.
        sBodyText += "</body>"
        sBodyText += "</html>"

        ' The file path joins gsSystemPath to the rest with a literal backslash. The append flag
        ' False truncates any existing file, so the page is replaced rather than extended. The
        ' folder must already exist: StreamWriter creates no directories and throws
        ' DirectoryNotFoundException if it is missing. Using closes and flushes the writer even
        ' when WriteLine throws.
        Using sw As StreamWriter = New StreamWriter(gsSystemPath & "\Contents\HTML\Glossary" & ".htm", False)
            ' The file is opened only after the buffer is complete, so an exception while the text
            ' is being built leaves the previous Glossary.htm as it was.
            sw.WriteLine(sBodyText)
        End Using

    End Sub

    ''' <summary>
    ''' Appends the heading, the description and any step lists for one term to sBodyText, then adds
    ''' that term's picture. sImage collects the picture path while a Case runs and is placed once,
    ''' after End Select, so a Case may set it anywhere in its body. Some Cases also call
    ''' PlaceAllGlossaryImageBelow partway through to put a first picture between the description
    ''' and the instructions. They then reassign sImage to the picture that closes the entry.
    ''' </summary>
    Friend Sub GetGlossaryItem(ByVal sDictItem As String, ByRef sBodyText As String)

        ' Starts empty, so an unmatched key, which never assigns sImage, adds no picture. Cases
        ' for terms that have no picture set it back to empty explicitly.
        Dim sImage As String = ""

        ' Each key is compared whole under the project's Option Compare setting, with no trimming
        ' here. Callers must pass the exact text, including the spaces around the hyphen in keys
        ' such as "zippers - fly" and the abbreviation in parentheses in "right side (RS)".
        Select Case sDictItem
            ' Armscye is one description paragraph followed by armscye.png, which the check after
            ' End Select places. The name is appended to gsGlossaryPath with no separator added,
            ' so gsGlossaryPath must already supply one for this name, and every other name in the
            ' module, to resolve inside that folder.
            Case "armscye"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "armscye" & ".png"
                sBodyText += "<div><b>Armscye</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The armscye is another term for armhole.  It is that part of the garment that the sleeve or armhole facing will sew into during construction.  Armscye openings can be finished with sleeves, facings, bias bindings, or decorative serging.</div>" & vbCrLf
            ' The key keeps the space ("back stitch") while the picture name drops it
            ' (backstitch.png). The two are independent strings, so renaming the file means
            ' changing only the name on the sImage line, not the key the caller sends.
            Case "back stitch"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "backstitch" & ".png"
                sBodyText += "<div><b>Back Stitch</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Back stitching is placed at the beginning and end of a seam to anchor the stitching.  To back stitch, place the sewing machine in reverse and sew a few stitches backward.</div>" & vbCrLf
            ' The key "ball point needles" is plural and the picture name is singular. The
            ' "needles" entry further down refers readers to this term and to universal needles in
            ' plain text only, with no link between the entries.
            Case "ball point needles"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "ballpointneedle" & ".png"
                sBodyText += "<div><b>Ball Point Needles</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Ball point needles are used for sewing knit fabrics and are made to penetrate the fabric by pushing the yarns apart instead of breaking them to create a hole.  Ball point needles will not cause runs in knit fabrics since it does not break the yarns of the fabric.</div>" & vbCrLf
            ' Bar tack is one paragraph plus bartack.png. The picture goes through
            ' PlaceGlossaryImageBelow, which writes the img only if the file is found, so a
            ' missing file leaves just the divider rows after the text.
            Case "bar tack"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "bartack" & ".png"
                sBodyText += "<div><b>Bar Tack</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Bar tacks are very closely sewn stitches usually in a zig zag pattern with a short stitch length.  Bar tacks are used to reinforce the ends of buttonholes, reinforce pocket corners, and attach belt loops.</div>" & vbCrLf
            ' Basting stitches share stitchlengths.png with regular stitches, reinforcement
            ' stitches and stitch length. Replacing that one file changes the picture on all four
            ' single-term pages, and on the matching blocks of the combined list.
            Case "basting stitches"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "stitchlengths" & ".png"
                sBodyText += "<div><b>Basting Stitches</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Basting stitches are long temporary stitches used for holding sections of a sewing project in place prior to permanent stitching.  They are usually removed once the permanent stitching is in place.  Basting stitches are made on a sewing machine by increasing the stitch length to sew fewer than 4 to 6 stitches per inch.  Basting stitches are also used for easing and gathering longer seams to shorter seams.</div>" & vbCrLf
            ' Bias grainline reuses grainline.png, the same picture as the grainline entry, so
            ' both pages show one diagram.
            Case "bias grainline"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "grainline" & ".png"
                sBodyText += "<div><b>Bias grainline</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>When the fabric is folded with the lengthwise yarns placed at a 45 degree angle to the crosswise yarns, the bias grainline is created.  The bias grain has the greatest amount of stretch or give in a woven fabric.  Pattern grainlines can be placed on the bias to create a variety of draping effects.</div>" & vbCrLf
            ' Bias binding is one paragraph followed by biasbinding.png. The picture is added only
            ' after the description, because it is placed by the check after End Select and not
            ' inside this Case.
            Case "bias binding"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "biasbinding" & ".png"
                sBodyText += "<div><b>Bias Binding</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Bias bindings are strips of fabric cut on the bias with the edges turned under and pressed.  Bias bindings are often used for facings and seam finishes when there is a need for stretch or to accommodate curved seams.</div>" & vbCrLf
            ' The key is "blind hem" while the heading reads Blind Hem Stitch. Callers must send
            ' the key, not the visible heading, to reach this entry.
            Case "blind hem"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "blindhem" & ".png"
                sBodyText += "<div><b>Blind Hem Stitch</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Blind hem stitches are stitches that are not meant to be seen on the right side of the fabric and used to create invisible hems. Blind hemming is done by picking up one thread of the fabric and can be done by hand or machine. </div>" & vbCrLf
            ' Blunting is a single paragraph followed by blunting.png. The counts of one, two or
            ' three stitches in the text are fixed prose and are not taken from any setting.
            Case "blunting"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "blunting" & ".png"
                sBodyText += "<div><b>Blunting</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Blunting a corner is the technique of stitching diagonally across the corner for 1 to 3 stitches depending upon the weight of the fabric.  The diagonal stitches allow room for the seam allowance fabric at the corner and give the appearance of a sharp point when the corner is pulled out.  The seam allowance is also trimmed diagonally across the corner to remove bulk.  Take one stitch across the corner for light weight fabrics; two stitches for medium weight fabrics; and three stitches for heavy weight fabrics.</div>" & vbCrLf
            ' Boning is a single paragraph plus boning.png, placed at the end in the table-row
            ' form.
            Case "boning"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "boning" & ".png"
                sBodyText += "<div><b>Boning</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Boning is a stiff plastic strip used in formal wear, weddding gowns and garments such as corsets or historic costumes to shape and mold the garment to the body and keep it relatively stiff.  It is stitched to the lining seam allowances for each vertical seam in the garment or can be inserted into seam allowances that have been stitched together.</div>" & vbCrLf
            ' Buttonholes has no description paragraph, only two bullet lists, and
            ' ButtonPlacket.png follows both lists through the check after End Select. This key
            ' exists only on the single-term page; GetAllGlossaryItems has no buttonhole block.
            Case "buttonholes"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "ButtonPlacket" & ".png"
                sBodyText += "<div><b>Buttonholes</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Buttons and buttonholes can be used as both functional and decorative elements. </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">When placing buttonholes, it is important to consider both the placement points so that they hold the garment securely in key places and the spacing and number of buttons such that they create a pleasing design detail.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Horizontal buttonholes stay closed better.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Vertical buttonholes are most often found on the dress shirt placket and the hidden placket closure.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Buttonholes are placed on the right side on women's clothing and the left side on men's clothing on all garments that close in the front. </li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                ' The second list is a separate ul, so placement and length rules show as their
                ' own block after the general points. Both lists use the list-body and blue-marker
                ' classes, like every other list in this module.
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The button placement line is usually the center front or center back line of the garment.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Horizontal buttonholes are marked to extend 1/8 in (.3cm) beyond the button placement line (center front or center back). </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Vertical buttonholes are placed directly on the button placement line.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The key placement points for buttonholes are 3/8 in (1cm) below the base of the neck, 1/2 in (1.25cm) below the fullest part of the bust and at the waistline.  The rest of the desired number of buttons are evenly spaced between these points. </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The last buttonhole must be placed above the bulk of the hemline.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The spacing between the waistline and the bottom button should be similar to the button spacing on the bodice.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">It is also important to make buttonholes to the exact length needed so that the buttons slide through easily.  The length of the buttonhole is determined by adding together the diameter of the button and the button thickness.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Casing is one paragraph plus casing.png. The quarter-inch figure in the text is
            ' fixed prose and does not follow any seam or unit setting.
            Case "casing"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "casing" & ".png"
                sBodyText += "<div><b>Casing</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>A casing is a fabric tunnel used to enclose elastic or drawstrings.  There are two types of casings - cut on and sewn on.  A cut on casing is an extension of the garment folded over and stitched down.  A sewn on casing is an separate piece of fabric sewn to the cut edge.  The casing should be at least 1/4 inch (0.6 cm) wider than the elastic or drawstring cording.  Casings can also be created with a heading - extra width added to create a ruffled effect above the casing seam line. </div>" & vbCrLf
            ' Catch stitch is one paragraph followed by catchstitch.png at the end.
            Case "catch stitch"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "catchstitch" & ".png"
                sBodyText += "<div><b>Catch Stitch</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Catch stitches are worked from left to right with the hem folded back and the needle pointing to the left.  A small stitch is taken through 2 or 3 threads in the garment and then a small stitch is taken in the fold of the hem 1/2 inch (1.25 cm) to the right of the preceding stitch.  Slight slack should be allowed between the stitches.</div>" & vbCrLf
            ' The clean finish definition uses the cleanfinishhem picture. The separate key "hem -
            ' clean finish" gives the same technique as bullet steps.
            Case "clean finish"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "cleanfinishhem" & ".png"
                sBodyText += "<div><b>Clean Finish</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>A clean finished hem, encases the raw edge inside the folds of the hem.  To clean finish a hem, turn up 1/2 of the hem width and press.  Turn up the remaining hem width and press and stitch close the folded edge.</div>" & vbCrLf
            ' The key is "clipping seams", the heading is Clipping, and the picture is
            ' clipping.png. All three must be kept in step by hand, since nothing derives one from
            ' another.
            Case "clipping seams"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "clipping" & ".png"
                sBodyText += "<div><b>Clipping</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Clipping is a small cut or slit in the seam allowance of a concave or inward curved seam. Clipping is used to allow the curved seam to lie flat when pressed.  Use as few clips a possible to maintain the strength of the seam.</div>" & vbCrLf
            ' Cutting line shares patternlines.png with seam line, so one diagram serves both
            ' terms.
            Case "cutting line"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "patternlines" & ".png"
                sBodyText += "<div><b>Cutting Line</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The cutting line on a pattern is the outermost boundary of the pattern around which it is cut.</div>" & vbCrLf
            ' Darts uses two pictures. darts.png goes in midway, through
            ' PlaceAllGlossaryImageBelow, between the two characteristic lists and the sewing
            ' instructions. sImage is then switched to markdart.png, so the check after End Select
            ' places that one after the instructions.
            Case "darts"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "darts" & ".png"
                sBodyText += "<div><b>Darts</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Darts are the primary device used to shape 2-D fabric to the 3-D contours of the body.  Darts are typically sewn in the same manner regardless of their location.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Darts Characteristics</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Darts must be placed somewhere in order to shape the flat fabric to the three dimensional body.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">If you have body bulges, you NEED darts.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Typical body bulges are the bustline, hipline, shoulder blades, abdomen, buttocks, and elbows.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Darts are both functional and decorative.  The placement and number of darts can be used to create many different styles.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Darts can come to a single point such as side bust or back shoulder darts.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Darts can also be double ended such as waistline darts for sheath styles.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The completed dart should always point toward the fullest part of the body contour to which it is conforming.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The dart should also point to the largest part of the body bulge but stop short of it to provide room for the bulge.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div><b>Sewing and Pressing Darts</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The stitching lines of a dart may be straight or curved.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Always stitch darts from the wide end to the point.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Never backstitch the point of a dart. It will not press properly.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Tie the thread ends at the point by hand.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Vertical darts are pressed toward the center front or center back of the garment.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Horizontal darts are pressed downward.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Darts with a wide uptake, such as waist darts on a bodice, may be cut and pressed open.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                ' This call writes the div form of the picture, then a spacer and a horizontal
                ' rule, which marks the end of the descriptive half before the instructions start.
                ' It writes to the module field, so it lands at this point in the page only when
                ' sBodyText is that field.
                PlaceAllGlossaryImageBelow(sImage)
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                ' This assignment only chooses the closing picture. Nothing reads sImage again
                ' until after End Select, so it could sit before or after the list below with no
                ' change to the output.
                sImage = gsGlossaryPath & "markdart" & ".png"
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With RIGHT sides together, fold and pin the dart along the center marking line matching the two outer dart legs.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch along the dart leg from the wide end to the point back stitching at the wide end only.  Do not back stitch at the point.  It will not press properly.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">For double-ended or contour darts, stitch from the center of the dart out to each point separately overlapping the stitching at the center.  Clip the dart at the waistline close to the stitching line but not through it.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Cut the thread at the point leaving about 5 inches (10 cm).</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Tie the thread ends at the point by hand making a knot at the point.  Use a straight pin to guide the knot to the point.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Press along the dart stitching line with the dart still folded in half to set the thread.  Press only to the dart point.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With the RIGHT side of the fabric against the tailor's ham, press the dart in the appropriate direction.  Vertical darts are pressed toward the center front or center back of the garment.  Horizontal darts are pressed downward. </li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Dart equivalents writes an empty div before the description. Its cross-references to
            ' gathers, pleats and princess seams are plain text, not links.
            Case "dart equivalents"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "dartequivalents" & ".png"
                sBodyText += "<div><b>Dart Equivalents</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div></div>" & vbCrLf
                sBodyText += "<div>Darts can be converted from triangular shaped folds of fabric to other design devices known as dart equivalents.  Dart equivalents include flare, gathers, pleats, princess seams, and tuck darts.  See also - gathers, pleats, and princess seams.</div>" & vbCrLf
            ' Dart tucks is reachable only on the single-term page; the combined list in
            ' GetAllGlossaryItems has no block for it. darttuck.png follows the paragraph.
            Case "dart tucks"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "darttuck" & ".png"
                sBodyText += "<div><b>Dart Tucks</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Darts tucks are partially stitched darts.  The dart is sewn from the wide end along the dart legs stopping short of the dart point, as desired.  The fabric is released at the point the stitching ends.</div>" & vbCrLf
            ' Directional stitching is one paragraph plus directionalstitching.png.
            Case "directional stitching"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "directionalstitching" & ".png"
                sBodyText += "<div><b>Directional Stitching</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Directional stitching is sewing seams with the grain in woven fabrics. In knits, directional stitching is sewing all seams in the same direction.  The purpose of directional stitching is to stabilize loosely woven fabrics or curved areas of the garment to keep them from stretching out of shape.</div>" & vbCrLf
            ' Ease has a description and three lists (characteristics, fit ease, design ease),
            ' with ease.png after all of them. The inch and centimetre figures in the lists are
            ' fixed text, not values computed from the ease settings the text mentions.
            Case "ease"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "ease" & ".png"
                sBodyText += "<div><b>Ease</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Ease is the difference between the body measurements and the finished garment measurements.  The red outline in the diagram is an outline of the exact body measurements superimposed on the patterns.  The difference between the two is ease.  Ease is what allows us to move and function in our clothing and is HIGHLY subjective.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Ease Characteristics</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">It is first and foremost, a personal preference selection.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The choice of ease should be determined by the function of the garment, the type of fabric, and the desired style characteristics.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Garments such as coats and jackets that are worn over other garments require more ease.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Garments made out of stretch fabrics require significantly less or no ease.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The chest, waist, and hip ease settings add the amount specified to chest, waist, and hip circumference body measurements.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">There are two types of ease - fit ease and design ease.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                ' Fit ease and design ease each get a bold heading and their own list, so the page
                ' reads as three groups under the general characteristics.
                sBodyText += "<div><b>Fit Ease</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fit ease is the minimal amount of ease necessary to getting the garment on the body and allowing it to move.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fit ease is between 0 and 3 inches (7cm) in the bust, waist, and hip areas of the garment and provides the wiggle room in the garment.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div><b>Design Ease</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Design ease is the amount of fabric added to create a particular style or design.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Design ease is usually more than 3 inches (7cm) of ease in the bust and hip areas of the garment.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Once there is 3 or more inches (7 cm) of bust ease added, the shoulder line will get longer thus making the sleeve drop off the shoulder.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Ease stitching is one paragraph plus easestitching.png. Its wording differs slightly
            ' from the copy in GetAllGlossaryItems, so the two blocks are separate text that must
            ' be edited separately.
            Case "ease stitching"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "easestitching" & ".png"
                sBodyText += "<div><b>Ease Stitching</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Ease stitching is a method for sewing a slightly longer seam line to a shorter seam line without gathers or puckers.  To ease stitch, loosen the sewing maching tension slightly so that the bobbin thread pulls easily or check you sewing machine manual for directions for creating a basting stitch.  One or two rows of ease stitching can be used as neeeded.  With the right side of the fabric facing up, stitch longer basting stitches between the ease stitch markings.  Easing can also be accomplished by stretching the shorter section slightly while sewing it the longer section.  Smooth set-in sleeve caps typically require ease stitching.</div>" & vbCrLf
            ' Edge stitching is a one-sentence paragraph followed by edgestitching.png.
            Case "edge stitching"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "edgestitching" & ".png"
                sBodyText += "<div><b>Edge Stitching</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Edge stitching is a line of stitching a scant 1/8 inch (0.3 cm) from the folded or sewn edge.</div>" & vbCrLf
            ' The key is singular ("facing") and the heading plural. The picture facings.png
            ' follows the paragraph.
            Case "facing"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "facings" & ".png"
                sBodyText += "<div><b>Facings</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Facings are pieces of fabric used to finish the raw edges of a garment and turned to the inside of the garment. Facings are typically found on neckines, armholes, waistlines and front and back openings.</div>" & vbCrLf
            ' Foldline is one paragraph plus foldline.png.
            Case "foldline"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "foldline" & ".png"
                sBodyText += "<div><b>Foldline</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The foldline indicates that this pattern piece must be cut out on the fold of the fabric.  Patterns cut on the fold are cut without a center front or center back seam.</div>" & vbCrLf
            ' Fusibles has no picture: sImage is set to empty, so the check after End Select skips
            ' PlaceGlossaryImageBelow entirely and no divider rows are written after the text.
            Case "fusible"
                'Use case unless null string needed
                sImage = ""
                sBodyText += "<div><b>Fusibles</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Fusibles are textiles that have a heat activated glue on one side or are a glue-like web that allow them to be ironed permanently to other fabrics.  Interfacings can be both fusible or iron on or sewn on.  When fusible interfacing is used, the seam allowances must be trimmed off prior to fusing to remove bulk that cannot be eliminated after fusing.  Follow the instructions provided with the fusible material carefully.</div>" & vbCrLf
            ' Gathering has a definition and a "Gathering Steps" list, with gathers.png placed
            ' after the list.
            Case "gathering"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "gathers" & ".png"
                sBodyText += "<div><b>Gathering/Gathering Stitches</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Gathering is the method for sewing a much longer seam line into a shorter seam line to create visible fullness.  The difference in length between the longer seam and the shorter seam is the gather ratio.  The most common gather ratio is 2 1/2 to 1 (the longer seam is 2 1/2 times longer than the shorter seam.  The higher the ratio, the greater the fullness.  The amount of fullness will be dependent upon the type and weight of the fabric.  Lighter weight, thinner fabrics can be gathered more closely than heavier, thicker fabrics.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Gathering Steps</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Loosen the bobbin tension slightly and set the sewing machine for basting stitches.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With the RIGHT side of the fabric face up, baste two rows of stitches along the longer seam line.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch the first row just inside the seam line and the second row about 1/8 inch (0.3 cm) from the stitching line.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Leave long tails of thread on both ends.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Anchor the threads on one end by wrapping them around a straight pin in a figure eight.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Pull the bobbin threads evenly to create small tucks and gather the fabric.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Distribute the fullness evenly across the shorter seam, pin, and stitch.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Godet is a single paragraph followed by godet.png.
            Case "godet"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "godet" & ".png"
                sBodyText += "<div><b>Godets</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>A godet is a shaped piece of fabric used as an insert to provide freedom of movement or to enlarge an opening.  Godets are most often triangular shaped but can also be pleated, circular or other shapes, as desired.  Godets can be inserted into seam lines, darts, and slashes.  Godets can be added around a hemline to provide extra fullness or movement at the hem without sacrificing the slimness of the garment at the hips.</div>" & vbCrLf
            ' The key is singular ("gored seam") and the picture goredseams.png plural; only the
            ' key has to match what the caller sends.
            Case "gored seam"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "goredseams" & ".png"
                sBodyText += "<div><b>Gored Seams</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Gored seams are vertical panels in a garment also sometimes called princess seams.</div>" & vbCrLf
            ' Grading seams is one paragraph plus gradingseams.png.
            Case "grading seams"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "gradingseams" & ".png"
                sBodyText += "<div><b>Grading Seams</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Grading seams is a method of trimming seam allowances to graduated widths to reduce bulk.  In general, the seam allowance closest to the body should be the narrowest.</div>" & vbCrLf
            ' Grain uses grain.png, a different file from grainline.png, even though the two terms
            ' sit next to each other.
            Case "grain"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "grain" & ".png"
                sBodyText += "<div><b>Grain</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The grain indicates the direction of the yarns used to create the fabric.  Woven fabrics are made by interlacing warp (lengthwise) and filling (crosswise) yarns at right angles to each other.  The lengthwise yarns in the fabric are always parallel to the selvage edge. The lengthwise yarns in a woven fabric are stronger than the crosswise yarns in the woven fabric. The lengthwise yarns, therefore have the least amount of stretch or give in a woven fabric. The crosswise yarns have more stretch or give than the lengthwise yarns.</div>" & vbCrLf
            ' Grainline uses grainline.png, also used by bias grainline.
            Case "grainline"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "grainline" & ".png"
                sBodyText += "<div><b>Grainline</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The grainline is drawn as a straight line with arrows on each end and is placed parallel to the selvage edge on a woven fabric and parallel to the folded edge on a knit fabric.  One end of the grainline is pinned first and the distance to the selvage is measured.  The pattern is adjusted such that the other end of the line is the same distance from the selvage. The center front or center back lines marked on a pattern can also be used as a grainline if there is no other such marking. </div>" & vbCrLf
            ' Hem is the general definition with hems.png. Three more specific keys follow, each
            ' starting with "hem - ", and each has its own picture.
            Case "hem"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "hems" & ".png"
                sBodyText += "<div><b>Hem</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The hem is the part of the fabric that is turned up and secured to provide a finished edge.  The hem allowance (amount of fabric to be turned up) varies with the type and shape of the garment and the location on the garment.</div>" & vbCrLf
            ' "hem - clean finish" is a three-step list with no paragraph, followed by
            ' CleanFinishHem.png. It exists only on the single-term page.
            Case "hem - clean finish"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "CleanFinishHem" & ".png"
                sBodyText += "<div><b>Clean Finish Hem</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">If the fabric is bulky, trim the seam allowances prior to turning up the hem.  Serging the raw edges can also be done to eliminate bulk.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fold up 1/2 the hem allowance and press.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fold up again, press and stitch close to the folded edge.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' "hem - folded" has two lists, marking first and sewing second, and HemGarment.png
            ' comes after both.
            Case "hem - folded"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "HemGarment" & ".png"
                sBodyText += "<div><b>Folded Hem</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Try on the garment after the hem is marked to be certain the location of the hem is flattering.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Consider the type of fabric and the shape of the hem before deciding on the width of the hemline.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The hemline of garments worn on the upper torso may be marked with the garment laying flat on a table.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">For lower torso garments, mark the hem on the body.  Nuances of abdomen and derriere shapes may cause the hem to be marked in a much different manner than they would be marked on a flat surface.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Be certain to wear the undergarments and shoes you will wear with the garment during the marking process.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">For flared, bias cut, and circular skirts, allow the garment to hang for 24 hours before marking and hemming.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                ' A new ul starts the sewing steps, so they show as a block separate from the
                ' marking advice above.
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Trim the seam allowances prior to turning up the hem, if the fabric is bulky.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fold the hem allowance up along the marked line, pin, and press or baste close to the folded edge.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Mark the allowance an even width from the folded edge to the raw edge and trim excess fabric.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">If the hemline is slightly curved, machine baste 1/4 inch (.6 cm) from the raw edge.  Pull up the machine basting until the hem edge lies flat against the garment and press.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">If the hemline is very full, curved, or rounded, machine-stitch two lines of stitching with a long stitch length along the longer side of the hem edge. Baste hem allowance in position inwards und then carefully pull the lower thread of the stitched lines until the hem allowance lies flat. Evenly spread out the gathering and press in position.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & "></li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Finish the raw edge as desired according to fabric requirements.  Machine serging and seam binding are good choices for edge finishes.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch the hem in place permanently using desired technique.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' "hem - shirt tail" has the same three bullet steps as "hem - clean finish" but its
            ' own picture, ShirtTailHem.png. A change to those steps has to be made in both Cases.
            Case "hem - shirt tail"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "ShirtTailHem" & ".png"
                sBodyText += "<div><b>Shirt Tail Hem</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">If the fabric is bulky, trim the seam allowances prior to turning up the hem.  Serging the raw edges can also be done to eliminate bulk.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fold up 1/2 the hem allowance and press.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fold up again, press and stitch close to the folded edge.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Inseam is a one-sentence paragraph plus inseams.png.
            Case "inseam"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "inseams" & ".png"
                sBodyText += "<div><b>Inseam</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The inseam is the inside leg of the pants that runs from the crotch point to the hemline.</div>" & vbCrLf
            ' Interfacing has a description and a "Sewing Instructions" list, with interfacing.png
            ' after the list. The combined list in GetAllGlossaryItems carries only the
            ' description.
            Case "interfacing"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "interfacing" & ".png"
                sBodyText += "<div><b>Interfacing</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Interfacing is an extra layer of fabric that provides shape and support in detail areas of the garment. Interfacing is frequently used in collars, cuffs, lapels, necklines, pockets, waistbands, button plackets, and opening edges.  Interfacing is available for wovens and knits in both fusible and sewn on forms.  If fusible interfacing is used, the seam allowances must be trimmed off prior to fusing to eliminate bulk that can not be removed after fusing.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The two basic types of interfacings are sew-in and fusible.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Both are available in woven, knitted, and nonwoven versions, and in a variety of weights ranging from sheer to heavy.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">In general, interfacing should be slightly lighter in weight than the fashion fabric.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Choosing between a fusible and a sew-in interfacing is really a matter of personal preference.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">In general, fusibles provide slightly crisper results. Because fusibles set the yarns, they are an excellent choice for fabrics that fray.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Some fabrics such as metallics, embellished fabrics, rayon and acetate velvets, brocades, fake furs, leather, vinyl,lace and mesh do not work well with fusibles.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Always test the fusible interfacing on a scrap of the fashion fabric before you begin to be sure that you like the results.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">When using fusibles, always trim the seam allowances prior to fusing to reduce bulk.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Interlining is a one-sentence entry. Its sImage is first cleared and then reassigned
            ' on the next line.
            Case "interlining"
                'Use case unless null string needed
                sImage = ""
                ' This path is gsGlossaryPath followed only by .png. That string is not empty, so
                ' the check after End Select still calls PlaceGlossaryImageBelow, which writes its
                ' divider rows and adds a picture only if a file with exactly that name exists.
                sImage = gsGlossaryPath & ".png"
                sBodyText += "<div><b>Interlining</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Interlining is an extra layer added to jackets and coats for warmth.</div>" & vbCrLf
            ' Kick pleat is one paragraph plus kickpleat.png. The general "pleats" entry refers to
            ' this term by name.
            Case "kick pleat"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "kickpleat" & ".png"
                sBodyText += "<div><b>Kick Pleat</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Kick pleats are also known as walking pleats.  They provide for movement and walking in straight, tapered, or pencil skirts.  An extension of fabric is added to the lower center back or center front seam to create the pleat.</div>" & vbCrLf
            ' Lining is one paragraph followed by lining.png.
            Case "lining"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "lining" & ".png"
                sBodyText += "<div><b>Lining</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Linings are used to finish the inside of a garment, hide inner seam construction, extend the life of the garment, ease donning and doffing of the garment, and can provide decorative effect. Linings provide minimal warmth and are most often cut from slippery fabrics. Linings should be also washable if the garment is washable. </div>" & vbCrLf
            ' As with interlining, the path has an empty name part but is not empty, so
            ' PlaceGlossaryImageBelow still runs and writes its divider rows. A picture appears
            ' only if that exact file exists.
            Case "marking methods"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "" & ".png"
                sBodyText += "<div><b>Marking Methods</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Typical methods for transferring pattern marking symbols including dressmaker's chalk, tracing paper and tracing wheel, tailor's tacks, and disappearing markers.  Choose the method that is most suitable to the fabric and that will not show or can be removed once the garment is completed.</div>" & vbCrLf
            ' Marking symbols is one paragraph plus markingsymbols.png.
            Case "marking symbols"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "markingsymbols" & ".png"
                sBodyText += "<div><b>Marking Symbols</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Marking symbols are placed on the patterns to indicate how and where the garment parts are joined or placed.  In general, like symbols are matched to like symbols when joining patterns.  Typical marking symbols are rectangles, circles, diamonds, triangles, and slit notches.  Center front and center back are designated with text.  Patterns to be placed on the fold are marked Place On Fold.  Grainline are designated by a straight line with an arrow on each end.</div>" & vbCrLf
            ' Mitering is a paragraph and a seven-step list. The third step refers to "step 1" by
            ' position, so reordering the list items would leave that reference pointing at the
            ' wrong step.
            Case "miter"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "mitering" & ".png"
                sBodyText += "<div><b>Miter</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Mitering is a technique used to produce sharp, square corners that occur at garment edges such as hemlines.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Mitering Steps</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With RIGHT sides together, fold and press the vertical and horizontal seam lines that create the corner to be mitered.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Open out the two edges.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With RIGHT sides together, fold the corner up diagonally aligning the creases created in step 1 and press.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Open out the corner and, with RIGHT sides together, fold the garment diagonally aligning the raw edges.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch on the crease line across the corner.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Trim off the point leaving 1/4 inch (0.6 cm) seam allowance and press the seam allowances open.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Turn the corner right side out and press.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Nap is one paragraph followed by nap.png.
            Case "nap"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "nap" & ".png"
                sBodyText += "<div><b>Nap</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Nap or, with nap, indicates a directional fabric.  This is a fabric that looks different in direction than the other. Corduroy and velvet are good examples of napped fabrics. Nap can also indicate a fabric that is shiny in one direction and not shiny in the other.  Napped fabrics require that all of the patterns must be laid in the same direction for cutting and often require additional yardage to accomodate the one way layout.</div>" & vbCrLf
            ' Needles has no picture and only points to the universal and ball point needle
            ' entries in plain text. The empty sImage means nothing follows the paragraph.
            Case "needles"
                'Use case unless null string needed
                sImage = ""
                sBodyText += "<div><b>Needles</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>See universal and ball point needles.</div>" & vbCrLf
            ' Non-woven fabrics has no picture: sImage is empty, so the check after End Select
            ' adds no picture and no divider rows.
            Case "non woven fabrics"
                'Use case unless null string needed
                sImage = ""
                sBodyText += "<div><b>Non-woven Fabrics</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Non woven fabrics are not created by interlacing or intertwining yarns. The most common non-woven fabrics are used for interfacings and insulation materials.  Non-wovens also include textile materials such as leather and suede. Non-woven fabrics have no fabric grain. Pattern pieces can be placed at any angle for maximum layout efficiency.</div>" & vbCrLf
            ' Notching seams is one paragraph plus notching.png.
            Case "notching seams"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "notching" & ".png"
                sBodyText += "<div><b>Notching Seams</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Notching is the technique of cutting out small wedges from the seam allowances of convex or outwardly curved seams. Notching removes bulk from the seam allowance so that the curved seam can lie flat when pressed.  Use as few notches a possible to maintain the strength of the seam.</div>" & vbCrLf
            ' Overlock stitch has the same text and the same overlockstitch.png as the serging
            ' entry. The two Cases hold separate copies, so wording changes have to be made in
            ' both.
            Case "overlock stitch"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "overlockstitch" & ".png"
                sBodyText += "<div><b>Overlock Stitch</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Serging is a seam finish created on an overlock or serger sewing machine.  Serging is used to prevent raveling or as decorative stitching on the right side of the garment.  Serging is also called overlocking. It is a special pattern of zig zag stitches and can be combined with a straight stitch to both create and finish the seam at the same time.</div>" & vbCrLf
            ' Placket is one paragraph followed by plackets.png.
            Case "placket"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "plackets" & ".png"
                sBodyText += "<div><b>Placket</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>A placket is a separate piece of fabric sewn to garment openings to finish raw edges.  Plackets are most often found button front openings, sleeve cuffs, and necklines.</div>" & vbCrLf
            ' Pivot has no picture, so its page ends right after the paragraph.
            Case "pivot"
                'Use case unless null string needed
                sImage = ""
                sBodyText += "<div><b>Pivot</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Pivoting is used to create square corners.  The needle is left in the fabric, the presser foot is raised, and the fabric turned at a 90 degree angle to stitch perpendicular to the first line of stitching.</div>" & vbCrLf
            ' Pleats is the overview entry, with pleats.png. The kinds it mentions are reached
            ' through "pleats - box", "pleats - inverted", "pleats - knife", "pleats - trouser"
            ' and "kick pleat".
            Case "pleats"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "pleats" & ".png"
                sBodyText += "<div><b>Pleats</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Pleats are one type of dart equivalent.  They can provide a decorative element as well as alternative fitting options.  All types of pleats involve the folding of fabric.  The direction of the folds determines the type of pleat and the resulting look of the pleat.  See also box, inverted, kick, knife, and trouser pleats.</div>" & vbCrLf
            ' Box pleats is a paragraph plus a four-step list, with boxpleats.png at the end.
            Case "pleats - box"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "boxpleats" & ".png"
                sBodyText += "<div><b>Box Pleats</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Box pleats are created when two equal folds of fabric are folded to the front of the fabric or outside of the garment.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fold the pleat, WRONG sides together, along the center line matching the two outside pleat lines together.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Baste along the outside pleat lines.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Spread open the pleat and align the center pleat line with the basting and press.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Remove the basting after completing the garment.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Inverted pleats uses the same four steps as box pleats except that the first folds
            ' RIGHT sides together. The picture is invertedpleats.png.
            Case "pleats - inverted"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "invertedpleats" & ".png"
                sBodyText += "<div><b>Inverted Pleats</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Inverted pleates are created when two equal folds of fabric are folded to the back side of the fabric or inside of the garment. </div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fold the pleat, RIGHT sides together, along the center line matching the two outside pleat lines together.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Baste along the outside pleat lines.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Spread open the pleat and align the center pleat line with the basting and press.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Remove the basting after completing the garment.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Knife pleats keeps the same list layout as the other pleat Cases; its third step
            ' presses to one side instead of spreading open.
            Case "pleats - knife"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "knifepleats" & ".png"
                sBodyText += "<div><b>Knife Pleats</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Knife pleats are created when equal divisions of fabric are folded continuously to the side.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fold the pleat, RIGHT sides together, along the center line matching the two outside pleat lines together.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Baste along the outside pleat lines.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & "> Press the pleat to one side.  Edge stitch the pleats, if desired. </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Remove the basting after completing the garment.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Trouser pleats is a paragraph only, followed by trouserpleats.png.
            Case "pleats - trouser"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "trouserpleats" & ".png"
                sBodyText += "<div><b>Trouser Pleats</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Trouser pleats are side folded pleats commonly found at the waistline of men's and women's pants.  They provide a software waistline with more room for movement than darts.</div>" & vbCrLf
            ' Pressing has no picture, so the page ends after the paragraph.
            Case "pressing"
                'Use case unless null string needed
                sImage = ""
                sBodyText += "<div><b>Pressing</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Pressing is done by moving the iron in a press/pick up/move/press pattern usually with just the tip of the iron. Pressing is not moving back and forth on fabric with the iron. Pressing is done at the end of each step in constructing a garment.</div>" & vbCrLf
            ' Princess seams is one paragraph plus princessseams.png.
            Case "princess seams"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "princessseams" & ".png"
                sBodyText += "<div><b>Princess Seams</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Princess seams are shaped seams that take the place of darts providing fit over the body contours.  Princess seams can be originate from the neckline, shoulder line, armhole, center line, and waistline and run lengthwise.</div>" & vbCrLf
            ' Raw edge is one paragraph followed by rawedges.png.
            Case "raw edge"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "rawedges" & ".png"
                sBodyText += "<div><b>Raw Edge</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The raw edge is the edge of a seam or hemline that has not been stitched or finished.  On woven fabrics, raw edges can ravel or fray depending upon the type of fabric.</div>" & vbCrLf
            ' Regular stitches uses stitchlengths.png, shared with basting, reinforcement and
            ' stitch length. The stitch counts per inch in the text are fixed prose.
            Case "regular stitches"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "stitchlengths" & ".png"
                sBodyText += "<div><b>Regular Stitches</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Regular stitches are permanent stitches meant to hold seams together.  Regular stitches are typically 10 to 12 stitches per inch.  See also - basting and reinforcement stitches</div>" & vbCrLf
            ' Reinforcement stitches also uses stitchlengths.png, so these four stitch entries all
            ' show the same diagram.
            Case "reinforcement stitches"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "stitchlengths" & ".png"
                sBodyText += "<div><b>Reinforcement Stitches</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Reinforcement stitches are permanent stitches most often sewn on a single layer of fabric to stabilize corners and curved seams.  Reinforcement stitches are typically 14 to 16 stitches per inch.  See also - basting and regular stitches</div>" & vbCrLf
            ' This key mixes case and includes "(RS)", so the caller must send it exactly as
            ' written. sImage is empty, so no picture follows.
            Case "right side (RS)"
                'Use case unless null string needed
                sImage = ""
                sBodyText += "<div><b>Right Side (RS)</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Right side (RS) designates the outside or fashion side of the fabric.  Some fabrics have no discernable right or wrong side.  Pattern markings would be made on one side only and the opposite side would become the right side for construction purposes.</div>" & vbCrLf
            ' Seam allowance is a one-sentence paragraph plus seamallowances.png.
            Case "seam allowance"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "seamallowances" & ".png"
                sBodyText += "<div><b>Seam Allowance</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The seam allowance is the fabric width between the pattern cutting lines and the pattern sewing or stitching lines.</div>" & vbCrLf
            ' Seam finishes is one paragraph followed by seamfinishes.png.
            Case "seam finishes"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "seamfinishes" & ".png"
                sBodyText += "<div><b>Seam Finishes</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Seam finishes are techniques applied to the raw edges of seams to prevent the fabric from raveling and improve the garment's durability and appearance.  There are a wide variety of seam finishes such as turned and stitched, zig zag, and serged or overlocked.  Seam finishes should be chosen according to the type of fabric - whether it ravels easily, the weight of the fabric, the function of the garment, and whether the seam finish will be visible.  For seams that will contain zippers, the seam finish is usually applied prior to sewing the seam and must allow the seam allowances to be pressed open.</div>" & vbCrLf
            ' Seam line reuses patternlines.png, the picture also used by cutting line.
            Case "seam line"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "patternlines" & ".png"
                sBodyText += "<div><b>Seam Line</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Seam lines, also called stitching or sewing lines, are the lines offset from the cutting line to the inside of the pattern used to sew along when joining the fabric pieces together.</div>" & vbCrLf
            ' Flat-felled seam is a paragraph plus a four-step list under "Sewing Instructions",
            ' with flatfelledseam.png at the end.
            Case "seams - flat-felled"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "flatfelledseam" & ".png"
                sBodyText += "<div><b>Flat-felled Seam</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>A flat-felled seam is a self-enclosed seam.  The seam allowances are encased within the finished seam and so a separate seam finish is not necessary.  It is a durable reinforcing seam used to reduce bulk.  It is formed on the right side of the garment and can be decorative as well.  It is most often used in jeans construction, sports clothing and children's wear.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With WRONG sides together, stitch the seam and press both seam allowances to one side.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Trim the bottom seam allowance to 1/8 inch (0.3 cm).</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Turn under the top seam allowance 1/4 inch (0.6 cm) and press it over the bottom seam allowance.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch close to the folded edge to secure the seam allowance.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' French seam is a paragraph plus a six-step list, followed by frenchseam.png.
            Case "seams - french"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "frenchseam" & ".png"
                sBodyText += "<div><b>French Seam</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>A french seam is a self-enclosed seam.  The seam allowances are encased within the finished seam and so a separate seam finish is not necessary.  It is most often used on sheer fabrics where the seams are visible and in couture garments.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With WRONG sides together, stitch the seam at 1/2 the width of the seam allowance.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Trim the seam allowances to 1/8 inch (0.3 cm).</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Press the seams open.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fold RIGHT sides together along the stitching line and press.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch along the original seam line.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Press the seam to one side.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Mock flat-felled seam is a paragraph plus a four-step list, followed by
            ' mockfelled.png.
            Case "seams - mock flat-felled"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "mockfelled" & ".png"
                sBodyText += "<div><b>Mock Flat-felled Seam</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>A mock flat-felled seam is designed to give the appearance of a flat-felled seam but is easier to sew.  The seam allowances are finished together and topstitched to the garment on the outside.  The mock flat-felled seam finish is durable and sporty and is appropriate for straight and slightly curved seams.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With RIGHT sides together, sew the seam along the seam line.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Finish the raw edge of both seam allowances together by serging or zigzagging.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Press the seam allowances to one side.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">On the outside of the garment, top stitch 3/8 inch (1 cm) from the seam line.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Selvage builds a path with an empty name part. It is not empty, so
            ' PlaceGlossaryImageBelow still writes its divider rows and shows a picture only if
            ' that exact file exists.
            Case "selvage"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "" & ".png"
                sBodyText += "<div><b>Selvages</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Selvages are the narrow, tightly woven, finished edges of the fabric along both lengthwise sides of all uncut woven fabrics. The width of the selvage will vary from fabric to fabric.  Selvages are sometimes used as a decorative element in a garment.</div>" & vbCrLf
            ' Serging has the same text and picture as overlock stitch; both Cases keep their own
            ' copy of the paragraph.
            Case "serging"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "overlockstitch" & ".png"
                sBodyText += "<div><b>Serging</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Serging is a seam finish created on an overlock or serger sewing machine.  Serging is used to prevent raveling or as decorative stitching on the right side of the garment.  Serging is also called overlocking. It is a special pattern of zig zag stitches and can be combined with a straight stitch to both create and finish the seam at the same time.</div>" & vbCrLf
            ' Slip stitch is one paragraph followed by slipstitch.png.
            Case "slip stitch"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "slipstitch" & ".png"
                sBodyText += "<div><b>Slip Stitch</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>A slip stitch is an almost invisible stitch created by sliding the needle through the fold of the hem for about 1/4 inch (0.6 cm) and then picking up one or two threads in the garment.  Slip stitches are worked from right to left and most of the thread is hidden inside the fold of the hem.</div>" & vbCrLf
            ' Stay stitching is a long paragraph followed by staystitching.png.
            Case "stay stitching"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "staystitching" & ".png"
                sBodyText += "<div><b>Stay Stitching</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Stay stitching is a row of regular stitches sewn just to the inside of the permanent seam line.  Stay stitching is through a single layer of fabric on each garment section and usually applied to facings after the interfacing is attached.  Stay stitching is applied on curved edges to stabilize and keep the curve from distorting. The direction of the stay stitching is generally from shoulder to center on necklines, from shoulder to sideseam on armholes, and from hem to waistline on skirts. When clipping curves do not cut through the stay stitching. </div>" & vbCrLf
            ' Stitch in the ditch is one paragraph plus stitchintheditch.png.
            Case "stitch in the ditch"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "stitchintheditch" & ".png"
                sBodyText += "<div><b>Stitch in the Ditch</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Stitch in the ditch refers to the technique of stitching on the right side in the well created by the seamline to secure multiple layers of fabric together.  Quick finish waistbands are a common use of this technique.</div>" & vbCrLf
            ' Stitch length is the fourth entry that uses stitchlengths.png.
            Case "stitch length"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "stitchlengths" & ".png"
                sBodyText += "<div><b>Stitch Length</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Stitch length refers to the machine settings that determine the number of stitches per inch.</div>" & vbCrLf
            ' Stitch width is one paragraph followed by stitchwidth.png.
            Case "stitch width"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "stitchwidth" & ".png"
                sBodyText += "<div><b>Stitch Width</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Stitch width refers to the machine settings that determine whether the stitches are sewn in a straight line at 0 width or sewn back and forth such as in a zig zag or blind hem or decorative stitch pattern.  Satin stitches and bar tacks can be created with a stitch width greater than 0 and a stitch length of 0.</div>" & vbCrLf
            ' Tailor tacks reuses markdart.png, which is also the closing picture of the darts
            ' entry.
            Case "tailor tacks"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "markdart" & ".png"
                sBodyText += "<div><b>Tailor Tacks</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Tailor's tacks are a method for transferring pattern makings to the fabric.  They are more time consuming but necessary for delicate or sheer fabrics or fabrics that cannot be marked with chalk or air pens.  Use contrasting thread colors to increase visibility of the tailor's tacks.</div>" & vbCrLf
            ' Top stitching is one paragraph plus topstitching.png.
            Case "top stitch"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "topstitching" & ".png"
                sBodyText += "<div><b>Top Stitching</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Top stitching is a decorative stitch sewn on the outside of the garment.  Top stitching is usually sewn 1/4 inch (0.6 cm) from the edge or seamline.  Single, double, or multiple rows of top stitching can sewn as desired.  Contrasting thread colors can also be used to create decorative effects.</div>" & vbCrLf
            ' Trimming seams is a one-sentence paragraph followed by trimmingseams.png.
            Case "trimming seams"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "trimmingseams" & ".png"
                sBodyText += "<div><b>Trimming Seams</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Trimming seams is the technique of removing seam allowance width to reduce bulk.</div>" & vbCrLf
            ' The key "tucks" shows the heading Tuck Darts and sewtucks.png. It exists only on the
            ' single-term page.
            Case "tucks"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "sewtucks" & ".png"
                sBodyText += "<div><b>Tuck Darts</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Tucks are narrow pleats.</div>" & vbCrLf
            ' Underlining has no picture: sImage is empty, so nothing is appended after this
            ' entry's divs.
            Case "underlining"
                'Use case unless null string needed
                sImage = ""
                sBodyText += "<div><b>Underlining</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div></div>" & vbCrLf
            ' Understitching is a paragraph plus a three-step list, followed by understitch.png.
            Case "understitching"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "understitch" & ".png"
                sBodyText += "<div><b>Understitching</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Understitching is a technique used to keep facings or linings from rolling to the right side of a garment. After pressing the seam allowances and facing away from the garment, stitch through both a scant 1/8 inch from the seam.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">After stitching the facing or lining to the garment, trim or grade the seam allowances.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Press all seam allowances toward the facing.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With the facing side up, stitch close to the seam line through all thicknesses.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Universal needles is one paragraph followed by universalneedle.png.
            Case "universal needles"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "universalneedle" & ".png"
                sBodyText += "<div><b>Universal Needles</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Universal needles are all purpose needles that come in a variety of sizes.  They are most often used on woven and non woven fabrics.  They should not be used on knits as they can break the yarns and cause runs in the fabric.</div>" & vbCrLf
            ' Waistband builds a path with an empty name part, so PlaceGlossaryImageBelow still
            ' runs after End Select and writes its divider rows.
            Case "waistband"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "" & ".png"
                sBodyText += "<div><b>Waistband</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div></div>" & vbCrLf
            ' This mixed-case key must also match exactly. sImage is empty, so no picture or
            ' divider rows follow.
            Case "wrong side (WS)"
                'Use case unless null string needed
                sImage = ""
                sBodyText += "<div><b>Wrong Side (WS)</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Wrong side (WS) designates the back or inside of the fabric.  Some fabrics have no discernable right or wrong side.  Pattern markings would be made on one side only and that side would become the wrong side for construction purposes.</div>" & vbCrLf
            ' Zig zag stitch is one paragraph plus zigzagstitch.png.
            Case "zig zag stitch"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "zigzagstitch" & ".png"
                sBodyText += "<div><b>Zig Zag Stitch</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Zig zag stitches are stitches made back at forth at specific intervals designated by the stitch width.  They are often used for seam finishes, reinforcement stitches, and bar tacks.  Zig zag stitches can also be used as decorative stitches.</div>" & vbCrLf
            ' The centered zipper uses two pictures, like darts. centeredzipper.png goes between
            ' the definition and the instructions, and CenteredZipper2.png is placed after the
            ' list by the check after End Select.
            Case "zippers - centered"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "centeredzipper" & ".png"
                sBodyText += "<div><b>Centered Zipper</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>A centered zipper is a conventional zipper stitched with the zipper coil centered along the seam line and with topstitching equal distance on both side of the seam line.  The seam housing the zipper is completed prior the zipper insertion.  The zipper opening is basted closed during zipper insertion.  Seam finishes for the zipper seam are applied prior to zipper insertion and must allow the seam allowances to be pressed open.</div>" & vbCrLf
                ' The inline call writes the first picture with its spacers and a rule before the
                ' "Sewing Instructions" heading, so the picture separates the description from the
                ' steps.
                PlaceAllGlossaryImageBelow(sImage)
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Center the teeth or coil of the zipper over the seamline.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Place the zipper stop over the backstitching at the bottom of the zipper opening and pin the zipper in place.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Attach the zipper foot to the sewing machine.</li>" & vbCrLf
                ' This reassignment sits between two list items, but sImage is read only after End
                ' Select, so the second picture still appears after the closing ul and not between
                ' the bullets.
                sImage = gsGlossaryPath & "CenteredZipper2" & ".png"
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">On the WRONG side of the garment, stitch around the zipper starting from the top right side following the cording line in the zipper tape.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">From the right side of the garment, carefully remove the basting thread.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Exposed zipper is a paragraph only, followed by exposedzipper.png.
            Case "zippers - exposed"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "exposedzipper" & ".png"
                sBodyText += "<div><b>Exposed Zipper</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Exposed zippers are sewn into areas of the garment where there are no seams.  Exposed zippers are often incorporated for decorative purposes.  The exposed zipper can be closed at one or both ends such as found in pocket applications.</div>" & vbCrLf
            ' Fly zipper has a definition, flyzipper.png inline, then the handbook instructions
            ' and their five step pictures from HandbookFlyZipper. sImage still holds
            ' flyzipper.png when this branch ends, so the check after End Select adds that picture
            ' once more after the handbook content.
            Case "zippers - fly"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "flyzipper" & ".png"
                sBodyText += "<div><b>Fly Zipper</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>A fly zipper is the traditional zipper application for men's and women's pants.  It requires a conventional zipper and  incorporates a piece of fabric or fly that protects the wearer from contact with the zipper teeth.</div>" & vbCrLf
                ' Places the fly zipper picture before the instructions heading, in the div form
                ' that ends with a rule.
                PlaceAllGlossaryImageBelow(sImage)
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                ' Passes the ByRef parameter on; it is still the caller's variable.
                ' HandbookFlyZipper writes its pictures to the module field, so its text and
                ' pictures interleave in order only along the GenerateGlossaryHTML path, where the
                ' parameter is that field.
                HandbookFlyZipper(sBodyText)
            ' Invisible zipper has a definition and a one-item list pointing to the zipper maker's
            ' instructions, then invisiblezipper.png at the end.
            Case "zippers - invisible"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "invisiblezipper" & ".png"
                sBodyText += "<div><b>Invisible Zipper</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>An invisible zipper is a special kind of zipper with spiral teeth.  Zipper construction is such that the zipper cannot be seen from the outside of the garment.  The seam housing the zipper is completed after the zipper is inserted.  Seam finishes for the zipper seam are applied prior to zipper insertion and must allow the seam allowances to be pressed open.</div>" & vbCrLf

                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf

                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">See zipper manufacturer instructions for details on inserting an invisible zipper.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Lapped zipper uses two pictures. lappedzipper.png goes between the definition and
            ' the steps, and LappedZipper2.png is placed after the list.
            Case "zippers - lapped"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "lappedzipper" & ".png"
                sBodyText += "<div><b>Lapped Zipper</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>A lapped zipper requires a conventional zipper is most often found in the left sideseam of pants, skirts, and dresses.  Topstitching of the zipper is only on one side of the seam line and can be done by hand or by machine.</div>" & vbCrLf
                ' The first picture goes here with its spacers and rule, so the instructions
                ' heading that follows starts below a divider.
                PlaceAllGlossaryImageBelow(sImage)
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                ' Chooses the closing picture. Assigning it before the list has the same effect as
                ' assigning it after, because sImage is read only after End Select.
                sImage = gsGlossaryPath & "LappedZipper2" & ".png"
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Attach the zipper foot to the sewing machine.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">From the WRONG side, fold the garment back and extend the left seam allowance so it is a single layer.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Place the zipper face down with the coil along the seam line and stitch the zipper to the left seam allowance along the stitching guide on the zipper tape from the bottom of the zipper tape to the top.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Turn the zipper face up forming a fold in the left seam allowance.  Bring the fold close to the zipper coil and then stitch close to the fold through all thicknesses from the bottom of the zipper tape to the top.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Open the seam out flat and baste across the bottom of the zipper and along the right seam allowance 1/2 inch (1.25 cm) from the seam line.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">On the right side, top stitch or hand stitch next to the basting stitches.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">From the right side of the garment, carefully remove the basting threads.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Separating zipper uses two pictures: separatingzipper.png inline, then
            ' SeparatingZipper2.png after the steps. Here the extension is part of the same string
            ' literal as the name rather than appended separately.
            Case "zippers - separating"
                'Use case unless null string needed
                sImage = gsGlossaryPath & "separatingzipper" & ".png"
                sBodyText += "<div><b>Separating Zipper</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Separating zipper is one that separates into two parts when unzipped. There is a special tab at the bottom of a separating zipper for bringing it together and starting the zip. Separating zippers are primarily used in jackets, coats, and sweatshirts. </div>" & vbCrLf
                ' The inline picture and its rule come before the instructions heading.
                PlaceAllGlossaryImageBelow(sImage)
                ' Sets the closing picture before the steps are written. It is placed only after
                ' the list, by the check after End Select.
                sImage = gsGlossaryPath & "SeparatingZipper2.png"
                sBodyText += "<div><b>Sewing Instructions</b></div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Separate the zipper into right and left halves.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Pin each zipper half along the center front seam line with the zipper teeth pointing toward the sideseam.  Place the RIGHT side of the zipper against the RIGHT side of the garment.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Attach the zipper foot to the sewing machine.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch along each side of the zipper only.  Back stitch at the bottom of the zipper tape.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
            ' Reached by any unmatched key, including an empty string. VB compares Nothing as an
            ' empty string, so a Nothing key lands here as well. Only the prompt is added, and
            ' because sImage is still empty, no divider rows or picture follow.
            Case Else
                sBodyText += "<div>Please select a dictionary term from the list.</div>" & vbCrLf
        End Select

        ' The single trailing placement, skipped only when sImage is exactly empty. A path made of
        ' gsGlossaryPath and .png alone still passes this test and produces the helper's rows.
        If sImage <> "" Then
            PlaceGlossaryImageBelow(sImage)
        End If

    End Sub
    ''' <summary>
    ''' Appends a long list of entries to the ByRef sBodyText, in the same order as the keys in
    ''' GetGlossaryItem, each closed by its picture in div form and a horizontal rule. It keeps its
    ''' own copy of the entry text and picture names, so a change to a term has to be made in both
    ''' methods. It covers fewer terms and leaves out most step sections and second pictures. Its
    ''' pictures go to the module field, so the caller must pass that field to keep text and
    ''' pictures together.
    ''' </summary>
    Friend Sub GetAllGlossaryItems(ByRef sBodyText As String)

        ' Reused for every entry. Entries that have a picture call the helper after their text;
        ' entries without one skip the call and write their own spacer and rule instead.
        Dim sImage As String = ""

        'Use case unless null string needed
        sImage = gsGlossaryPath & "armscye" & ".png"
        ' Armscye has the same wording as its Case in GetGlossaryItem. Editing one copy does not
        ' update the other.
        sBodyText += "<div><b>Armscye</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>The armscye is another term for armhole.  It is that part of the garment that the sleeve or armhole facing will sew into during construction.  Armscye openings can be finished with sleeves, facings, bias bindings, or decorative serging.</div>" & vbCrLf
        ' Always true here, because the path ends in .png. PlaceAllGlossaryImageBelow then adds a
        ' spacer, the picture if the file exists, another spacer, and a rule that separates this
        ' entry from the next. Every later guard in this method behaves the same way.
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "backstitch" & ".png"
        ' Back stitch uses backstitch.png, the same file as on the single-term page.
        sBodyText += "<div><b>Back Stitch</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Back stitching is placed at the beginning and end of a seam to anchor the stitching.  To back stitch, place the sewing machine in reverse and sew a few stitches backward.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "ballpointneedle" & ".png"
        ' Ball point needles uses ballpointneedle.png with the same text as the single-term Case.
        sBodyText += "<div><b>Ball Point Needles</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Ball point needles are used for sewing knit fabrics and are made to penetrate the fabric by pushing the yarns apart instead of breaking them to create a hole.  Ball point needles will not cause runs in knit fabrics since it does not break the yarns of the fabric.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "bartack" & ".png"
        ' Bar tack uses bartack.png; a missing file still leaves the spacers and the closing rule.
        sBodyText += "<div><b>Bar Tack</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Bar tacks are very closely sewn stitches usually in a zig zag pattern with a short stitch length.  Bar tacks are used to reinforce the ends of buttonholes, reinforce pocket corners, and attach belt loops.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "stitchlengths" & ".png"
        ' Basting stitches uses the shared stitchlengths.png, which also appears below for regular
        ' stitches, reinforcement stitches and stitch length. The combined list therefore shows
        ' that picture four times.
        sBodyText += "<div><b>Basting Stitches</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Basting stitches are long temporary stitches used for holding sections of a sewing project in place prior to permanent stitching.  They are usually removed once the permanent stitching is in place.  Basting stitches are made on a sewing machine by increasing the stitch length to sew fewer than 4 to 6 stitches per inch.  Basting stitches are also used for easing and gathering longer seams to shorter seams.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "grainline" & ".png"
        ' Bias grainline uses grainline.png, which appears again under Grainline further down.
        sBodyText += "<div><b>Bias grainline</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>When the fabric is folded with the lengthwise yarns placed at a 45 degree angle to the crosswise yarns, the bias grainline is created.  The bias grain has the greatest amount of stretch or give in a woven fabric.  Pattern grainlines can be placed on the bias to create a variety of draping effects.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "biasbinding" & ".png"
        ' Bias binding uses biasbinding.png; the text matches its single-term Case.
        sBodyText += "<div><b>Bias Binding</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Bias bindings are strips of fabric cut on the bias with the edges turned under and pressed.  Bias bindings are often used for facings and seam finishes when there is a need for stretch or to accommodate curved seams.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "blindhem" & ".png"
        ' Blind hem stitch uses blindhem.png.
        sBodyText += "<div><b>Blind Hem Stitch</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Blind hem stitches are stitches that are not meant to be seen on the right side of the fabric and used to create invisible hems. Blind hemming is done by picking up one thread of the fabric and can be done by hand or machine. </div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "blunting" & ".png"
        ' Blunting uses blunting.png; its paragraph repeats the one in GetGlossaryItem word for
        ' word.
        sBodyText += "<div><b>Blunting</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Blunting a corner is the technique of stitching diagonally across the corner for 1 to 3 stitches depending upon the weight of the fabric.  The diagonal stitches allow room for the seam allowance fabric at the corner and give the appearance of a sharp point when the corner is pulled out.  The seam allowance is also trimmed diagonally across the corner to remove bulk.  Take one stitch across the corner for light weight fabrics; two stitches for medium weight fabrics; and three stitches for heavy weight fabrics.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "boning" & ".png"
        ' Boning uses boning.png.
        sBodyText += "<div><b>Boning</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Boning is a stiff plastic strip used in formal wear, weddding gowns and garments such as corsets or historic costumes to shape and mold the garment to the body and keep it relatively stiff.  It is stitched to the lining seam allowances for each vertical seam in the garment or can be inserted into seam allowances that have been stitched together.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "casing" & ".png"
        ' Casing follows boning directly, because this method has no buttonhole block.
        sBodyText += "<div><b>Casing</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>A casing is a fabric tunnel used to enclose elastic or drawstrings.  There are two types of casings - cut on and sewn on.  A cut on casing is an extension of the garment folded over and stitched down.  A sewn on casing is an separate piece of fabric sewn to the cut edge.  The casing should be at least 1/4 inch (0.6 cm) wider than the elastic or drawstring cording.  Casings can also be created with a heading - extra width added to create a ruffled effect above the casing seam line. </div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "catchstitch" & ".png"
        ' Catch stitch uses catchstitch.png.
        sBodyText += "<div><b>Catch Stitch</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Catch stitches are worked from left to right with the hem folded back and the needle pointing to the left.  A small stitch is taken through 2 or 3 threads in the garment and then a small stitch is taken in the fold of the hem 1/2 inch (1.25 cm) to the right of the preceding stitch.  Slight slack should be allowed between the stitches.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "cleanfinish" & ".png"
        ' Clean finish here names cleanfinish.png, whereas its single-term Case names
        ' cleanfinishhem, so the two pages can show different pictures or none.
        sBodyText += "<div><b>Clean Finish</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>A clean finished hem, encases the raw edge inside the folds of the hem.  To clean finish a hem, turn up 1/2 of the hem width and press.  Turn up the remaining hem width and press and stitch close the folded edge.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "clipping" & ".png"
        ' Clipping uses clipping.png.
        sBodyText += "<div><b>Clipping</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Clipping is a small cut or slit in the seam allowance of a concave or inward curved seam. Clipping is used to allow the curved seam to lie flat when pressed.  Use as few clips a possible to maintain the strength of the seam.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "patternlines" & ".png"
        ' Cutting line uses patternlines.png, which appears again under seam line.
        sBodyText += "<div><b>Cutting Line</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>The cutting line on a pattern is the outermost boundary of the pattern around which it is cut.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "darts" & ".png"
        ' Darts carries the description and the two characteristic lists only. The sewing
        ' instructions and the markdart.png picture of the single-term page are left out.
        sBodyText += "<div><b>Darts</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Darts are the primary device used to shape 2-D fabric to the 3-D contours of the body.  Darts are typically sewn in the same manner regardless of their location.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div><b>Darts Characteristics</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Darts must be placed somewhere in order to shape the flat fabric to the three dimensional body.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">If you have body bulges, you NEED darts.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Typical body bulges are the bustline, hipline, shoulder blades, abdomen, buttocks, and elbows.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Darts are both functional and decorative.  The placement and number of darts can be used to create many different styles.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Darts can come to a single point such as side bust or back shoulder darts.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Darts can also be double ended such as waistline darts for sheath styles.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The completed dart should always point toward the fullest part of the body contour to which it is conforming.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The dart should also point to the largest part of the body bulge but stop short of it to provide room for the bulge.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf
        sBodyText += "<div><b>Sewing and Pressing Darts</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The stitching lines of a dart may be straight or curved.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Always stitch darts from the wide end to the point.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Never backstitch the point of a dart. It will not press properly.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Tie the thread ends at the point by hand.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Vertical darts are pressed toward the center front or center back of the garment.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Horizontal darts are pressed downward.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Darts with a wide uptake, such as waist darts on a bodice, may be cut and pressed open.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf
        ' The darts picture is placed after both lists, because this method has no midway call the
        ' way the single-term Case does.
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "dartequivalents" & ".png"
        ' Dart equivalents keeps the empty div before its paragraph, as in the single-term Case.
        sBodyText += "<div><b>Dart Equivalents</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div></div>" & vbCrLf
        sBodyText += "<div>Darts can be converted from triangular shaped folds of fabric to other design devices known as dart equivalents.  Dart equivalents include flare, gathers, pleats, princess seams, and tuck darts.  See also - gathers, pleats, and princess seams.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "directionalstitching" & ".png"
        ' Directional stitching uses directionalstitching.png. There is no dart tucks block
        ' between it and dart equivalents.
        sBodyText += "<div><b>Directional Stitching</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Directional stitching is sewing seams with the grain in woven fabrics. In knits, directional stitching is sewing all seams in the same direction.  The purpose of directional stitching is to stabilize loosely woven fabrics or curved areas of the garment to keep them from stretching out of shape.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "ease" & ".png"
        ' Ease has the full three-list layout, the same as its single-term Case, with ease.png
        ' after the design ease list.
        sBodyText += "<div><b>Ease</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Ease is the difference between the body measurements and the finished garment measurements.  The red outline in the diagram is an outline of the exact body measurements superimposed on the patterns.  The difference between the two is ease.  Ease is what allows us to move and function in our clothing and is HIGHLY subjective.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div><b>Ease Characteristics</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">It is first and foremost, a personal preference selection.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The choice of ease should be determined by the function of the garment, the type of fabric, and the desired style characteristics.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Garments such as coats and jackets that are worn over other garments require more ease.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Garments made out of stretch fabrics require significantly less or no ease.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">The chest, waist, and hip ease settings add the amount specified to chest, waist, and hip circumference body measurements.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">There are two types of ease - fit ease and design ease.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf
        sBodyText += "<div><b>Fit Ease</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fit ease is the minimal amount of ease necessary to getting the garment on the body and allowing it to move.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fit ease is between 0 and 3 inches (7cm) in the bust, waist, and hip areas of the garment and provides the wiggle room in the garment.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf
        sBodyText += "<div><b>Design Ease</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Design ease is the amount of fabric added to create a particular style or design.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Design ease is usually more than 3 inches (7cm) of ease in the bust and hip areas of the garment.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Once there is 3 or more inches (7 cm) of bust ease added, the shoulder line will get longer thus making the sleeve drop off the shoulder.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "easestitching" & ".png"
        ' The ease stitching wording here differs slightly from the single-term copy, so the two
        ' texts are maintained independently.
        sBodyText += "<div><b>Ease Stitching</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Ease stitching is a method for sewing a slightly longer seam line to a shorter seam line without gathers or puckers.  To ease stitch, loosen the sewing maching tension slightly so that the bobbin thread pulls easily or check sewing you machine manual for directions for creating a basting stitch.  One or two rows of ease stitching can be used as neeeded.  With the right side of the fabric facing up, stitch longer basting stitches between the ease stitch markings.  Easing can also be accomplished by stretching the shorter section slightly while sewing it the longer section.  Smooth set-in sleeve caps typically require ease stitching.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "edgestitching" & ".png"
        ' Edge stitching uses edgestitching.png.
        sBodyText += "<div><b>Edge Stitching</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Edge stitching is a line of stitching a scant 1/8 inch (0.3 cm) from the folded or sewn edge.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "facings" & ".png"
        ' Facings uses facings.png.
        sBodyText += "<div><b>Facings</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Facings are pieces of fabric used to finish the raw edges of a garment and turned to the inside of the garment. Facings are typically found on neckines, armholes, waistlines and front and back openings.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "foldline" & ".png"
        ' Foldline uses foldline.png.
        sBodyText += "<div><b>Foldline</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>The foldline indicates that this pattern piece must be cut out on the fold of the fabric.  Patterns cut on the fold are cut without a center front or center back seam.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = ""
        ' Fusibles has no picture. sImage is empty and no helper is called, so the spacer and rule
        ' after the text reproduce the helper's closing lines and keep the divider between
        ' entries.
        sBodyText += "<div><b>Fusibles</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Fusibles are textiles that have a heat activated glue on one side or are a glue-like web that allow them to be ironed permanently to other fabrics.  Interfacings can be both fusible or iron on or sewn on.  When fusible interfacing is used, the seam allowances must be trimmed off prior to fusing to remove bulk that cannot be eliminated after fusing.  Follow the instructions provided with the fusible material carefully.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<hr />" & vbCrLf

        'Use case unless null string needed
        sImage = gsGlossaryPath & "gathers" & ".png"
        ' Gathering has the definition and the steps list, with gathers.png after the list.
        sBodyText += "<div><b>Gathering/Gathering Stitches</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Gathering is the method for sewing a much longer seam line into a shorter seam line to create visible fullness.  The difference in length between the longer seam and the shorter seam is the gather ratio.  The most common gather ratio is 2 1/2 to 1 (the longer seam is 2 1/2 times longer than the shorter seam.  The higher the ratio, the greater the fullness.  The amount of fullness will be dependent upon the type and weight of the fabric.  Lighter weight, thinner fabrics can be gathered more closely than heavier, thicker fabrics.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div><b>Gathering Steps</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Loosen the bobbin tension slightly and set the sewing machine for basting stitches.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With the RIGHT side of the fabric face up, baste two rows of stitches along the longer seam line.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch the first row just inside the seam line and the second row about 1/8 inch (0.3 cm) from the stitching line.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Leave long tails of thread on both ends.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Anchor the threads on one end by wrapping them around a straight pin in a figure eight.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Pull the bobbin threads evenly to create small tucks and gather the fabric.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Distribute the fullness evenly across the shorter seam, pin, and stitch.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "godet" & ".png"
        ' Godets uses godet.png.
        sBodyText += "<div><b>Godets</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>A godet is a shaped piece of fabric used as an insert to provide freedom of movement or to enlarge an opening.  Godets are most often triangular shaped but can also be pleated, circular or other shapes, as desired.  Godets can be inserted into seam lines, darts, and slashes.  Godets can be added around a hemline to provide extra fullness or movement at the hem without sacrificing the slimness of the garment at the hips.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "goredseams" & ".png"
        ' Gored seams uses goredseams.png.
        sBodyText += "<div><b>Gored Seams</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Gored seams are vertical panels in a garment also sometimes called princess seams.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "gradingseams" & ".png"
        ' Grading seams uses gradingseams.png.
        sBodyText += "<div><b>Grading Seams</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Grading seams is a method of trimming seam allowances to graduated widths to reduce bulk.  In general, the seam allowance closest to the body should be the narrowest.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "grain" & ".png"
        ' Grain uses grain.png, a separate file from the grainline picture that follows.
        sBodyText += "<div><b>Grain</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>The grain indicates the direction of the yarns used to create the fabric.  Woven fabrics are made by interlacing warp (lengthwise) and filling (crosswise) yarns at right angles to each other.  The lengthwise yarns in the fabric are always parallel to the selvage edge. The lengthwise yarns in a woven fabric are stronger than the crosswise yarns in the woven fabric. The lengthwise yarns, therefore have the least amount of stretch or give in a woven fabric. The crosswise yarns have more stretch or give than the lengthwise yarns.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "grainline" & ".png"
        ' Grainline uses grainline.png, the second time that file appears in this list.
        sBodyText += "<div><b>Grainline</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>The grainline is drawn as a straight line with arrows on each end and is placed parallel to the selvage edge on a woven fabric and parallel to the folded edge on a knit fabric.  One end of the grainline is pinned first and the distance to the selvage is measured.  The pattern is adjusted such that the other end of the line is the same distance from the selvage. The center front or center back lines marked on a pattern can also be used as a grainline if there is no other such marking. </div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "hems" & ".png"
        ' Hem gives only the general definition. The hem variants of the single-term page have no
        ' blocks here.
        sBodyText += "<div><b>Hem</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>The hem is the part of the fabric that is turned up and secured to provide a finished edge.  The hem allowance (amount of fabric to be turned up) varies with the type and shape of the garment and the location on the garment.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "inseams" & ".png"
        ' Inseam uses inseams.png.
        sBodyText += "<div><b>Inseam</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>The inseam is the inside leg of the pants that runs from the crotch point to the hemline.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "interfacing" & ".png"
        ' Interfacing has the description only, without the "Sewing Instructions" list of its
        ' single-term Case.
        sBodyText += "<div><b>Interfacing</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Interfacing is an extra layer of fabric that provides shape and support in detail areas of the garment. Interfacing is frequently used in collars, cuffs, lapels, necklines, pockets, waistbands, button plackets, and opening edges.  Interfacing is available for wovens and knits in both fusible and sewn on forms.  If fusible interfacing is used, the seam allowances must be trimmed off prior to fusing to eliminate bulk that can not be removed after fusing.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = ""
        ' sImage is set to gsGlossaryPath plus .png, yet no helper call follows. The entry ends
        ' with a hand-written spacer and rule instead, so no picture is added even if such a file
        ' exists.
        sImage = gsGlossaryPath & ".png"
        sBodyText += "<div><b>Interlining</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Interlining is an extra layer added to jackets and coats for warmth.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<hr />" & vbCrLf

        'Use case unless null string needed
        sImage = gsGlossaryPath & "kickpleat" & ".png"
        ' Kick pleat uses kickpleat.png.
        sBodyText += "<div><b>Kick Pleat</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Kick pleats are also known as walking pleats.  They provide for movement and walking in straight, tapered, or pencil skirts.  An extension of fabric is added to the lower center back or center front seam to create the pleat.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "lining" & ".png"
        ' Lining uses lining.png.
        sBodyText += "<div><b>Lining</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Linings are used to finish the inside of a garment, hide inner seam construction, extend the life of the garment, ease donning and doffing of the garment, and can provide decorative effect. Linings provide minimal warmth and are most often cut from slippery fabrics. Linings should be also washable if the garment is washable. </div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "markdart" & ".png"
        ' Marking methods is given markdart.png here. Its single-term Case builds a path with no
        ' file name instead, so the two outputs differ.
        sBodyText += "<div><b>Marking Methods</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Typical methods for transferring pattern marking symbols including dressmaker's chalk, tracing paper and tracing wheel, tailor's tacks, and disappearing markers.  Choose the method that is most suitable to the fabric and that will not show or can be removed once the garment is completed.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "markingsymbols" & ".png"
        ' Marking symbols uses markingsymbols.png.
        sBodyText += "<div><b>Marking Symbols</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Marking symbols are placed on the patterns to indicate how and where the garment parts are joined or placed.  In general, like symbols are matched to like symbols when joining patterns.  Typical marking symbols are rectangles, circles, diamonds, triangles, and slit notches.  Center front and center back are designated with text.  Patterns to be placed on the fold are marked Place On Fold.  Grainline are designated by a straight line with an arrow on each end.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "mitering" & ".png"
        ' Miter keeps the seven-step list. Its third step refers to step 1 by position, so the
        ' list order must be preserved.
        sBodyText += "<div><b>Miter</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Mitering is a technique used to produce sharp, square corners that occur at garment edges such as hemlines.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div><b>Mitering Steps</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With RIGHT sides together, fold and press the vertical and horizontal seam lines that create the corner to be mitered.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Open out the two edges.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With RIGHT sides together, fold the corner up diagonally aligning the creases created in step 1 and press.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Open out the corner and, with RIGHT sides together, fold the garment diagonally aligning the raw edges.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch on the crease line across the corner.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Trim off the point leaving 1/4 inch (0.6 cm) seam allowance and press the seam allowances open.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Turn the corner right side out and press.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "nap" & ".png"
        ' Nap uses nap.png.
        sBodyText += "<div><b>Nap</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Nap or, with nap, indicates a directional fabric.  This is a fabric that looks different in direction than the other. Corduroy and velvet are good examples of napped fabrics. Nap can also indicate a fabric that is shiny in one direction and not shiny in the other.  Napped fabrics require that all of the patterns must be laid in the same direction for cutting and often require additional yardage to accomodate the one way layout.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = ""
        ' Needles has no picture; the spacer and rule below close the entry in place of the
        ' helper.
        sBodyText += "<div><b>Needles</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>See universal and ball point needles.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<hr />" & vbCrLf

        'Use case unless null string needed
        sImage = ""
        ' Non-woven fabrics has no picture and is closed by hand with a spacer and a rule, the
        ' same way as the other picture-less entries.
        sBodyText += "<div><b>Non-woven Fabrics</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Non woven fabrics are not created by interlacing or intertwining yarns. The most common non-woven fabrics are used for interfacings and insulation materials.  Non-wovens also include textile materials such as leather and suede. Non-woven fabrics have no fabric grain. Pattern pieces can be placed at any angle for maximum layout efficiency.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf

        sBodyText += "<hr />" & vbCrLf

        'Use case unless null string needed
        sImage = gsGlossaryPath & "notching" & ".png"
        ' Notching seams uses notching.png.
        sBodyText += "<div><b>Notching Seams</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Notching is the technique of cutting out small wedges from the seam allowances of convex or outwardly curved seams. Notching removes bulk from the seam allowance so that the curved seam can lie flat when pressed.  Use as few notches a possible to maintain the strength of the seam.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "overlockstitch" & ".png"
        ' Overlock stitch uses overlockstitch.png, which appears again under Serging with the same
        ' paragraph.
        sBodyText += "<div><b>Overlock Stitch</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Serging is a seam finish created on an overlock or serger sewing machine.  Serging is used to prevent raveling or as decorative stitching on the right side of the garment.  Serging is also called overlocking. It is a special pattern of zig zag stitches and can be combined with a straight stitch to both create and finish the seam at the same time.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "plackets" & ".png"
        ' Placket uses plackets.png.
        sBodyText += "<div><b>Placket</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>A placket is a separate piece of fabric sewn to garment openings to finish raw edges.  Plackets are most often found button front openings, sleeve cuffs, and necklines.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = ""
        ' Pivot has no picture and ends with a hand-written spacer and rule.
        sBodyText += "<div><b>Pivot</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Pivoting is used to create square corners.  The needle is left in the fabric, the presser foot is raised, and the fabric turned at a 90 degree angle to stitch perpendicular to the first line of stitching.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<hr />" & vbCrLf

        'Use case unless null string needed
        sImage = gsGlossaryPath & "pleats" & ".png"
        ' Pleats gives the overview paragraph with pleats.png. The four pleat kinds follow
        ' directly as their own blocks.
        sBodyText += "<div><b>Pleats</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Pleats are one type of dart equivalent.  They can provide a decorative element as well as alternative fitting options.  All types of pleats involve the folding of fabric.  The direction of the folds determines the type of pleat and the resulting look of the pleat.  See also box, inverted, kick, knife, and trouser pleats.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "boxpleats" & ".png"
        ' Box pleats folds the sewing steps into the paragraph, where the single-term Case has a
        ' list, so the step wording has to be kept in line by hand between the two forms.
        sBodyText += "<div><b>Box Pleats</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Box pleats are created when two equal folds of fabric are folded to the front of the fabric or outside of the garment.  Fold the pleat, WRONG sides together, along the center line matching the two outside pleat lines together.  Baste along the outside pleat lines.  Spread open the pleat and align the center pleat line with the basting and press.  Remove the basting after completing the garment.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "invertedpleats" & ".png"
        ' Inverted pleats also merges its steps into one paragraph, differing from box pleats only
        ' in the side the fabric is folded.
        sBodyText += "<div><b>Inverted Pleats</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Inverted pleates are created when two equal folds of fabric are folded to the back side of the fabric or inside of the garment.  Fold the pleat, RIGHT sides together, along the center line matching the two outside pleat lines together.  Baste along the outside pleat lines.  Spread open the pleat and align the center pleat line with the basting and press.  Remove the basting after completing the garment.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "knifepleats" & ".png"
        ' Knife pleats merges its steps into the paragraph, worded slightly differently from the
        ' list in its single-term Case.
        sBodyText += "<div><b>Knife Pleats</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Knife pleats are created when equal divisions of fabric are folded continuously to the side.  Fold the pleat, RIGHT sides together, along the center line and bringing the two outside pleat lines together.  Baste along the outside pleat lines.  Press the pleat to one side.  Edge stitch the pleats, if desired.  Remove the basting after completing the garment.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "trouserpleats" & ".png"
        ' Trouser pleats uses trouserpleats.png with the same sentence pair as the single-term
        ' page.
        sBodyText += "<div><b>Trouser Pleats</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Trouser pleats are side folded pleats commonly found at the waistline of men's and women's pants.  They provide a software waistline with more room for movement than darts.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = ""
        ' Pressing has no picture and ends with a hand-written spacer and rule.
        sBodyText += "<div><b>Pressing</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Pressing is done by moving the iron in a press/pick up/move/press pattern usually with just the tip of the iron. Pressing is not moving back and forth on fabric with the iron. Pressing is done at the end of each step in constructing a garment.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<hr />" & vbCrLf

        'Use case unless null string needed
        sImage = gsGlossaryPath & "princessseams" & ".png"
        ' Princess seams uses princessseams.png.
        sBodyText += "<div><b>Princess Seams</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Princess seams are shaped seams that take the place of darts providing fit over the body contours.  Princess seams can be originate from the neckline, shoulder line, armhole, center line, and waistline and run lengthwise.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "rawedges" & ".png"
        ' Raw edge uses rawedges.png.
        sBodyText += "<div><b>Raw Edge</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>The raw edge is the edge of a seam or hemline that has not been stitched or finished.  On woven fabrics, raw edges can ravel or fray depending upon the type of fabric.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "stitchlengths" & ".png"
        ' Regular stitches shows stitchlengths.png again, the second of four uses in this list.
        sBodyText += "<div><b>Regular Stitches</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Regular stitches are permanent stitches meant to hold seams together.  Regular stitches are typically 10 to 12 stitches per inch.  See also - basting and reinforcement stitches</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "stitchlengths" & ".png"
        ' Reinforcement stitches shows stitchlengths.png again.
        sBodyText += "<div><b>Reinforcement Stitches</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Reinforcement stitches are permanent stitches most often sewn on a single layer of fabric to stabilize corners and curved seams.  Reinforcement stitches are typically 14 to 16 stitches per inch.  See also - basting and regular stitches</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = ""
        ' Right side has no picture and is closed by hand.
        sBodyText += "<div><b>Right Side (RS)</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Right side (RS) designates the outside or fashion side of the fabric.  Some fabrics have no discernable right or wrong side.  Pattern markings would be made on one side only and the opposite side would become the right side for construction purposes.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<hr />" & vbCrLf

        'Use case unless null string needed
        sImage = gsGlossaryPath & "seamallowances" & ".png"
        ' Seam allowance uses seamallowances.png.
        sBodyText += "<div><b>Seam Allowance</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>The seam allowance is the fabric width between the pattern cutting lines and the pattern sewing or stitching lines.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "seamfinishes" & ".png"
        ' Seam finishes uses seamfinishes.png.
        sBodyText += "<div><b>Seam Finishes</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Seam finishes are techniques applied to the raw edges of seams to prevent the fabric from raveling and improve the garment's durability and appearance.  There are a wide variety of seam finishes such as turned and stitched, zig zag, and serged or overlocked.  Seam finishes should be chosen according to the type of fabric - whether it ravels easily, the weight of the fabric, the function of the garment, and whether the seam finish will be visible.  For seams that will contain zippers, the seam finish is usually applied prior to sewing the seam and must allow the seam allowances to be pressed open.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "patternlines" & ".png"
        ' Seam line shows patternlines.png, the second use of that file after cutting line.
        sBodyText += "<div><b>Seam Line</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Seam lines, also called stitching or sewing lines, are the lines offset from the cutting line to the inside of the pattern used to sew along when joining the fabric pieces together.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "flatfelledseam" & ".png"
        ' Flat-felled seam keeps its list but heads it "Flat-felled Seam Steps", where the
        ' single-term page heads it "Sewing Instructions".
        sBodyText += "<div><b>Flat-felled Seam</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>A flat-felled seam is a self-enclosed seam.  The seam allowances are encased within the finished seam and so a separate seam finish is not necessary.  It is a durable reinforcing seam used to reduce bulk.  It is formed on the right side of the garment and can be decorative as well.  It is most often used in jeans construction, sports clothing and children's wear.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div><b>Flat-felled Seam Steps</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With WRONG sides together, stitch the seam and press both seam allowances to one side.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Trim the bottom seam allowance to 1/8 inch (0.3 cm).</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Turn under the top seam allowance 1/4 inch (0.6 cm) and press it over the bottom seam allowance.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch close to the folded edge to secure the seam allowance.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "frenchseam" & ".png"
        ' French seam keeps its six-step list under a "French Seam Steps" heading.
        sBodyText += "<div><b>French Seam</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>A french seam is a self-enclosed seam.  The seam allowances are encased within the finished seam and so a separate seam finish is not necessary.  It is most often used on sheer fabrics where the seams are visible and in couture garments.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div><b>French Seam Steps</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With WRONG sides together, stitch the seam at 1/2 the width of the seam allowance.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Trim the seam allowances to 1/8 inch (0.3 cm).</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Press the seams open.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Fold RIGHT sides together along the stitching line and press.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch along the original seam line.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Press the seam to one side.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "mockfelled" & ".png"
        ' Mock flat-felled seam keeps its four-step list under its own "Steps" heading.
        sBodyText += "<div><b>Mock Flat-felled Seam</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>A mock flat-felled seam is designed to give the appearance of a flat-felled seam but is easier to sew.  The seam allowances are finished together and topstitched to the garment on the outside.  The mock flat-felled seam finish is durable and sporty and is appropriate for straight and slightly curved seams.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div><b>Mock Flat-felled Seam Steps</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With RIGHT sides together, sew the seam along the seam line.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Finish the raw edge of both seam allowances together by serging or zigzagging.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Press the seam allowances to one side.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">On the outside of the garment, top stitch 3/8 inch (1 cm) from the seam line.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "" & ".png"
        ' The path has an empty name part but is not empty, so the guard passes and
        ' PlaceAllGlossaryImageBelow writes its spacers and rule. A picture appears only if a file
        ' with exactly that name exists.
        sBodyText += "<div><b>Selvage</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Selvages are the narrow, tightly woven, finished edges of the fabric along both lengthwise sides of all uncut woven fabrics. The width of the selvage will vary from fabric to fabric.  Selvages are sometimes used as a decorative element in a garment.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "overlockstitch" & ".png"
        ' Serging repeats the overlock stitch paragraph and picture word for word.
        sBodyText += "<div><b>Serging</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Serging is a seam finish created on an overlock or serger sewing machine.  Serging is used to prevent raveling or as decorative stitching on the right side of the garment.  Serging is also called overlocking. It is a special pattern of zig zag stitches and can be combined with a straight stitch to both create and finish the seam at the same time.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "slipstitch" & ".png"
        ' Slip stitch uses slipstitch.png.
        sBodyText += "<div><b>Slip Stitch</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>A slip stitch is an almost invisible stitch created by sliding the needle through the fold of the hem for about 1/4 inch (0.6 cm) and then picking up one or two threads in the garment.  Slip stitches are worked from right to left and most of the thread is hidden inside the fold of the hem.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "staystitching" & ".png"
        ' Stay stitching uses staystitching.png.
        sBodyText += "<div><b>Stay Stitching</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Stay stitching is a row of regular stitches sewn just to the inside of the permanent seam line.  Stay stitching is through a single layer of fabric on each garment section and usually applied to facings after the interfacing is attached.  Stay stitching is applied on curved edges to stabilize and keep the curve from distorting. The direction of the stay stitching is generally from shoulder to center on necklines, from shoulder to sideseam on armholes, and from hem to waistline on skirts. When clipping curves do not cut through the stay stitching. </div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "stitchintheditch" & ".png"
        ' Stitch in the ditch uses stitchintheditch.png.
        sBodyText += "<div><b>Stitch in the Ditch</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Stitch in the ditch refers to the technique of stitching on the right side in the well created by the seamline to secure multiple layers of fabric together.  Quick finish waistbands are a common use of this technique.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "stitchlengths" & ".png"
        ' Stitch length is the fourth block in this list that shows stitchlengths.png.
        sBodyText += "<div><b>Stitch Length</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Stitch length refers to the machine settings that determine the number of stitches per inch.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "stitchwidth" & ".png"
        ' Stitch width uses stitchwidth.png.
        sBodyText += "<div><b>Stitch Width</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Stitch width refers to the machine settings that determine whether the stitches are sewn in a straight line at 0 width or sewn back and forth such as in a zig zag or blind hem or decorative stitch pattern.  Satin stitches and bar tacks can be created with a stitch width greater than 0 and a stitch length of 0.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "markdart" & ".png"
        ' Tailor tacks shows markdart.png, the second use of that file here after marking methods.
        sBodyText += "<div><b>Tailor Tacks</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Tailor's tacks are a method for transferring pattern makings to the fabric.  They are more time consuming but necessary for delicate or sheer fabrics or fabrics that cannot be marked with chalk or air pens.  Use contrasting thread colors to increase visibility of the tailor's tacks.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "topstitching" & ".png"
        ' Top stitching uses topstitching.png.
        sBodyText += "<div><b>Top Stitching</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Top stitching is a decorative stitch sewn on the outside of the garment.  Top stitching is usually sewn 1/4 inch (0.6 cm) from the edge or seamline.  Single, double, or multiple rows of top stitching can sewn as desired.  Contrasting thread colors can also be used to create decorative effects.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "trimmingseams" & ".png"
        ' Trimming seams uses trimmingseams.png. There are no tucks or underlining blocks between
        ' it and understitching.
        sBodyText += "<div><b>Trimming Seams</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Trimming seams is the technique of removing seam allowance width to reduce bulk.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "understitch" & ".png"
        ' Understitching keeps its three-step list under an "Understitching Steps" heading.
        sBodyText += "<div><b>Understitching</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Understitching is a technique used to keep facings or linings from rolling to the right side of a garment. After pressing the seam allowances and facing away from the garment, stitch through both a scant 1/8 inch from the seam.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div><b>Understitching Steps</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">After stitching the facing or lining to the garment, trim or grade the seam allowances.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Press all seam allowances toward the facing.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With the facing side up, stitch close to the seam line through all thicknesses.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "universalneedle" & ".png"
        ' Universal needles uses universalneedle.png. The waistband entry of the single-term page
        ' has no block here.
        sBodyText += "<div><b>Universal Needles</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Universal needles are all purpose needles that come in a variety of sizes.  They are most often used on woven and non woven fabrics.  They should not be used on knits as they can break the yarns and cause runs in the fabric.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = ""
        ' Wrong side has no picture and is closed by hand with a spacer and a rule.
        sBodyText += "<div><b>Wrong Side (WS)</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Wrong side (WS) designates the back or inside of the fabric.  Some fabrics have no discernable right or wrong side.  Pattern markings would be made on one side only and that side would become the wrong side for construction purposes.</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<hr />" & vbCrLf

        'Use case unless null string needed
        sImage = gsGlossaryPath & "zigzagstitch" & ".png"
        ' Zig zag stitch uses zigzagstitch.png.
        sBodyText += "<div><b>Zig Zag Stitch</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Zig zag stitches are stitches made back at forth at specific intervals designated by the stitch width.  They are often used for seam finishes, reinforcement stitches, and bar tacks.  Zig zag stitches can also be used as decorative stitches.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "centeredzipper" & ".png"
        ' Centered zipper gives the definition and first picture only. The steps and the second
        ' picture exist only on its single-term page.
        sBodyText += "<div><b>Centered Zipper</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>A centered zipper is a conventional zipper stitched with the zipper coil centered along the seam line and with topstitching equal distance on both side of the seam line.  The seam housing the zipper is completed prior the zipper insertion.  The zipper opening is basted closed during zipper insertion.  Seam finishes for the zipper seam are applied prior to zipper insertion and must allow the seam allowances to be pressed open.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "exposedzipper" & ".png"
        ' Exposed zipper uses exposedzipper.png.
        sBodyText += "<div><b>Exposed Zipper</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Exposed zippers are sewn into areas of the garment where there are no seams.  Exposed zippers are often incorporated for decorative purposes.  The exposed zipper can be closed at one or both ends such as found in pocket applications.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "flyzipper" & ".png"
        ' Fly zipper gives the definition and picture only; HandbookFlyZipper is not called from
        ' this method.
        sBodyText += "<div><b>Fly Zipper</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>A fly zipper is the traditional zipper application for men's and women's pants.  It requires a conventional zipper and  incorporates a piece of fabric or fly that protects the wearer from contact with the zipper teeth.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "invisiblezipper" & ".png"
        ' Invisible zipper gives the definition only, without the pointer to the zipper maker's
        ' instructions.
        sBodyText += "<div><b>Invisible Zipper</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>An invisible zipper is a special kind of zipper with spiral teeth.  Zipper construction is such that the zipper cannot be seen from the outside of the garment.  The seam housing the zipper is completed after the zipper is inserted.  Seam finishes for the zipper seam are applied prior to zipper insertion and must allow the seam allowances to be pressed open.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "lappedzipper" & ".png"
        ' Lapped zipper carries the definition and the first picture only; the steps and
        ' LappedZipper2.png are left out.
        sBodyText += "<div><b>Lapped Zipper</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>A lapped zipper requires a conventional zipper is most often found in the left sideseam of pants, skirts, and dresses.  Topstitching of the zipper is only on one side of the seam line and can be done by hand or by machine.</div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

        'Use case unless null string needed
        sImage = gsGlossaryPath & "separatingzipper" & ".png"
        ' Separating zipper is the last block. Its picture call supplies the final rule of the
        ' combined list.
        sBodyText += "<div><b>Separating Zipper</b></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div>Separating zipper is one that separates into two parts when unzipped. There is a special tab at the bottom of a separating zipper for bringing it together and starting the zip. Separating zippers are primarily used in jackets, coats, and sweatshirts. </div>" & vbCrLf
        If sImage <> "" Then
            PlaceAllGlossaryImageBelow(sImage)
        End If

    End Sub
    ''' <summary>
    ''' Table-row form of the picture, used by GetGlossaryItem and HandbookFlyZipper. It writes a
    ''' full-width row holding a horizontal rule, then a row holding the centered picture. It
    ''' appends to the module field sBodyText, not to any parameter, and the img src is the same
    ''' string it checks with File.Exists, so the page refers to the file through whatever path
    ''' gsGlossaryPath produced.
    ''' </summary>
    Friend Sub PlaceGlossaryImageBelow(ByVal sImageName As String)
        ' The rule row is written before the file check, so even a missing picture leaves a
        ' divider in the page.
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText += "<hr />" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' The second row is opened whether or not the file exists. Its cell is opened only when
        ' the file is found, while the closing cell and row tags below are written in both cases.
        sBodyText += "<tr>" & vbCrLf
        ' File.Exists returns False rather than throwing for an empty, malformed or inaccessible
        ' path, so a bad name produces no picture and no exception.
        If System.IO.File.Exists(sImageName) Then
            ' LoadImageFile supplies a Bitmap whose pixel Width and Height are copied into the img
            ' tag. A 600 by 400 picture, for example, gets width="600" height="400", so the
            ' browser reserves that space before the file loads.
            Dim bmpInfo As Bitmap = LoadImageFile(sImageName)
            sBodyText += "<td align=" & Chr(34) & "center" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            ' src is sImageName itself, not a path relative to Glossary.htm, so the page reaches
            ' the picture at the location gsGlossaryPath points to.
            sBodyText = sBodyText & "<div><img src=" & Chr(34) & sImageName & Chr(34) & "alt=" & Chr(34) & "brivomex.example" & Chr(34) & " width=" & Chr(34) & bmpInfo.Width & Chr(34) & " height=" & Chr(34) & bmpInfo.Height & Chr(34) & " /></div>" & vbCrLf
        End If
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub
    ''' <summary>
    ''' Div form of the picture, for places where entries are stacked without table rows. It writes
    ''' a spacer, the centered picture if the file is found, another spacer, then a horizontal rule.
    ''' Like the row form it writes straight to the module field. When GetGlossaryItem calls it
    ''' midway through an entry, its rule separates the description from the instructions rather
    ''' than ending the entry.
    ''' </summary>
    Friend Sub PlaceAllGlossaryImageBelow(ByVal sImageName As String)
        ' The leading spacer is written even when the file is missing, so every call adds at least
        ' two spacers and a rule.
        sBodyText += "<div>&nbsp;</div>" & vbCrLf

        ' A missing or unreadable path gives False here, and only the picture is skipped.
        If System.IO.File.Exists(sImageName) Then
            ' The pixel size of the loaded Bitmap sets the img width and height, the same way as
            ' in PlaceGlossaryImageBelow.
            Dim bmpInfo As Bitmap = LoadImageFile(sImageName)
            sBodyText = sBodyText & "<div align=" & Chr(34) & "center" & Chr(34) & "><img src=" & Chr(34) & sImageName & Chr(34) & "alt=" & Chr(34) & "brivomex.example" & Chr(34) & " width=" & Chr(34) & bmpInfo.Width & Chr(34) & " height=" & Chr(34) & bmpInfo.Height & Chr(34) & " /></div>" & vbCrLf
        End If

        ' The closing spacer and rule match what GetAllGlossaryItems writes by hand for entries
        ' without a picture, so every block in the combined list ends the same way.
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<hr />" & vbCrLf
    End Sub
    ''' <summary>
    ''' Appends fly zipper construction steps as five headed lists inside their own table row and
    ''' cell, then five step pictures through PlaceGlossaryImageBelow. Text goes to the ByRef
    ''' parameter and pictures to the module field, so this depends on being called with that field,
    ''' as it is when reached from GenerateGlossaryHTML. Two bullets contain a clip depth computed
    ''' from settings instead of fixed text.
    ''' </summary>
    Friend Sub HandbookFlyZipper(ByRef sBodyText As String)

        ' Holds each step picture path in turn. Each assignment is used by the call right after it
        ' and never read again.
        Dim sImage As String

        ' Opens a row and a three-column textStepBody cell around the instructions. Both are
        ' closed before the pictures are written, because those add rows of their own.
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=" & Chr(34) & "textStepBody" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div><b>Mark the Zipper Location</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & "><b>NOTE:  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.</b></li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Place the top stop of the zipper 1/4 inch (0.6 cm) below the waist seam.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Mark the location of the bottom zipper stop on the left and right front.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">To reinforce the center front seam, stitch along the seamline above and below the zipper marking for about 1 inch (2.5 cm).</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        sBodyText += "<div><b>Prepare Right Fly</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With RIGHT sides together, pin the fly facing to the fly and stitch the long straight edge leaving the curved edge and top edge open, as shown.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Trim the seam and turn the fly right side out and press.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Finish the remaining curved raw edge.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        sBodyText += "<div><b>Prepare Left Fly</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With RIGHT sides together, pin the fly facing to the fly and stitch leaving the long straight edge and top edge open, as shown.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Trim the seam and clip the curves.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Finish the remaining long straight raw edge.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        sBodyText += "<div><b>Attach Right Fly</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">With RIGHT sides together, pin the RIGHT fly to the RIGHT front edge of the garment matching the circle marking on the fly to the marked zipper location on the garment RIGHT front.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & "><b>NOTE: </b> Trim the fly flush with the raw edge at the waistline, if necessary.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch from the circle marking to the waistline along the center front seam line.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Clip the RIGHT front and RIGHT fly to the stitching at the circle marking through both thickness.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Trim the seam above the circle marking.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Open out the fly and press the seam allowances toward the fly.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        sBodyText += "<div><b>Attach Zipper to Right Fly</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Place the closed zipper face down over the RIGHT fly with the bottom tab stop about 1/4 inch (0.6 cm) above the circle marking and the LEFT edge of the zipper tape along the fly seam line, as shown.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Attach the zipper foot to your machine and stitch close to the zipper teeth along the RIGHT side of the zipper tape.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch again 1/4 inch (0.6 cm) from the zipper teeth.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Press the RIGHT fly to the inside.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Top stitch the RIGHT fly in place, as shown being careful not to catch the LEFT side of the zipper tape.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        ' dZip is the depth to clip and to press under on the left front: the seam allowance minus
        ' the quarter overlap stated in the next bullet, then scaled by udtGlobal.dUnits. The
        ' subtraction comes before the scaling, so 0.25 is taken in the same unit as
        ' udtSetting.SeamAll. With SeamAll 0.625 and dUnits 1, (0.625 - 0.25) * 1 = 0.375, and
        ' with dUnits 2 it is 0.75. SeamAll 0.25 gives 0 and anything smaller gives a negative
        ' depth, since nothing clamps the result.
        Dim dZip As Double
        dZip = ((udtSetting.SeamAll - 0.25) * udtGlobal.dUnits)
        sBodyText += "<div><b>Attach Zipper to Left Fly</b></div>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        ' The & operator turns dZip into text with the current culture and full precision, so
        ' 0.375 prints as 0.375 in an English culture or 0,375 where the comma is the decimal
        ' separator. sUnitsAbr follows with no space between.
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">On the LEFT front, clip in " & dZip & udtGlobal.sUnitsAbr & " at the marked zipper location.  The RIGHT front will overlap the LEFT front by 1/4 inch (0.6 cm).</li>" & vbCrLf
        ' Uses the same dZip as the clip bullet, so the clip depth and the press-under depth
        ' always show the same figure.
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Press the LEFT front under " & dZip & udtGlobal.sUnitsAbr & " above the circle marking.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Open the zipper and pin the LEFT front over the zipper tape close the teeth and baste.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Lay the WRONG side of the LEFT front edge over the RIGHT side of the fly with the zipper teeth along the fly seam line.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Stitch the LEFT front to the LEFT fly along the zipper basting.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Pin right and left fronts together along the remaining center front seam below the zipper marking and stitch.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Apply desired seam finish.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-marker" & Chr(34) & ">Bar tack across the bottom of the fly.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        ' Closes the instruction cell and row before the pictures, because PlaceGlossaryImageBelow
        ' opens its own rows.
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        ' The step pictures appear in a fixed order, Fly0 to Fly3 and then ZipperFlyCFSeam, each
        ' in its own ruled rows. Each name is appended directly to gsGlossaryPath. A missing file
        ' is skipped without error but still leaves its divider row.
        sImage = gsGlossaryPath & "Fly0.png"
        PlaceGlossaryImageBelow(sImage)
        sImage = gsGlossaryPath & "Fly1.png"
        PlaceGlossaryImageBelow(sImage)
        sImage = gsGlossaryPath & "Fly2.png"
        PlaceGlossaryImageBelow(sImage)
        sImage = gsGlossaryPath & "Fly3.png"
        PlaceGlossaryImageBelow(sImage)
        sImage = gsGlossaryPath & "ZipperFlyCFSeam.png"
        PlaceGlossaryImageBelow(sImage)

    End Sub

End Module
