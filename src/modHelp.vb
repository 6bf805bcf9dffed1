''' <summary>
''' Builds the help HTML pages as strings held in module state and writes each one to a fixed file.
''' GenerateHelpHTML writes the general, yardage and printing topics, GeneratePrintScreenHelpHTML
''' the print screen page, and GenerateMeasuresHelpHTML one measurement. The topic routines choose
''' the body text and screenshots for a given topic name.
''' </summary>
Module modHelp
    ''' <summary>
    ''' The single buffer every routine in this module appends to. The page generators clear it and
    ''' write it out. The topic routines receive it ByRef, and the image helpers append to it
    ''' directly. All of them rely on the ByRef argument being this same field.
    ''' </summary>
    Private sBodyText As String = ""
    ''' <summary>
    ''' Header rule image, as a path relative to the output page. Each page generator sets it before
    ''' writing its header.
    ''' </summary>
    Private sBorderImage As String = ""
    ''' <summary>
    ''' Caption for the screenshot about to be placed. It carries over from one placement to the
    ''' next within a topic until it is reassigned. An image placed after a captioned one therefore
    ''' repeats that caption unless the caption is changed or cleared first.
    ''' </summary>
    Private sCaption As String = ""
    ''' <summary>
    ''' Full path of the screenshot waiting to be placed; an empty string means nothing is pending.
    ''' GetHelpItem and GetPrintHelpItem place whatever is left here after their Select, so it must
    ''' be empty whenever a topic should end without an image.
    ''' </summary>
    Private sImageName As String = ""
    ''' <summary>
    ''' Folder for the yardage topic screenshots, set by GetYCHelpItem. GetPrintHelpItem declares a
    ''' local of the same name, so it neither reads nor changes this field.
    ''' </summary>
    Private sImagePath As String = ""

    ''' <summary>
    ''' Builds one complete help page around the chosen topic body and overwrites the file named by
    ''' gsHelpHTML. The page is built in the module field sBodyText, which the topic routines and
    ''' image helpers also write to. Only one page can be in progress at a time, and these
    ''' generators must not run at the same moment. The buffer is cleared at the start because the
    ''' field keeps the previous page otherwise, and the new page would begin with it.
    ''' </summary>
    Friend Sub GenerateHelpHTML(sHelpItem As String)
        ' A relative path, resolved against the folder the HTML file is written to. That folder
        ' needs an images subfolder containing this rule image, or the header shows a broken
        ' image.
        sBorderImage = "images/grdBlueLg.png"

        'Set to blank to catch errors
        sBodyText = ""

        ' The doctype goes first in the buffer so browsers render the page in standards mode and
        ' apply the stylesheet without quirks-mode layout differences. Anything appended ahead of
        ' it would change that mode.
        sBodyText += "<!doctype html>" & vbCrLf
        sBodyText += "<html>" & vbCrLf
        sBodyText += "<head>" & vbCrLf
        ' The title is fixed text, so every general help page has the same window title whatever
        ' topic is chosen. The topic name appears only in the heading that the topic routine
        ' writes into the body cell.
        sBodyText += "<title>ObveBex Help</title>" & vbCrLf
        ' IE=edge asks Internet Explorer based renderers to use their newest document mode instead
        ' of an older compatibility mode, so the stylesheet renders the same way in every such
        ' host.
        sBodyText += "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >" & vbCrLf
        ' The declared charset must match the bytes written at the end. StreamWriter without an
        ' explicit encoding writes UTF-8, so the curly apostrophes and dashes in the topic text
        ' display as intended. Changing the writer's encoding would need this meta tag to change
        ' with it.
        sBodyText += "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbCrLf
        ' help.css is resolved relative to the written page, so the stylesheet must sit in the
        ' same folder as the output file. The class names used throughout, such as textStepBody,
        ' blue-arrow and txt-dkred, are expected to be defined there.
        sBodyText += "<link href=help.css rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & ">" & vbCrLf
        ' Closing the head here makes every later append visible page content. The title,
        ' compatibility hint, charset and stylesheet link above make up the whole head.
        sBodyText += "</head>" & vbCrLf
        sBodyText += "<body>" & vbCrLf
        ' The page is one table whose rows are, in order, the title block, the topic body, a blank
        ' spacer and the footer. Each row holds a single cell spanning two columns, so the rows
        ' stack as one column. No CRLF follows this tag, which affects only the layout of the HTML
        ' source.
        sBodyText += "<table>"
        sBodyText += "<tr>" & vbCrLf
        ' Chr(34) supplies the double quotes around attribute values, so no quote has to be
        ' doubled inside a string literal. Every attribute in this module is quoted this way.
        sBodyText += "<td colspan=" & Chr(34) & "2" & Chr(34) & ">" & vbCrLf
        ' The same rule image is drawn above and below the title text, both from sBorderImage, so
        ' changing that field changes both rules at once.
        sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & " class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & "" & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        ' textHeader is the class on the page title block, and its look comes entirely from the
        ' linked stylesheet.
        sBodyText += "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">ObveBex Help</div>" & vbCrLf
        sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & " class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & "" & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        ' The topic body is appended inside this open cell, which spans both columns. Every topic
        ' routine must leave its markup balanced within the cell, or the footer rows that follow
        ' end up nested in the wrong place.
        sBodyText += "<td class=" & Chr(34) & "textStepBody" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & vbCrLf

        ' gsHelpModule chooses which set of topics the name is looked up in. "YC" selects the
        ' yardage layout topics and "PRN" the printing topics. Any other value, including an empty
        ' string, selects the general topics. A topic name from one set that is looked up in
        ' another yields only a heading, or in the general set the select-a-topic message.
        Select Case gsHelpModule
            ' gsHelpModule and the topic name are only read by the routines in this module, never
            ' assigned. The caller must set gsHelpModule before calling, or the name is looked up
            ' in whichever set was chosen last.
            Case "YC"
                ' The yardage routine writes its heading as a styled span and places each of its
                ' screenshots inside its own Case, so nothing is placed after its Select.
                GetYCHelpItem(sHelpItem, sBodyText)
            Case "PRN"
                ' The printing routine keeps its image folder in a local variable, so the yardage
                ' folder stored in the module field sImagePath is untouched by a printing page.
                GetPrintHelpItem(sHelpItem, sBodyText)
            Case Else
                ' The general routine writes the topic name as an h1 heading. For an unknown name
                ' it adds a prompt to pick a topic from the list.
                GetHelpItem(sHelpItem, sBodyText)
        End Select

        ' Closes the body cell opened before the Select. Everything a topic routine appended,
        ' screenshots included, ends up inside it.
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' A row whose only content is a non-breaking space gives a blank line of vertical space
        ' between the topic content and the footer. An empty div would collapse to zero height,
        ' which is why the entity is used.
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=" & Chr(34) & "textStepBody" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        ' The footer cell uses the textFooter class and, like the other rows, spans both columns.
        sBodyText += "<td class=" & Chr(34) & "textFooter" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & vbCrLf
        sBodyText += "<div>Copyright: 1995-Present Contoso Ltd.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' Closes the single outer table. No CRLF follows this tag or the two below it, so the file
        ' ends with the table, body and html closing tags on one line, then the CRLF that
        ' WriteLine adds.
        sBodyText += "</table>"

        sBodyText += "</body>"
        sBodyText += "</html>"

        'Write the file
        Using outfile As New IO.StreamWriter(gsHelpHTML, False)
            ' The page reaches the disk in a single write, only after the whole string is built.
            ' An exception while building, such as an image file that cannot be decoded, therefore
            ' leaves the earlier file as it was. StreamWriter with append set to False truncates
            ' an existing file, so each call fully replaces the previous page.
            Dim sLine As String = sBodyText
            ' WriteLine adds one CRLF after the closing html tag.
            outfile.WriteLine(sLine)
        End Using
    End Sub

    ''' <summary>
    ''' Writes the body of one general help topic into the buffer it is given. The argument must be
    ''' the module field sBodyText itself, not a local string. The text in each Case is appended
    ''' through the ByRef parameter, but PlaceHelpImageBelow appends the screenshots straight to the
    ''' module field. Passing a field ByRef passes the field's own storage, so both kinds of append
    ''' land in one string, in the order they run. If a local string were passed, the page text
    ''' would go into the local and the screenshots into the module buffer, and the two would
    ''' separate.
    ''' </summary>
    Friend Sub GetHelpItem(sHelpItem As String, ByRef sBodyText As String)
        ' The trailing backslash lets file names be appended directly to this folder. With
        ' gsSystemPath set to "C:\App", the home screen shot becomes
        ' "C:\App\Help\Images\Index\HomeScreen.png". Every general topic builds its screenshot
        ' names from this one local.
        Dim sSystemImages As String = gsSystemPath & "\Help\Images\Index\"
        ' sImageName and sCaption are module fields and keep whatever the previous topic left in
        ' them. Clearing them here stops a topic that sets no image, such as "Item Descriptions",
        ' from getting the last topic's screenshot and caption from the call after the Select. It
        ' also stops a caption from an earlier page from appearing under an image that was meant
        ' to have none.
        sImageName = ""
        sCaption = ""

        ' The topic name goes into the heading exactly as passed, with no HTML encoding. The Case
        ' labels below compare the whole string, so a name that differs in spacing or wording
        ' falls through to Case Else.
        sBodyText += "<h1>" & sHelpItem & "</h1>" & vbCrLf

        ' Each Case lists literal topic names, and the first matching Case ends the search. A name
        ' listed in two Cases would reach only the first one. Names listed together on one Case
        ' line share one body.
        Select Case sHelpItem
            ' Three sections of style descriptions with no screenshot. sImageName stays empty from
            ' the reset above, so nothing is added after the Select.
            Case "Item Descriptions"
                ' GetItemDescriptions appends only through its parameter and places no images.
                ' sImageName and sCaption therefore keep the empty values from the reset, and
                ' nothing is placed after the three description lists.
                Call GetItemDescriptions(sBodyText)
            ' Both activation names reach the same text: an online section and an
            ' email-or-telephone section, each a bold label followed by a step list, then a
            ' closing note.
            Case "Activation", "Product Activation"
                sBodyText += "<div>Once you have purchased this program, you will receive a product key to activate it.  Follow the instructions below to activate your program online or by email or telephone.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Activate Online</b> </div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>To activate your software online, your computer needs to be connected to the internet.</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Enter your <b>REAL FIRST and LAST name</b>, telephone number, and a valid email address.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Enter your product key.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press the Activate button.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Activation Via Email or Telephone</b> </div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>If your computer cannot be connected to the internet, you will need to activate via email or telephone.</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Enter your <b>REAL FIRST and LAST name</b>, telephone number, and a valid email address.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Enter your product key.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press the Email button to email your name, telephone number, product key, AND computer ID to support@contoso.example.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "> If your default email program does not, copy all of the information on this screen and email to support@contoso.example.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press the Telephone button to see our customer service telephone numbers.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Once we receive your registration details, product key, and computer ID, we will generate an activation code and return it to you.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Once your receive your activation code, enter in the box on the Product Activation screen and press the Activate button.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                ' The txt-dkred span wraps only the NOTE label. The sentence after it lies outside
                ' the span, so it takes the div's ordinary styling.
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span>Activation via email may take up to 24 hours to complete.  Please check your email including any spam or junk mail folders to retrieve your activation code.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf

                ' sCaption is still empty from the reset, so both activation screenshots appear
                ' without a caption.
                sImageName = sSystemImages & "activate1.png"
                ' The first activation screenshot is placed right after the note, ahead of the
                ' second screenshot assigned below. Both go through PlaceHelpImageBelow, so each
                ' is preceded by its own green rule.
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sSystemImages & "activate2.png"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

            ' The home screen text has three panel sections, each a bold label div followed by its
            ' own list.
            Case "Home Screen"
                sBodyText += "<div>To launch ObveBex, click on the ObveBex v7 icon on your desktop or on the Windows Start/Programs menu.  The Home screen will appear.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The ObveBex Home screen provides links to all program functions, instruction guides, tutorials, technical support and updates.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>To access a desired feature or function, simply click on it on the Home screen.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Home Screen Top Panel</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Folder</b> - accesses the folder on your computer’s hard drive where the program files reside.  Here you will find your saved patterns, summaries, and charts.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Help</b> – launches the on-screen help.  Here you can also access the program help guides in PDF format and a list of design and fit settings in alphabetical order.  To access additional help items, click on the Help menu on the top toolbar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Exit</b> - closes the program.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div><b>Home Screen Center Panel</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Clothing, Accessories, Hats, and Applique</b> - launches the design screen and displays the corresponding style options.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div><b>Home Screen Bottom Panel</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Measurements</b> - launches the Measurements screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Settings</b> - accesses the program’s settings screen, back up utility, updates, and de-activation.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Reprint</b> - launches the Reprint Patterns screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Yardage</b> - launches the yardage layout tool to create cutting guides and determine yardage requirements.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                ' Assigned after the panel lists and placed by the call after the Select, so the
                ' screenshot follows all three lists.
                sImageName = sSystemImages & "HomeScreen.png"

            Case "Articles"
                ' The assignment comes before the text, but placement happens only after the
                ' Select, so the screenshot still appears below the paragraph. Several cases below
                ' use the same order.
                sImageName = sSystemImages & "Articles.png"
                sBodyText += "<div>The Articles tab displays informative articles written by our technical support staff to enhance your experience using DorvoDor.  New articles will be included as they are written via our free quarterly updates.</div>" & vbCrLf

            ' The sewing topic uses the same shape as Articles: one paragraph, with one screenshot
            ' assigned beforehand and placed by the call after the Select.
            Case "Sewing Help"
                sImageName = sSystemImages & "SewingHelp.png"
                sBodyText += "<div>The Sewing Tab display the DorvoDor Sewing Dictionary.  The Sewing Dictionary provides definitions for most common sewing terms and instructions for many sewing tasks.  Press the Print Entry button to print the current entry.</div>" & vbCrLf

            ' The guide sheet text comes first. The first screenshot then goes to PlaceImageBelow,
            ' a different routine from PlaceHelpImageBelow that takes no caption argument. The
            ' print screenshot assigned after that call is the one the call after the Select
            ' places.
            Case "Guide Sheets"
                sBodyText += "<div>Press Guide Sheet on the Create Patterns toolbar to open view and print the guidesheet for the selected style.  Press the Print button on the Guide Sheet toolbar to print the guide sheet.</div>" & vbCrLf
                sImageName = sSystemImages & "GuideSheet.png"
                Call PlaceImageBelow(sImageName)
                sImageName = sSystemImages & "GuideSheetPrint.png"

            ' A welcome topic: three short paragraphs with spacer divs between them, and the home
            ' screen shot, which is assigned first but placed below the paragraphs.
            Case "DorvoDor"
                sImageName = sSystemImages & "HomeScreen.png"
                sBodyText += "<div>Welcome to ObveBex - patterns for clothing, hats, bags, and accessories for your pet.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div> Everything you need to know to use the ObveBex program is contained in this Help file.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Choose a topic from the list on the left.</div>" & vbCrLf

            ' Two topic names share this body.
            Case "System Settings", "Text Settings"
                ' This body starts with a spacer div, so a blank line sits between the heading and
                ' the first sentence, which most topics do not have.
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The following settings can be made for the ObveBex program on the System Settings screen.  Please note that these settings can be changed at any time.</div>" & vbCrLf

                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Display Units - sets the default unit of measure for the program.  Units can be set to either inches or centimeters.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Print Settings - determines the settings used for printing patterns  See the section on Printing for further details of on each setting.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Text Settings - select the desired font and font size for the text that will print on your patterns.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                ' In Visual Basic a variable declared inside a Case block is scoped to that block.
                ' This s and the s in the Units Case are therefore separate variables and do not
                ' clash.
                Dim s As String = "This program uses inches internally to calculate and draft patterns.  Use of centimeters is for display purposes only.  There will be some rounding and measuring differences when using centimeters.  These differences will not affect the fit of the patterns."
                ' The note opens a div and puts the NOTE label in a span with the textbold and
                ' txt-dkred classes. The note text follows outside the span.
                sBodyText += "<div><span class=" & Chr(34) & "textbold txt-dkred" & Chr(34) & ">" & "NOTE: " & "</span>  " & s & vbCrLf

                ' Placed by the call after the Select, so the screenshot follows the note about
                ' inches and centimetres.
                sImageName = sSystemImages & "Settings.png"

            ' Units repeats the display units item and the inches note from System Settings, adds
            ' a second note, and shows the same Settings screenshot.
            Case "Units"
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Display Units - sets the default unit of measure for the program.  Units can be set to either inches or centimeters.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                sBodyText += "<div>&nbsp;</div>" & vbCrLf

                Dim s As String = "This program uses inches internally to calculate and draft patterns.  Use of centimeters is for display purposes only.  There will be some rounding and measuring differences when using centimeters.  These differences will not affect the fit of the patterns."
                sBodyText += "<div><span class=" & Chr(34) & "textbold txt-dkred" & Chr(34) & ">" & "NOTE: " & "</span>" & s & vbCrLf

                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                ' s is reused for the second note. Its leading space plus the space after the
                ' closing span gives two spaces before the text, which HTML collapses to one when
                ' rendering.
                s = " DO NOT change the units once you have entered and saved a measurement chart."
                sBodyText += "<div><span class=" & Chr(34) & "textbold txt-dkred" & Chr(34) & ">" & "NOTE: " & "</span> " & s & vbCrLf

                sImageName = sSystemImages & "Settings.png"

            Case "Updates"
                sBodyText += "<div>ObveBex automatically checks for new updates if you have an internet connection.  If it detects a new update, you will be prompted to download and install the update.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div> If you choose to install the update later, you can access the update by launching the program and choosing Settings from the top of the Home Screen.  Click on the Updates tab to access the link to download the update.  Release Notes detail bug fixes, additions and changes made to the program in each update.</div>" & vbCrLf

                ' The updates screenshot is assigned after the two paragraphs and placed below
                ' them by the call after the Select.
                sImageName = sSystemImages & "Updates.png"

            Case "Back Up Data"
                sBodyText += "<div>Back Up backs up the databases and folders that house your measurement charts, patterns, and summaries files.  We highly recommend that you back up your program files on a regular  basis.  To back up your files and avoid losing your data...</div>" & vbCrLf

                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Choose Settings from the Home screen and click on the Back Up tab.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Browse to the location where you wish to save the files.  This location can be another drive, floppy disk, or CD depending upon your computer’s capabilities.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Once you have specified the back up location, press the Back Up button.  The Databases, Patterns, and Summaries folders will be copied to the specified location.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To restore the back up file, open Windows Explorer or My Computer and browse to the location where you saved the files.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Copy and paste the Databases, Patterns, and Summaries folders into the correct WTPets7 folder making certain to overwrite the existing folders.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                ' The first screenshot is placed here. The folder screenshot is left pending and
                ' follows it.
                sImageName = sSystemImages & "backupfiles.png"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sSystemImages & "programfolders.png"

            Case "Move Program"
                ' Move Program has one screenshot. It is assigned before the step list and placed
                ' after it.
                sImageName = sSystemImages & "LockProgram.png"
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To lock your program to move it to a new computer, choose Settings from the Home Screen and then click on the Deactivation tab.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Enter your name and email address if different.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press the Lock button.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Email the deactivation code that will be displayed to support@contoso.example</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

            ' The introduction ends with two textRed paragraphs and a bold paragraph. The home
            ' screen shot, assigned first in this Case, is placed after all three.
            Case "Introduction"
                sImageName = sSystemImages & "HomeScreen.png"
                sBodyText += "<div>ObveBex by Contoso Ltd. is a very simple program to use. You can create dozens of clothing items, hats, and accessories for your pet simply by clicking a button. </div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>The patterns drafted in this program can be embellished in many ways including decorative stitches, ruffles, trims, beads, sequins, etc. The ObveBex program even provides a drawing screen to open images of machine embroidery designs to place and plan your machine embroidery.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "textRed" & Chr(34) & ">Patterns created in this program may not, under any circumstances, be sold or given to anyone in any form or format including, but not limited to, printed and digital forms.</span></b><br /><br /></div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "textRed" & Chr(34) & ">Garments sewn from patterns created in this program may be sold.</span></b><br /><br /></div>" & vbCrLf
                sBodyText += "<div><b>These patterns are the copyrighted property of Contoso Ltd. The ObveBex program is a federally copyrighted program and is distributed under license by Contoso Ltd. <br /><br /> Installation and use of this program implies acceptance of the terms of this license.  Violation of the federal copyright is subject to mandatory fines.</b></div>" & vbCrLf

            Case "Create Patterns"
                ' The steps form one list. Eight screenshots follow it in the order they are
                ' assigned: seven placed inline with their captions and the eighth left pending.
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Choose the desired style type - <strong>Clothing, Accessories, Hats, or Applique</strong> from the DorvoDor Home Screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select the desired style by clicking on the image of the style on the left.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The patterns will appear in the right top drawing window and a sketch of the item will appear in the lower left drawing window.  <b>The sketches are an approximation only of the actual design.</b></li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The designs settings that are pertinent to your style selection will become enabled.  Click on the <strong>Settings</strong> tab and make any desired design settings by clicking on the down arrow next to the setting and choosing the setting from the drop down list box. The dimensions of your pattern pieces will change automatically. A description of each design setting will be provided later in this document.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To select a pocket, click on the <strong>Pocket</strong> tab.  If you select a pocket to go with your style, the pocket pattern will appear in the lower left drawing window. <b>Pockets will not appear in the style sketch.</b></li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To choose a different style type, click on the <strong>Styles</strong> drop down menu.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Use the Zoom All, Zoom Window, and Full Screen functions found in the <strong>View </strong>drop down menu to view and measure your patterns, if desired.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Once you have finished creating your patterns, press the <strong>Next</strong> button to continue.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                ' Each caption is assigned before the call that uses it. PlaceHelpImageBelow reads
                ' the caption at the moment of the call, so swapping an assignment with the call
                ' below it would label each image with the previous caption.
                sImageName = sSystemImages & "MainClothingScreen.png"
                sCaption = "Clothing Styles"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "MainAccessoriesScreen.png"
                sCaption = "Accessories Styles"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "MainHatsScreen.png"
                sCaption = "Hat Styles"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "MainAppliqueScreen.png"
                sCaption = "Applique"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "MainPocketScreen.png"
                sCaption = "Pocket Styles"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "MainSettingsScreen.png"
                sCaption = "Style Settings"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "MainDropDownMenu.png"
                sCaption = "Styles Drop Down Menu"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' The last image and caption of this topic stay pending and are placed by the call
                ' after the Select.
                sImageName = sSystemImages & "ViewToolbar.png"
                sCaption = "View Drop Down Menu"

            Case "Measurements"
                ' The first list gives the steps for using the Measurements screen. The second
                ' list, opened right after it closes, labels each measurement A to G.
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To enter your pet's measurements, choose Measurements on the Home screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Take your pet's measurements according to the instructions on the Measurements screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Enter your pet's name.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select your pet's gender</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Enter the measurements by choosing the measurement from the drop down box.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Open a photo of your pet, if desired.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press the Save button to save the chart.  You can save charts for as many pets as you like.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To open an existing chart, select it from the list box and press the Open button or double click on the name in the list.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To delete an existing chart, select it from the list box and press Delete.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To print the measurement chart, press Print on the toolbar.  The Print Preview screen will open.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The measurement chart will be included on the Style Summary.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The currently selected measurement chart name will appear in the upper right corner of the design screen toolbar.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                ' A separate list holds the measurement definitions, so the steps and the
                ' definitions appear as two distinct blocks.
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>A.  Body Length: </b>from the nape of the neck where the collar sits to the base of the tail</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>B.  Body Circumference: </b>the largest circumference of your pet around its middle</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>C.  Neck Circumference: </b>around the nape of the neck where the collar sits</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>D.  Front Leg Circumference: </b>around the top of your pets front leg where the leg meets the body</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>E.  Back Leg Circumference: </b>around the top of your pets back leg where the leg meets the body</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>F.  Leg Span: </b>the distance between the two front legs</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>G.  Around Head: </b>the circumference of your pets head</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                ' The three screen images are placed inline in the order screen, toolbar, print
                ' preview, each with the caption assigned just before its call.
                sImageName = sSystemImages & "MeasChartScreen.png"
                sCaption = "Measurements Screen"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "MeasToolbar.png"
                sCaption = "Measurements Toolbar"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "MeasPrintPreview.png"
                sCaption = "Print Measurements"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' Left pending with its caption, so the measuring diagram comes last, after the
                ' three screen images placed inline.
                sImageName = sSystemImages & "DogMeasures.png"
                sCaption = "Measurements"

            Case "Test Garment"
                ' One lead paragraph, then the fitting checklist as a single list, with nothing
                ' between them.
                sBodyText += "<div>After taking your pets measurements, we highly recommend you sew a test garment first to check the measurements. </div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To create the test garment, choose Clothing on the Home screen. Select and print the shirt style.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">See the DorvoDor! Pets Sewing Instructions for how to sew the test garment. You do not need to attach the collar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Cut the test garment from muslin or similar lightweight firmly woven fabric. </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Once you have completed the test garment, try it on your pet.  It will close along your pet's back.  Match the center front lines when closing the garment.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Check the neckline and placement of the front legs.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The garment should not be skin tight on your pet.  Your pet will need some room for movement in garments made from woven fabrics.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">If there is significant bunching of the fabric between your pets front legs, reduce the leg span measurement.  You can also sew a larger seam on the underseam to remove some fabric from between the legs.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The neckline should have about 1 inch (2.5 cm) of ease for comfort.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">If your pet will be wearing a collar while wearing the clothing, make sure to allow enough neck room for the collar.  The clothing should NOT fit too tight around your pets neck.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Knit garments will fit more snugly around the circumference of your pet.  Remember though that you need the neckline large enough to go over your pets head on the t-shirt, sweater, and pajamas.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Make any necessary adjustments to the measurements.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                ' Left pending with its caption and placed after the adjustment list by the call
                ' after the Select.
                sImageName = sSystemImages & "TestGarment.png"
                sCaption = "Test Garment"

            Case "Style Summary"
                ' Style Summary, Finish Patterns and Open Image each assign one screenshot and
                ' then append one paragraph. The call after the Select places the image below the
                ' paragraph with no caption.
                sImageName = sSystemImages & "SummaryTab.png"
                sBodyText += "<div>To view the current style summary, click on the Summary tab on the Create Patterns screen.  The summary will include the pet measurements, style settings, and the style sketch.</div>" & vbCrLf

            Case "Finish Patterns"
                sImageName = sSystemImages & "FinishPatterns.png"
                sBodyText += "<div>The Finish Patterns screen provides tools to place embroidery images on your patterns, and save and print your patterns.  You can also access the Yardage Calculator screen from the Finish Patterns screen.</div>" & vbCrLf

            Case "Open Image"
                sImageName = sSystemImages & "OpenScreen.png"
                sBodyText += "<div>To open an embroidery image, click on Open Image in the menu. The File Open dialog box appears. Browse to the drive and directory where your image files reside. Select the image to open and press the Open button. Supported image formats are png, .bmp, and .jpg.</div>" & vbCrLf

            Case "Edit Image"
                ' Edit Image uses the same CopyImage.png file as the Copy Image topic, so both
                ' topics show the same screenshot.
                sImageName = sSystemImages & "CopyImage.png"
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Images and patterns must be selected before they can be moved, rotated, scaled, grouped, or ungrouped.</li>" & vbCrLf
                ' The word RED sits in a txt-dkred span with strong text. The two joined literals
                ' after the span leave two spaces before the next word, and rendering collapses
                ' them to one.
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To select images for editing, click down and release the left mouse button inside the image or pattern piece. A <span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>RED</strong></span> " & " hatched rectangle will appear over the image and the pattern pieces will turn red to indicate that they are selected.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To move an image or the patterns on the screen, click down and release the left mouse button to select the image or pattern. When the cursor is over a selected image or pattern, the cursor will change from a white arrow to four arrows pointing in four directions. Click the left mouse button and while HOLDING it down, move the mouse to drag the image or pattern on the screen. Release the left mouse button when the image or pattern is in the desired location.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

            Case "Save"
                ' The list covers patterns, summaries and layouts. The four screenshots follow in
                ' that order: toolbar, saved patterns and saved summaries inline, then saved
                ' layouts left pending.
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To save the patterns, choose Next on the Create Patterns toolbar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Choose Save on the Finish Patterns toolbar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The patterns will be saved in the Patterns folder.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The style summary and sketch will be saved in the Summaries folder.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To save the layout, choose Save from the Yardage Calculator screen File menu.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The layout will be saved in the Layouts folder.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                sImageName = sSystemImages & "SaveToolbar.png"
                sCaption = "Save on Finish Patterns Screen"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "SavedPatterns.png"
                sCaption = "Saved Patterns"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "SavedSummaries.png"
                sCaption = "Saved Summaries"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' The fourth screenshot and its caption are left pending for the call after the
                ' Select.
                sImageName = sSystemImages & "SavedLayouts.png"
                sCaption = "Saved Layouts"

            Case "Print Summary"
                ' "Print Summary" is also a printing topic with different text and screenshots.
                ' gsHelpModule decides which version a page shows.
                sBodyText += "<div>To print the design summary, click on the Summary tab on the Finish Patterns toolbar and then choose Summary from the Finish Patterns toolbar.</div>" & vbCrLf

                sImageName = sSystemImages & "PrintSummary.png"
                sCaption = "Print Summary"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' The preview screenshot and its caption are left pending, so it follows the
                ' toolbar image placed just above.
                sImageName = sSystemImages & "PrintPreview.png"
                sCaption = "Print Summary Preview"

            ' Two topic names share this body.
            Case "Reprint Patterns", "Reprint"
                ' "Reprint Patterns" also appears in the printing set, with different text and a
                ' different screenshot. gsHelpModule decides which one a page shows.
                sBodyText += "<div>To reprint patterns, click Reprint on the Home screen.  The Reprint Patterns screen will appear.  Select the desired file to reprint and press the Print button.</div>" & vbCrLf
                sImageName = sSystemImages & "ReprintToolbar.png"
                ' sCaption is still empty from the reset, so neither reprint screenshot gets a
                ' caption.
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "ReprintPatterns.png"

            Case "View Menu"
                ' View Menu shows the same ViewToolbar.png as the last Create Patterns screenshot.
                ' Here it has no caption, because nothing in this Case sets one.
                sImageName = sSystemImages & "ViewToolbar.png"
                sBodyText += "<div>To view the patterns at larger magnification, use the Zoom tools and Full Screen mode on the View drop down menu.</div>" & vbCrLf

            Case "Zoom All"
                ' Zoom All has one sentence and one uncaptioned screenshot, placed after the
                ' sentence.
                sImageName = sSystemImages & "ZoomAll.png"
                sBodyText += "<div>To magnify the image and patterns to their largest size, choose Zoom All from the menu.</div>" & vbCrLf

            Case "Zoom Window"
                sImageName = sSystemImages & "ZoomWindow.png"
                ' The Zoom Window steps form one list. The screenshot assigned before it is placed
                ' below the list.
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To magnify a smaller portion of the drawing window, choose Zoom Window from the menu. The cursor will change to look like a small cross hair.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Click down with the left mouse to the top and left of the area to magnify.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">While holding down the left mouse button, drag the mouse down and to the right. A green bounding rectangle will appear.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Release the left mouse button when the desired area has been enclosed by the bounding rectangle and the objects contained inside the rectangle will be magnified.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

            Case "Full Screen"
                ' Like System Settings, this body starts with a spacer div before its list.
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To view the patterns at full size, choose Full Screen from the menu.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">On the Full Screen menu, you can select objects and display the measurement of the selected objects at the top of the screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Hold the Shift Key down and click with the left mouse button to select multiple objects.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">You can also use Zoom All and Zoom Window.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To return to the main screen, press Done.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sImageName = sSystemImages & "FullScreenToolbar.png"
                ' No caption is set in this topic, so both full screen images appear without one.
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "FullScreen.png"

            Case "Tools"
                ' Tools has one sentence and the toolbar screenshot, placed after the sentence.
                sImageName = sSystemImages & "EmbToolbar.png"
                sBodyText += "<div>The Copy, Rotate, Flip, and Group tools allow you to plan embroidery placement.</div>" & vbCrLf

            Case "Copy Image"
                ' The steps follow a short lead-in sentence, and the screenshot assigned above
                ' comes after them.
                sImageName = sSystemImages & "CopyImage.png"
                sBodyText += "<div>To copy an embroidery design image:</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select the image to copy by clicking inside the image with the left mouse button. A <span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>RED</strong></span> hatched rectangle will appear over the image to indicate that it is selected.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Choose Copy Image from the menu. One copy will be created and placed to the right of the current image.</li>" & vbCrLf

            Case "Flip Image"
                ' Flip Image and Rotate Image share a shape: a lead-in sentence, a step list and
                ' one uncaptioned screenshot placed after the Select.
                sImageName = sSystemImages & "FlipImage.png"
                sBodyText += "<div>To flip an embroidery design image:</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select the image to flip by clicking inside the image with the left mouse button. A red hatched rectangle will appear over the image to indicate that it is selected.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Choose Flip Horizontal or Flip Vertical from the menu. The image will be flip right side up or up side down or left to right or right to left.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

            Case "Rotate Image"
                sImageName = sSystemImages & "RotateImage.png"
                sBodyText += "<div>To rotate an embroidery design image:</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select the image to rotate by clicking inside the image with the left mouse button. A red hatched rectangle will appear over the image to indicate that it is selected. The image must be selected before it can be rotated.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Choose Rotate Image from the menu.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The image will rotate 45 degrees each time.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

            Case "Scale Image"
                ' The scale steps form one list, placed before both scale screenshots.
                sBodyText += "<div>To enlarge or shrink the embroidery design image:</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select the image to scale by clicking inside the image with the left mouse button. A red hatched rectangle will appear over the image to indicate that it is selected. The image must be selected before it can be scaled.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Choose Scale Image from the menu. The Scale Image dialog box appears.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select to grow or shrink the image.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Enter the desired horizontal and vertical scale changes as a percent of the current image size. The image can be scaled proportionally in both directions or you can scale the horizontal direction separately from the vertical direction.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press the Apply button to scale the image.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sImageName = sSystemImages & "ScaleImage.png"
                ' The dialog screenshot is placed here without a caption. The second scale image
                ' is left pending.
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "ScaleImage1.png"

            Case "Group"
                sBodyText += "<div>The DorvoDor! Print Screen allows you to move patterns around on the print screen for more efficient use of paper. Before patterns can be moved, they must be grouped. </div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To combine an embroidery image with a pattern, select the pattern and choose Ungroup from the menu.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Place the image where desired on the pattern.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Click down with the left mouse button to the top and left of the pattern piece.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">While holding the left mouse button down, drag a the mouse down and to the right of the pattern piece to select both the pattern and the images inside it. The pattern and images must be selected before they can be grouped.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Choose Group from the menu and the pattern and images will be grouped together.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                sImageName = sSystemImages & "GroupImage.png"
                ' The first grouping screenshot is placed inline and the object screenshot is left
                ' pending. "Ungroup" below shows the same pair in the same order.
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "Groupobjects.png"

            Case "Ungroup"
                sBodyText += "<div>To ungroup pattern and images, select the pattern by clicking on it with the left mouse button. The pattern will turn red to indicate that it is selected. Choose Ungroup from the menu and the pattern and images will become separate objects again.</div>" & vbCrLf
                sImageName = sSystemImages & "GroupImage.png"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sSystemImages & "Groupobjects.png"

            Case "Design Settings"
                ' Assigned first but placed only after the Select, so the settings screenshot
                ' follows all three settings lists.
                sImageName = sSystemImages & "MainSettingsScreen.png"

                ' A spacer, then three bold-labelled lists: clothing and accessories, hats, and
                ' pockets. The Seam Allowance item appears in both the first and second lists.
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><b>Clothing and Accessories</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Length: </b>Sets the finished length of the item from top to bottom.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Width: </b>Sets the finished width of the item from left to right.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Height: </b>Sets the finished height of the height from top to bottom.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Depth: </b>Sets the finished depth of the item from front to back.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Circumference: </b>Sets the size of the circle for the treat/toy bag and the sofa bed.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Collar/Cuff Width: </b>Sets the finished width of collars, cuffs, and tummy bands.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Leg Length: </b>Sets the finished length for the legs for t-shirts, shirts, dresses, sweaters, pajamas, union suits, and tuxedos.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Seam Allowance: </b>Sets the width of the seam allowances from 0 to 1.25 inches (3 cm).</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div><b>Hats</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Circumference: </b>Sets the circumference of the hat. Measure the circumference of the head around the forehead to determine this setting.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Depth: </b>Sets the depth of the hat brims for the sun hat, baseball hat, visor, and newsboy cap.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Height: </b>Sets the height of the hat band for the sun hat, beret, baseball hat, visor, ear warmers, and newsboy cap.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Seam Allowance: </b>Sets the width of the seam allowances from 0 to 1.25 inches (3 cm).</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div><b>Pockets</b></div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Height: </b>height of the pocket measured from top to bottom.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><b>Width: </b>width of the pocket measured from side to side.</li>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><div><span class=" & Chr(34) & "textbold txt-dkred" & Chr(34) & ">" & "NOTE: " & "</span>" & "The flap is drawn to the finished width of the pocket and 1/3 the finished height of the pocket.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><div><span class=" & Chr(34) & "textbold txt-dkred" & Chr(34) & ">" & "NOTE: " & "</span>" & "Some accessories are drawn with pockets shaped to fit the bag. The dimensions of those pockets cannot be changed.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

            ' Any topic name not listed above lands here. Clearing sImageName means no screenshot
            ' is added under the message.
            Case Else
                sImageName = ""
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Please select a help item from the list.</div>" & vbCrLf

        End Select

        ' Places the one image still pending when the Select ends, under whatever caption is
        ' current. Cases with several screenshots place all but the last inline and leave the last
        ' in sImageName for this call. Those cases therefore keep their final image assignment
        ' after all the text. Case Else clears sImageName, so the fallback message gets no image.
        If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)
    End Sub

    ''' <summary>
    ''' Writes one yardage layout topic into the buffer, with the same ByRef rule as GetHelpItem:
    ''' the argument must be the module field. Unlike GetHelpItem and GetPrintHelpItem, every image
    ''' here is placed inside its own Case. Nothing is placed after the Select, so any screenshot
    ''' meant for the page needs its own call in its Case. A topic name that matches no Case
    ''' produces only the heading, with no message and no image.
    ''' </summary>
    Friend Sub GetYCHelpItem(sHelpItem As String, ByRef sBodyText As String)
        ' Stored in the module field rather than a local. Only this routine reads it.
        sImagePath = gsSystemPath & "\Help\Images\YCHelp\"
        ' Cleared for the same reason as in GetHelpItem: otherwise an image or caption left by an
        ' earlier topic would carry over.
        sImageName = ""
        sCaption = ""

        ' A blank spacer div on each side of the heading separates it from the page header and
        ' from the topic text. GetPrintHelpItem writes the same three lines.
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        ' The heading here is a styled span rather than the h1 that GetHelpItem uses. The topic
        ' name is again inserted without HTML encoding.
        sBodyText += "<div><span class=" & Chr(34) & "txt-lg txt-dkblue" & Chr(34) & "><strong>" & sHelpItem & "</strong></span></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf


        ' There is no Case Else, so a name outside this list adds nothing after the heading and
        ' its two spacers.
        Select Case sHelpItem
            Case "Yardage Calculator"
                ' The lead paragraph ends with "To calculate yardage:", and the list below
                ' supplies the steps. This list has no list-body class, unlike most lists in the
                ' general topics.
                sBodyText += "<div>You can calculate the yardage needed for any style in the Yardage Calculator. The Yardage Calculator can create cutting guides and determine yardage requirements for any width of fabric. To calculate yardage:</div>" & vbCrLf
                sBodyText += "<ul>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Create and save your desired style on the garment style screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Choose Yardage Calculator immediately after saving your style to go to the Yardage Calculator and open the style just saved. </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">You can calculate the yardage needed for any style in the Yardage Calculator. The Yardage Calculator can create cutting guides and determine fabric yardage requirements.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">You can also choose Yardage Calculator from the Home screen to open existing layouts. </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">See Program Help in the Yardage Calculator for details on how to create layouts. </li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                ' sImagePath was set at the start of this call, so every yardage screenshot
                ' resolves under the YCHelp folder beneath gsSystemPath.
                sImageName = sImagePath & "YCScreen.png"
                sCaption = "Yardage Calculator"
                ' This check is always true, because the name was just built by concatenation.
                ' Whether anything appears is decided by the File.Exists test inside
                ' PlaceHelpImageBelow.
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)



            Case "Create Layout"
                ' Create Layout places three screenshots in sequence. The last, YCScreen.png, is
                ' the file the Yardage Calculator topic shows, under the same caption.
                sBodyText += "<div>To create a new yardage layout, follow the steps below.</div>" & vbCrLf
                sBodyText += "<ul>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Create your desired style on the garment style screen and press Next on the toolbar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press Yardage on the Finish Patterns screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The currently selected style will open including any sleeves, pockets, collars, cuffs, facings, etc. that are needed to complete the style.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The patterns will already be grouped and ready to lay.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The patterns will rotate 90 degrees upon opening.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press Setup on the Yardage Calculator toolbar or the Setup drop down menu.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select the fabric details and press Apply.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Drag the patterns inside the fabric rectangle and arrange as desired using the placement tools.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press Calculate on the toolbar to determine the yardage requirements.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                sImageName = sImagePath & "YCFinishPatterns.png"
                sCaption = "Style Opened from Finish Patterns Screen"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                ' The caption is reassigned before each inline call, so each screenshot gets its
                ' own label even when the text repeats.
                sImageName = sImagePath & "YCSetupMenu.png"
                sCaption = "Yardage Calculator"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCScreen.png"
                sCaption = "Yardage Calculator"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)


            Case "Construction Points"
                ' The screenshot is assigned before the text, but its placing call comes at the
                ' end of this Case, so the image still follows the text. sCaption is still empty,
                ' so the image has no caption.
                sImageName = sImagePath & "cp1.png"
                ' Chr(34) on each side of x puts visible quote marks around the letter in the
                ' rendered sentence.
                sBodyText += "<div>Construction points appear as a tiny " & Chr(34) & "x" & Chr(34) & " on each object and do not print.</div>" & vbCrLf
                sBodyText += "<ul>" & vbCrLf
                sBodyText += "<li>The display of the Construction Points can be turned off and on under the Utilities menu.</li>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

            Case "Layout Setup"
                ' Layout Setup has one step list followed by one captioned screenshot.
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Choose Layout Setup from the Setup menu or top toolbar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Enter the fabric width in either decimal inches or centimeters.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Change the goal length, if desired.  A goal length greater than 0 must be entered.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The goal length can be used to indicate fabric yardage available if you want to determine if a particular style can be laid on yardage that you already have.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Enter the top and bottom selvage widths, if desired.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select the type of spread - flat or folded. Flat goods are laid without being folded.  The selvage will be visible on both sides of the fabric width.  Folded  goods are folded lengthwise down the center.  The selvages are seen only on one side of the fabric width.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Once satisfied with the layout setup, press the Apply button.   A rectangle will be drawn to the specified length and width.  A RED line on the right side of the fabric rectangle will indicate the current length.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">You can change the fabric width and spread type after laying the patterns to determine which fabric width is more suitable.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                sImageName = sImagePath & "YCSetup.png"
                sCaption = "Layout Setup"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)


            Case "Placement Tools"
                sBodyText += "<ul>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select one or more patterns and move them to the fabric rectangle.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To select a single pattern, click on the piece with the left mouse button.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The pattern will change to the color red to indicate that it is selected.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To select all patterns, press the Select All button.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The Flip Horizontal, Flip Vertical, and Rotate buttons can be used to arrange pattern pieces inside the fabric rectangle.  The Flip Horizontal and Flip Vertical buttons place the piece right side up or up side down around a horizontal or vertical axis.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The Rotate button rotates the piece 45 degrees at a time.  This allows pattern pieces to be placed on the bias, if desired.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The Copy button will make one copy of the selected pattern piece and offset it slightly from the original.  You can move, flip, and rotate any copy.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To delete a pattern piece, click on the pattern piece to select it and press the Delete key.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Use Zoom All to view the entire layout and Zoom Window to magnify a portion of the layout.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                ' The tools screenshot comes before the layout screenshot. Each caption is set
                ' just before its own call.
                sImageName = sImagePath & "YCTools.png"
                sCaption = "Placement Tools"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCLayout1.png"
                sCaption = "Move and Place Patterns"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)


            Case "Calculate Yardage"
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To calculate the current layout length, press the Calculate button on the toolbar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The RED line on the right side of the fabric rectangle will move to reflect the position of the right most pattern piece in the layout.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The current length will be displayed in both inches and centimeters and yards and meters on the status bar at the top of the screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To increase the length of the layout, place additional patterns to the RIGHT of the RED line.  Press Calculate again to move the RED line to the right of the right most patterns.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                ' The calculate screenshot comes before the status bar screenshot, in the same
                ' order as the list items that describe them.
                sImageName = sImagePath & "YCCalc.png"
                sCaption = "Calculate Yardage"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCStatusBar.png"
                sCaption = "Yardage Calculator Status Bar"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)


            Case "Print Layout"
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To print the layout, choose the Print command from the menu.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The current length and width will be printed below the fabric rectangle, if selected, and the print screen will appear.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Print the layout in full, half, quarter scale, or fit to paper as desired.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">See the Help section on Printing for detailed information about the Print screen features.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                ' sCaption is still empty from the reset at the top, so this screenshot has no
                ' caption.
                sImageName = sImagePath & "YCPrintScreen.png"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)


            Case "Save Layout"
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To save the layout, choose the Save command from the File menu.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The current length and width will be printed below the fabric rectangle.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The layout will be saved in the Layouts folder.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                sImageName = sImagePath & "YCSavedLayout.png"
                sCaption = "Saved Layout"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCLayoutsFolder.png"
                sCaption = "Layouts Folder"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)


            Case "Open Layout"
                sBodyText += "<div>You can open and edit or reprint existing layouts.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>To open an existing layout choose Yardage Calculator from the Home screen</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Choose Open from the top toolbar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select the desired layout from the list and press Open.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">If you wish to edit the saved layout, answer YES to deleting the existing fabric rectangle and layout text.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">If you wish to reprint the saved layout, answer NO to deleting the existing fabric rectangle and layout text.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                ' This HomeScreen.png lies in the YCHelp folder. It is a different file from the
                ' home screen shot the general topics load from the Index folder, even though the
                ' name matches.
                sImageName = sImagePath & "HomeScreen.png"
                sCaption = "Yardage Calculator on the Home Screen"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)


                sImageName = sImagePath & "YCOpenLayout.png"
                sCaption = "Open Saved Layout"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                ' sCaption already holds this text from the previous placement. Reassigning it
                ' keeps this screenshot's label correct if the earlier placement is removed or
                ' moved.
                sImageName = sImagePath & "YCOpenLayout2.png"
                sCaption = "Open Saved Layout"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)


            Case "Reprint Layout"
                ' Reprint Layout has one paragraph, then two screenshots without captions.
                sBodyText += "<div>To reprint a yardage layout, click on Yardage on the Home screen and then choose Reprint on the Yardage Calculator File menu.  The Reprint Layout screen will appear.  Select the desired file to reprint and press the Print button.</div>" & vbCrLf
                sImageName = sImagePath & "YCReprintFileMenu.png"
                ' Placed without the emptiness check. The helper's File.Exists test still skips a
                ' missing file, and the caption is still empty, so no caption appears.
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCReprint.png"
                ' sCaption has not been set in this Case, so this screenshot also appears without
                ' a caption.
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

        End Select
    End Sub

    ''' <summary>
    ''' Appends the style descriptions for the general "Item Descriptions" topic in three sections,
    ''' Clothing, Accessories and Hats, each an h2 heading and a list. It writes only through its
    ''' parameter and places no images, so unlike GetHelpItem it produces the same text whichever
    ''' string it is given. Being Private, it is reached only from GetHelpItem.
    ''' </summary>
    Private Sub GetItemDescriptions(ByRef sBodyText As String)
        sBodyText += "<h2>Clothing</h2>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        ' Each entry puts the style name in a textLabel span, followed by the description as plain
        ' text. The doubled space inside the span tag is ignored by HTML parsers.
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">T-shirt: </span>" & "the t-shirt is designed for stretch knits with a ribbed collar, front legs, and lower band.  Settings include finished length, collar/cuff width, and leg length.  The collar/cuff width also sets the finished width for the lower band.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Hoodie: </span>" & "the hoodie is designed for stretch knits with a hood, front legs, and lower band. Settings include finished length, collar/cuff width, and leg length.  The collar/cuff width also sets the finished width for the lower band.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Shirt: </span>" & "the shirt is designed for woven fabrics but stable stretch knits can also be used.  The shirt included a flat collar and front legs.  For ease of use, the shirt closes along your pets back.  Buttons, Velcro, or snaps can be used for closures.  Settings include finished length, collar/cuff width, and leg length.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Vest: </span>" & "the vest is designed for woven fabrics or stable knits. Leather, vinyl, and ultra suede can also be used.  The vest has been designed in two sections for color blocking, if desired.  The front neck strap and tummy band secures the vest to your pet.  Settings include finished length.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Sweater: </span>" & "the sweater is designed for stretch knits with a ribbed collar, front legs, and lower band.  Settings include finished length, collar/cuff width, and leg length.  The collar/cuff width also sets the finished width for the lower band.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Cycle Jacket: </span>" & "the cycle jacket is designed for woven fabrics, leather, faux leather, suede, vinyl, and ultra suede.  The cycle jacket consists of the jacket body, flat collar, front legs, and lower band.  A separating zipper closes the jacket along your pets back.  Settings include finished length, collar/cuff width, and leg length.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Dress: </span>" & "the dress is designed for woven fabrics or stable knits.  The dress consists of a bodice, gathered skirt, flat collar, and front legs.  The bodice and skirt can be cut from different fabrics to create a variety of looks.  For ease of use, the dress closes along your pets back.  Buttons, Velcro, or snaps can be used for closures.  Settings include finished length, collar/cuff width, and leg length.  The finished length is measured from the neckline of the bodice to the hemline of the skirt.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Sundress: </span>" & "the sundress is designed for woven fabrics or stable knits.  The sundress consists of a bodice, gathered skirt, and chest straps.  The chest straps crisscross over the front of your pet.  For ease of use, the sundress closes along your pets back.  Buttons, Velcro, or snaps can be used for closures.  Settings include finished length.  The finished length is measured from the top of the bodice to the hemline of the skirt.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Sailor Dress: </span>" & "the sailor dress is designed for woven fabrics or stable knits.  The sailor dress consists of a bodice, pleated skirt, sailor collar, and front legs.  For ease of use, the sailor dress closes along your pets back.  Buttons, Velcro, or snaps can be used for closures.  Settings include finished length, collar/cuff width, and leg length.  The finished length is measured from the neckline of the bodice to the hemline of the skirt.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Party Dress: </span>" & "the party dress is designed for woven fabrics.  The party dress consists of bodice that closes in front, an overskirt, and underskirt, and a tummy band.  The overskirt and underskirt are gathered to the bodice and can be cut from tulle, net, or other sheer fabrics.  The tummy band secures the party dress to your pet between its’ legs and can be closed with buttons, Velcro, or snaps.  Settings include finished length.  The finished length is measured from the top of the bodice at the neckline to the hemline of the skirt.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Evening Gown: </span>" & "the evening gown is designed for woven fabrics and consists of a strapless bodice and long flared skirt.  For ease of use, the evening gown closes along your pets back.  Buttons, Velcro, or snaps can be used for closures.  Settings include finished length.  The finished length is measured from the top of the bodice to the hemline of the skirt.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Gathered Skirt: </span>" & "the gathered skirt is designed for woven fabrics and consists of a gathered shaped skirt and tummy band.  The tummy band secures the skirt to your pet and can be closed with buttons, Velcro, or snaps.  Settings include finished length.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Pleated Skirt: </span>" & "the pleated skirt is designed for woven fabrics and consists of a skirt with six pleats and tummy band.  The tummy band secures the skirt to your pet and can be closed with buttons, Velcro, or snaps.  Settings include finished length.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Pants: </span>" & "the pants are designed for woven fabrics or stable stretch knits.  The pants have been cut with hind area of the abdomen open for tinkle access.  The tummy band secures the pants to your pet and can be closed with buttons, Velcro, or snaps.  Settings include finished leg length.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Pajamas: </span>" & "the pajamas are designed for stretch knits with a ribbed collar and front legs.  The pajamas have been cut with hind area of the abdomen open for tinkle access.  The tummy band secures the pajamas to your pet and can be closed with buttons, Velcro, or snaps.  Settings include finished leg length.  The body length measurement determines the finished length of the pajamas.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Union Suit: </span>" & "the union suit is designed for stretch knits.  The union suit has a shaped front neckline that closes along your pets chest, cut on legs, and a ribbed neck band.  The union suit has been cut with hind area of the abdomen open for tinkle access.  The tummy band secures the union suit to your pet and can be closed with buttons, Velcro, or snaps.  Settings include finished leg length.  The body length measurement determines the finished length of the pajamas.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Raincoat: </span>" & "the raincoat is designed for woven water resistant fabrics.  The raincoat consists of a body that covers your pet, a separate front neck strap, hood, and tummy band.  The neck strap and tummy band secure the raincoat to your pet and can be closed with buttons, Velcro, or snaps.   The body length measurement determines the finished length of the raincoat.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Winter Coat: </span>" & "the winter coat is designed for woven fabrics, stable knits, and polar fleece.  The winter coat is designed to completely cover your pet and has a long neck gaiter with a drawstring closure.  The tummy band secures the winter coat to your pet and can be closed with buttons, Velcro, or snaps.  The body length measurement determines the finished length of the winter coat.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Evening Coat: </span>" & "the evening coat is designed for woven fabrics or stable knits.  The evening coat has a long ruffled edge and stand up collar.  The front neck strap and evening coat body can be cut from different fabrics for a variety of looks.  Bows, laces, and trims can also be added.  The front neck strap and tummy band secure the evening coat to your pet and can be closed with buttons, Velcro, or snaps.  The body length measurements determines the finished length of the evening coat.  Settings include the collar/cuff width.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Cape: </span>" & "the cape is designed for woven fabrics or stable knits.  The cape is a half circle design with a sewn on neck band and tie.  Settings include finished length and collar/cuff width.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Layered Cape: </span>" & "the layered cape has three concentric circles attached at the neck edge and a stand up collar.  A neck band is top stitched to the neck edge with ties for a bow at the center front.  Sheer fabrics can be used on one or more layers. Settings include length, width, and circumference.  The circumference should be set to 1 to 2 inches (2.5 to 5 cm) larger than the desired neck circumference.  The width setting controls the width of the collar. </li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Tuxedo: </span>" & "the tuxedo is designed for woven fabrics or stable knits.  The tuxedo consists of a shirt panel, tuxedo jacket with tails, front legs with french cuffs, flat collar, and bow tie.  The shirt panel can be cut from white fabric and the jacket from black fabric.    For ease of use, the tuxedo closes along your pets back.  Buttons, Velcro, or snaps can be used for closures. Settings include finished front leg length and collar/cuff width.  The body length measurements determines the finished length of the tuxedo.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Bow Tie: </span>" & "the bow tie has a tied bow and adjustable neck strap.  Width sets the finished width of the bow tie at center front.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Ruffled Collar: </span>" & "the ruffle tie is a loose ruffled collar with tie ends worn to one side of the neck.  Lightweight and sheer fabrics are recommended.  Settings include circumference and width.  The circumference setting designates the neck circumference and should be set 2 to 3 inches (5 to 7.5 cm) larger than the circumference at the base of the neck for comfort.  The width sets the width of the ruffle.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Jester Collar: </span>" & "the pointed tie is a loose ruffled pointed collar with tie ends worn to the side.  Lightweight and sheer fabrics are recommended.  Settings include circumference and width.  The  circumference setting designates the neck circumference and should be set 2 to 3 inches (5 to 7.5 cm) larger than the circumference at the base of the neck for comfort.  The width sets the width of the points.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Paw Protectors: </span>" & "the paw protectors are designed for heavy wovens, water resistant fabrics, leather, or vinyl.  Front and back leg protectors have been included.  Velcro wraps around the leg to secure the paw protectors.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        ' The Accessories section uses the same h2-and-list layout as Clothing.
        sBodyText += "<h2>Accessories</h2>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Open Tote: </span>" & "the open tote is designed for woven or quilted fabrics.  Front and back pockets and a top closure are included.  A shoulder strap and inside safety strap can be added, if desired.  Settings include finished width, height, and depth.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Peek-a-Boo Tote: </span>" & "the peek-a-boo tote is designed for woven or quilted fabrics.  The tote has shaped sides and front and back pockets and a zippered top.  A shoulder strap and inside saftey strap can be added, if desired.  Settings include finished width, height, and depth.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Travel Bed: </span>" & "the travel bed is designed for software fabrics including quilted fabrics and polar fleece.  Front and back pockets are included.  Settings include finished width and height.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Travel Carrier: </span>" & "the travel carrier is designed for rugged outdoor fabrics and mesh.  The carrier has mesh sides, a top zippered opening, and carrying straps.  A shoulder strap, pockets, and side zippers can be added, if desired.  Settings include finished width, height, and depth.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Bicycle Carrier: </span>" & "the bicycle carrier is designed for rugged outdoor fabrics.  The carrier has straps designed to secure it to the front of a bicycle.  Pockets and an inside safety strap can be added, if desired.  Settings include finished width, height, and depth.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Hands-free Carrier: </span>" & "the hands-free carrier is designed for rugged outdoor fabrics.  The carrier includes a front pouch with a drawstring and safety strap.  Webbing and squeeze buckles allow the carrier to be adjusted to fit you.  Settings include finished width, height, and depth.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Backpack: </span>" & "the back pack is designed for rugged outdoor fabrics.  Two backpacks are sewn and secured together with webbing.  Safety straps fit around and over your pet.  Settings include finished width, height, and depth.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Treat/Toy Bag: </span>" & "the treat/toy bag is designed for woven fabrics and has a drawstring casing.  Settings included height and diameter.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Placemats: </span>" & "the placemats are designed for water resistant fabrics including vinyl.  The edges can be bound, if desired.  Settings include finished length and width.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">House: </span>" & "the house is designed for quilted fabrics.   Bedding and bottom padding can be added, as desired.  Settings include finished width, height, and depth.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Soft Bed: </span>" & "the sofa bed is designed for soft, quilted fabrics or polar fleece.  Settings include finished width, height, and diameter.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Harness: </span>" & "the harness is designed for sturdy woven fabrics.  Water resistant fabrics can be used.  The harness consists of a main body that fits partially around the neck and chest.  Webbing or self made adjustable straps secure the harness around the neck and chest.  The harness can be padded, if desired.  A separate handle is attached on top.  D-rings can be used to attach a leash.  An optional zippered pocket can be sewn to the bottom edge of the harness.  Settings include finished length, width, and circumference.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

        ' Hats is the last section. Once its list closes, nothing more is appended.
        sBodyText += "<h2>Hats</h2>" & vbCrLf
        sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Sun Hat: </span>" & "the sun hat is designed for woven fabrics.  Settings include around head, brim depth, and band height.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Beret: </span>" & "the beret is designed for woven fabrics, felt, or polar fleece.  Settings include around head and band height.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Baseball Hat: </span>" & "the baseball hat is designed for woven fabrics.  Settings include around head, brim depth, and band height.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Newsboy Cap: </span>" & "the newsboy cap is designed for woven fabrics or polar fleece.  Settings include around head, brim depth, and band height.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Ski Hat: </span>" & "the ski hat is designed for knits or polar fleece.  Settings include around head.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Fedora: </span>" & "the fedora is designed for woven fabrics, polar fleece, leather, or ultra suede.   Settings include around head, brim depth, and band height.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Darted Beret: </span>" & "the darted beret is a soft, close fitting hat with decorative darts on one side of the crown.  Settings include head circumference and height.  The height settings controls the height of the hat band.</li>" & vbCrLf
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Sailor Cap: </span>" & "the sailor cap has six wedge shaped crown sections with a decorative button sewn in the center and a bias cut hat brim.  Settings include circumference, height, and depth.  The height setting controls the height of the crown sections and the depth setting controls the depth of the hat brim.</li>" & vbCrLf
        ' The Chefs Hat entry writes the label and description as one literal instead of two
        ' joined strings. The markup has the same shape as the other entries.
        sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><span  class=" & Chr(34) & "textLabel" & Chr(34) & ">Chefs Hat: </span> the chefs hat has a circle top gathered to a head band.  Circumference sets the circumference of the hat as measured around the head.  Width sets the width of the hat band.</li>" & vbCrLf
        sBodyText += "</ul>" & vbCrLf

    End Sub

    ''' <summary>
    ''' Writes one printing topic into the buffer, with the same ByRef rule as GetHelpItem. Cases
    ''' that show several screenshots place the earlier ones inline and leave the last image and
    ''' caption pending for the call after the Select. Several Case lines list alternative names for
    ''' one topic. A topic name that matches nothing produces only the heading, because sImageName
    ''' was cleared at the start.
    ''' </summary>
    Friend Sub GetPrintHelpItem(sHelpItem As String, ByRef sBodyText As String)
        ' This local shadows the module field sImagePath, so the yardage folder stored there is
        ' left unchanged by the printing topics.
        Dim sImagePath As String = gsSystemPath & "\Help\Images\PrintHelp\"
        ' Cleared so that a name with no matching Case, or a Case that sets no image, leaves
        ' nothing for the placing call at the end.
        sImageName = ""
        ' Cleared so that a topic that sets no caption does not show a label left over from an
        ' earlier page.
        sCaption = ""

        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div><span class=" & Chr(34) & "txt-lg txt-dkblue" & Chr(34) & "><strong>" & sHelpItem & "</strong></span></div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf

        ' Alternative names for one topic are listed together on a single Case line. Each variant
        ' must be listed exactly as callers pass it.
        Select Case sHelpItem
            Case "Printing Patterns", "Print Screen", "Print Patterns", "Print"
                ' This topic wraps its list in its own div, so the list is closed inside one block
                ' before any screenshot rows.
                sBodyText += "<div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The Print screen displays all patterns in a grid drawn to the selected paper size and paper orientation. </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The Print Screen provides several tools for arranging your patterns to print as efficiently as possible.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Review the Print Screen topics for details on the Print Screen tools.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "</div>" & vbCrLf

                ' The colon joins two statements on one line: the pending image and its caption,
                ' placed by the call after the Select.
                sImageName = sImagePath & "PrintScreen.png" : sCaption = "Print Screen"

            ' The guide sheet steps are followed by one captioned screenshot, left pending for the
            ' final call.
            Case "Print Guide Sheet"
                sBodyText += "<div>Your guide sheet can be viewed and printed from the main Print screen.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>To print from the Print screen:</div>" & vbCrLf
                sBodyText += "<ul>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To view and print your guide sheet, create your style and choose Print on the top toolbar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Click on the Guide Sheet tab on the Print screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press the Print Guide Sheet button on the Print Style toolbar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The Print Preview screen will appear.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Make any desired paper and print settings and press the Print button.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Your guide sheet can be printed without the images to save paper, if desired.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                sImageName = sImagePath & "PrintGuideSheet.png"
                sCaption = "Print Guide Sheet on Print Screen"

            Case "Reprint Patterns"
                ' The explanation and a NOTE about printer changes come before the step list, so
                ' the warning is read first.
                sBodyText += "<div>The Print screen will automatically save the layout of your patterns as seen on the Print screen each time you close the Print screen.  Reprint Patterns allows you to recall a style that has been previously printed and reprint it.  You can choose to print one or all patterns. </div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred textBold" & Chr(34) & ">" & "NOTE:  " & "</span> " & "If settings for the printer you originally selected have changed since saving the selected print layout OR you have a different printer, the printer layout CANNOT reopen exactly the same as it was saved.</div>" & vbCrLf
                sBodyText += "<ul>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To reprint patterns, choose Reprint on the Home screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">A list of saved print layouts will appear.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select the desired layout from the list box to view it.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press the <b>Reprint Patterns</b> button on the toolbar and the Print screen will open.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To delete the selected layout, press the Delete Print Layout button on the Print screen toolbar.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                sImageName = sImagePath & "ReprintScreen.png"
                sCaption = "Reprint Screen"

            Case "Print Summary", "Print Summaries"
                ' "Print Summary" and "Print Summaries" share this body. "Print Summary" is also a
                ' general topic, and gsHelpModule decides which version a page shows.
                sBodyText += "<div>Your summary can be printed from the Print screen or saved and opened and printed in Word.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span> To save your Style Summary as a DOCX or RTF document that can be edited in Word, choose Save on the toolbar and follow the instructions found under Save Style.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>To print from the Print screen:</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                ' The word Print in the first step is wrapped in its own span inside strong text,
                ' set apart from the rest of the sentence.
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To view and print your summary, create your style and choose <span class=" & Chr(34) & "txt-med txt-dkgray" & Chr(34) & "><strong>" & "Print" & "</strong></span> on the top toolbar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Click on the Summary tab on the Print screen.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Press the Print Summary button on the Print Style screen toolbar.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">The Print Preview screen will appear.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Make any desired paper and print settings and press the Print button.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                sImageName = sImagePath & "PrintSummary.png"
                sCaption = "Print Summary on Print Screen"

            Case "All to Black"
                ' The note text is held in a local scoped to this Case and wrapped in one div.
                Dim s As String = "If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings."
                sBodyText += "<div>" & s & "</div>" & vbCrLf

                sImageName = sImagePath & "PrintAlltoBlack.png"
                sCaption = "Print All to Black"

            Case "Assembling the Patterns", "Assembling Patterns"
                ' The lead sentence is followed by two spacer divs and a note, then the assembly
                ' list.
                sBodyText += "<div>Follow the steps below to assemble your printed patterns.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span>We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Patterns will print with 1/4 pie-shaped or L-shaped registration marks in each corner. </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Each page will be numbered with a row and column according to the number of pages needed to create the patterns.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">If Pie Marks are selected, overlap each page matching the pie wedges by butting the pie wedges together to form a circle. </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">If L Marks are selected, overlap each page matching the L-shaped markings to form a cross.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><strong>The pages MUST overlap.  The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong></li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">To reduce the number of pages to assemble, try legal size or banner paper. You can create inexpensive banner paper from dot-matrix style paper by tearing the holes off the sides.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf

                ' The first two screenshots are placed inline. The third, with its caption, is
                ' left pending for the call after the Select.
                sImageName = sImagePath & "PrintMarks.png" : sCaption = "Print Marks"
                ' The print marks screenshot is placed immediately under its caption, before the
                ' numbering screenshot is assigned.
                If sImageName <> "" Then If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrinterNumbers.png" : sCaption = "Row and Column and Page Numbering"
                If sImageName <> "" Then If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PageLayout.png" : sCaption = "Page Layout"

            Case "Custom Paper Sizes"
                ' The paper size screenshot is placed inline, and the article screenshot is left
                ' pending with its caption.
                sBodyText += "<div>If your printer has tractor feed or banner capabilities, you may be able to set custom paper sizes for your printer driver using the Server Properties for printers and faxes.  See the Custom Paper Sizes article on the Help screen Articles tab.</div>" & vbCrLf

                sImageName = sImagePath & "CustomPaper.png"
                sCaption = "Custom Paper Sizes"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "CustomPaperArticle.png"
                sCaption = "Custom Paper Sizes Article"
            Case "Default Print Settings"
                ' The four defaults are listed, followed by a paragraph on suppressing marks. The
                ' settings screenshot is left pending for the final call.
                sBodyText += "<div>The following settings can be set as defaults on the System Tools Settings screen.</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Line Width</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">All to Black</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Registration Mark Style</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Suppress Print Marks and Numbering</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Suppress Print Marks and Numbering turns off the printing of the registration marks and the row and column numbers at the bottom of the page.  This is useful if you are printing to a plotter or large format printer.</div>" & vbCrLf
                sBodyText += "</td>" & vbCrLf
                sBodyText += "</tr>" & vbCrLf

                sImageName = sImagePath & "PrintSettings.png"
                sCaption = "Default Print Settings"

            Case "Flip Patterns"
                ' Each image and its caption are set on one line, so each pair stays together.
                sBodyText += "<div>When Select Page is highlighted and a pattern is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.</div>" & vbCrLf

                ' The "before" image is placed here and the "after" image is left pending, so the
                ' two appear in that order.
                sImageName = sImagePath & "PrintFlipBefore.png" : sCaption = "Before Flip"
                If sImageName <> "" Then If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintFlipAfter.png" : sCaption = "After Flip"

            Case "Line Width"
                sBodyText += "<div>Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.</div>" & vbCrLf

                ' Both line width screenshots carry the same caption. The normal one is placed
                ' inline and the bold one after the Select.
                sImageName = sImagePath & "PrintLineWidthNormal.png"
                sCaption = "Print Line Width"
                If sImageName <> "" Then If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintLineWidthBold.png"
                sCaption = "Print Line Width"

            Case "Middle Mouse Button"
                sBodyText += "<div>If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.</div>" & vbCrLf

                ' No caption is set here, so this screenshot appears without one, relying on the
                ' reset at the top of the routine.
                sImageName = sImagePath & "MiddleMouse.png"

            Case "Print Numbering", "Page Numbering"
                ' Print Numbering and Page Numbering share a body: a sentence, a list, then four
                ' notes, each note after a spacer div.
                sBodyText += "<div>Each page will be numbered with a row and column according to the number of pages needed to create the patterns.</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Arrange the pages in the order of the row and column numbers.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Overlap each page to match the registration marks in each corner.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><strong>The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong></li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span>We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span> Set toggle for on/off the page numbers and registration marks on the System Settings screen.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span>Set a program alert on the System Settings screen to tell you when page numbering and registration marks have been turned off.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span> Registration Marks/Page Numbers can be toggled on and off on the Pattern Design and Marker Layout File menus.</div>" & vbCrLf

                ' Four screenshots are placed inline and the fifth is left pending, keeping them
                ' in the order listed.
                sImageName = sImagePath & "PrinterNumbers.png" : sCaption = "Row and Column and Page Numbering"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PageLayout.png" : sCaption = "Page Layout"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "SystemSettings.png" : sCaption = "Page Numbering on System Settings"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintMarksAlert.png" : sCaption = "Registration Marks Alert"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintMarksToggle.png" : sCaption = "Registration Marks on File Menu"

            Case "PDF Files", "Print to PDF", "PDF Patterns"
                ' Three names share this body: two paragraphs, a note, and a pointer to an
                ' article.
                sBodyText += "<div>PDF files are most typically opened by Adobe Reader or programs such as Word.  Pattern files can be saved to the PDF file format.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>Patterns can be PRINTED to a PDF file.  Style summaries can be saved to PDF.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span>We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div>If you are unfamiliar with printing to PDF, see the article Printing to PDF on the Articles tab on the Help screen. </div>" & vbCrLf


                ' The PDF document screenshot and the driver screenshot are placed inline. The
                ' article screenshot is left pending as the third.
                sImageName = sImagePath & "PDFFile.png" : sCaption = "PDF Document"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintPDFDriver.png" : sCaption = "PDF Printer Driver"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintPDFArticle.png" : sCaption = "Printing to PDF Article"

            Case "Pop Up Menu"
                ' One sentence and one captioned screenshot, left pending for the final call.
                sBodyText += "<div>Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.</div>" & vbCrLf

                sImageName = sImagePath & "PrintPopUp.png" : sCaption = "Right Mouse Button Pop Up Menu"

            Case "Printer Setup"
                ' The printer setup text is a list and four notes. Four screenshots follow, three
                ' inline and the button screenshot left pending.
                sBodyText += "<div>When you first press Print to print the patterns, the properties screen for your current printer driver will appear.</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select the printer name, paper size, paper orientation, and all other printer settings.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Once on the print screen, you can return to the Printer Properties screen by pressing the Print Setup button.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Select a PDF driver on the Print Properties screen to create a PDF file of the patterns.</li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span> If you are installing the printer or plotter driver for the first time, it is helpful to print the test page during the driver installation process.  If your printer or plotter does not work in Windows, it will not work in this programs.  Printer functions are solely determined by your printer’s device driver.  For example, if your driver does not have a Custom Paper Size option, we cannot provide one.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span> Be certain your printer name can be selected in the first drop down box in the Print Setup screen.  If not, you will need to install the proper driver through the Windows/Add Printer icon.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span> The Print Setup screens for your printer driver may look different than those pictured here.  Print Setup screens and properties will vary with your version of Windows. Your printer manual and manufacturer can guide you further.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span>We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.  If you are unfamiliar with printing to PDF, review the article on the Articles tab on the Home screen.</div>" & vbCrLf

                sImageName = sImagePath & "PrintSetupScreen.png" : sCaption = "Printer Properties Screen"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintSetupLegal.png" : sCaption = "Printer Properties"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintPDFDriver.png" : sCaption = "PDF Printer Driver Selection"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintSetupButton.png" : sCaption = "Print Setup Button on Print Screen"

            Case "Registration Marks", "Print Registration Marks"
                ' The body is a lead sentence, a list about the two mark styles, and five notes,
                ' each note after a spacer div.
                sBodyText += "<div>Registration marks are placed on all four corners of each page to provide a method for accurately taping the pages together.</div>" & vbCrLf
                sBodyText += "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">Patterns will print with 1/4 pie-shaped or L-shaped registration marks in each corner. </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">If Pie Marks are selected, overlap each page matching the pie wedges by butting the pie wedges together to form a circle. </li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & ">If L Marks are selected, overlap each page matching the L-shaped markings to form a cross.</li>" & vbCrLf
                sBodyText += "<li class=" & Chr(34) & "blue-arrow" & Chr(34) & "><strong>The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong></li>" & vbCrLf
                sBodyText += "</ul>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span>We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span> Select the default registration mark style on the System Settings screen.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span> Set toggle for on/off the page numbering and registration marks on the System Settings screen.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span>Set a program alert on the System Settings screen to tell you when page number and registration marks have been turned off.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span> Registration Marks/Page Numbers can be toggled on and off on the Pattern Design and Marker Layout File menus.</div>" & vbCrLf

                ' Five screenshots are placed inline; the file menu toggle image is left pending
                ' for the trailing call.
                sImageName = sImagePath & "PrintMarks.png" : sCaption = "Registration Marks"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintPieMarks.png" : sCaption = "Pie Registration Marks"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintLMarks.png" : sCaption = "L-Shaped Registration Marks"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "SystemSettings.png" : sCaption = "Registration Marks on System Settings"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintMarksAlert.png" : sCaption = "Registration Marks Alert"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintMarksToggle.png" : sCaption = "Registration Marks on File Menu"

            Case "Rotate Patterns"
                ' The before screenshot is placed inline and the after screenshot is left pending,
                ' so they appear in that order.
                sBodyText += "<div>When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.</div>" & vbCrLf

                sImageName = sImagePath & "PrintRotateBefore.png" : sCaption = "Rotate Patterns Before"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "PrintRotateAfter.png" : sCaption = "Rotate Patterns After"

            Case "Scale Patterns"
                ' Same before-and-after arrangement as Rotate Patterns: the full scale screenshot
                ' inline, the fit-to-paper screenshot pending.
                sBodyText += "<div>Set the drawing scale to full, half, quarter scale, or fit to paper from the drop down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.</div>" & vbCrLf

                sImageName = sImagePath & "PrintScaleBefore.png" : sCaption = "Print Scale Full Scale"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "PrintScaleAfter.png" : sCaption = "Print Scale Fit to Paper"

            Case "Select Patterns"
                ' One paragraph and one captioned screenshot, left pending for the final call.
                sBodyText += "<div>Click on a pattern to select it.  It will turn red when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.</div>" & vbCrLf

                sImageName = sImagePath & "PrintSelectPatterns.png" : sCaption = "Select Patterns"

            Case "Select Pages"
                ' One paragraph and one captioned screenshot. The Update Preview topic shows the
                ' same file as its last image.
                sBodyText += "<div>In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  To deselect a page, click on it a second time and the page will change back to white.</div>" & vbCrLf

                sImageName = sImagePath & "PrintSelectPages.png" : sCaption = "Select Pages"

            Case "Update Preview"
                sBodyText += "<div>Update Preview will remove rows or columns of blank pages.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span> Update Preview will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.</div>" & vbCrLf
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div><span class=" & Chr(34) & "txt-dkred" & Chr(34) & "><strong>NOTE:  </strong></span>If there are blank pages OUTSIDE of the patterns, use Select Page to select only those pages needed to complete all patterns.</div>" & vbCrLf

                ' The before and after screenshots are both placed inline. The Select Pages
                ' screenshot is left pending as the third.
                sImageName = sImagePath & "PrintUpdatePreviewBefore.png" : sCaption = "Layout Before Update Preview"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "PrintUpdatePreviewAfter.png" : sCaption = "Layout After Update Preview"
                If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "PrintSelectPages.png" : sCaption = "Select Pages"

        End Select

        ' Places the image each printing Case left pending, with its caption. A Case that wants no
        ' trailing image must leave sImageName empty.
        If sImageName <> "" Then Call PlaceHelpImageBelow(sImageName, sCaption)
    End Sub

    ''' <summary>
    ''' Builds the standalone print screen help page and overwrites the file named by
    ''' gsPrintHelpHTML. Each feature is a label row, a text row, and then its screenshots. sCaption
    ''' is cleared at the start and never set here, so none of these screenshots gets a caption. Any
    ''' exception while building leaves the earlier file unchanged, because the file is opened only
    ''' at the end.
    ''' </summary>
    Friend Sub GeneratePrintScreenHelpHTML()
        ' This local shadows the module field, so an image pending from a general topic is neither
        ' placed nor changed by this page.
        Dim sImageName As String = ""
        ' A full file system path built from gsSystemPath. The screenshots on this page are
        ' referenced through it, while the rule images stay relative.
        Dim sPrintImageFolder = gsSystemPath & "\Help\Images\PrintScreen\"
        ' Set before the header lines that read it. This page uses the same blue rule as the
        ' general help page.
        sBorderImage = "images/grdBlueLg.png"

        'Set to blank to catch errors
        sBodyText = ""
        ' Cleared because PlacePrintHelpImageBelow prints any non-empty caption, and a general
        ' help page built earlier may have left one in this field.
        sCaption = ""

        ' The head repeats the doctype, compatibility hint and UTF-8 declaration of the general
        ' page, so the same rule linking the writer's encoding to the meta tag applies here.
        sBodyText += "<!doctype html>" & vbCrLf
        sBodyText += "<html>" & vbCrLf
        sBodyText += "<head>" & vbCrLf
        ' The title is fixed for this page and does not change with any setting.
        sBodyText += "<title>DorvoDor Print Help</title>" & vbCrLf
        sBodyText += "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >" & vbCrLf
        sBodyText += "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbCrLf
        ' printhelp.css is resolved relative to the output page, separately from help.css, so this
        ' page can be styled on its own.
        sBodyText += "<link href=printhelp.css rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & ">" & vbCrLf
        sBodyText += "</head>" & vbCrLf
        sBodyText += "<body>" & vbCrLf
        ' One outer table holds the header, every feature section and its screenshots. It is
        ' closed only after the footer at the end.
        sBodyText += "<table>"
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=" & Chr(34) & "2" & Chr(34) & ">" & vbCrLf
        sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & "" & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">Print Screen Help</div>" & vbCrLf
        sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & "" & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' Each feature section starts with a label row and a text row. Each row is a single cell
        ' without colspan, styled by textLabel and textData from printhelp.css.
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Scale</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">Set the drawing scale to full, half, quarter scale, or fit to paper from the drop down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' PlacePrintHelpImageBelow appends to the same module buffer this routine is filling. Its
        ' rows therefore fall between this section's text and the next section's label. That order
        ' depends on the call staying between the two blocks of appends.
        sImageName = sPrintImageFolder & "PrintScale.png"
        ' The overview screenshot is placed before the drop-down screenshot. Each call adds its
        ' own spacer, image and rule rows.
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sImageName = sPrintImageFolder & "PrintScaleDropDown.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Rotate Patterns</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' Rotate Patterns has a single screenshot, placed right after its text row.
        sImageName = sPrintImageFolder & "PrintRotate.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Flip Patterns</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">When Select Page is highlighted and a pattern is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sImageName = sPrintImageFolder & "PrintFlip.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">All to Black</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sImageName = sPrintImageFolder & "PrintAlltoBlack.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Line Width</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' The line width control screenshot comes before the drop-down list screenshot.
        sImageName = sPrintImageFolder & "PrintLineWidth.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sImageName = sPrintImageFolder & "PrintLineWidthDropDown.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Select Pattern</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        ' The word RED in this description sits in a textRed span inside the textData div.
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">Click on a pattern to select it.  It will turn <span class=" & Chr(34) & "textRed" & Chr(34) & ">" & "RED" & "</span> when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' Select Pattern has three screenshots, placed in call order ending with the drop-down
        ' list.
        sImageName = sPrintImageFolder & "PrintSelectPattern.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sImageName = sPrintImageFolder & "PrintSelectPattern1.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sImageName = sPrintImageFolder & "PrintSelectDropDown.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Select Page</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  To deselect a page, click on it a second time and the page will change back to white.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' Select Page has two screenshots, placed in call order.
        sImageName = sPrintImageFolder & "PrintSelectPage.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sImageName = sPrintImageFolder & "PrintSelectPage1.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Set Up</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">The Print Setup button launches the properties screen for your printer driver. On the print properties screen, you can select page size, page orientation, and other functions offered by your printer driver.  Please note, we do not ship with printer drivers and cannot override the functions of the drivers installed on your computer.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' Set Up has two screenshots, placed in call order.
        sImageName = sPrintImageFolder & "PrintSetup.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sImageName = sPrintImageFolder & "PrintSetup1.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Update Preview</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        ' The NOTE label sits inside the same textData div as the description, not in a row of its
        ' own.
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">The update preview button will remove rows or columns of blank pages.  <span class=" & Chr(34) & "txt-dkred textBold" & Chr(34) & ">" & "NOTE:  " & "</span> Update Preview will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sImageName = sPrintImageFolder & "PrintUpdatePreview.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Print Patterns</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">Press the Prnit button to send the patterns to your printer or PDF driver.  The program will display the drawing name, the number of pages to print, the selected printer driver, and the paper size.  Press Yes to print the patterns.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' Print Patterns has two screenshots, placed in call order.
        sImageName = sPrintImageFolder & "PrintButton.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sImageName = sPrintImageFolder & "PrintButton1.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Pop Up Menu</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' Pop Up Menu and Middle Mouse Button each have one screenshot, placed after their text
        ' rows.
        sImageName = sPrintImageFolder & "PrintPopUp.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Middle Mouse Button</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textData" & Chr(34) & ">If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sImageName = sPrintImageFolder & "PrintMiddleMouse.png"
        Call PlacePrintHelpImageBelow(sImageName, sCaption)

        ' The footer is built as a table of its own, appended after the last section and before
        ' the outer table's closing tag.
        sBodyText += "<table>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        ' The footer rule is the gray image, written as a literal relative path rather than
        ' through sBorderImage, so changing sBorderImage leaves it alone.
        sBodyText += "<div><img src=" & Chr(34) & "images/grdGrayLg.png" & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & "" & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        sBodyText += "<div class=" & Chr(34) & "textFooter" & Chr(34) & ">Copyright: 1995-Present Contoso Ltd.  All rights reserved.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "</table>" & vbCrLf

        ' Closes the outer table, then body and html, with no CRLF between them.
        sBodyText += "</table>"
        sBodyText += "</body>"
        sBodyText += "</html>"

        'Write the file
        Using outfile As New IO.StreamWriter(gsPrintHelpHTML, False)
            ' The same single write as in GenerateHelpHTML: append False replaces the previous
            ' print screen page, and the text is UTF-8.
            Dim sLine As String = sBodyText
            ' The Using block disposes the writer when it ends, which closes the file even if the
            ' write throws.
            outfile.WriteLine(sLine)
        End Using
    End Sub

    ''' <summary>
    ''' Appends a spacer row, then the screenshot row with an optional caption, and then a green
    ''' rule row. The rule comes after the image here, the reverse of PlaceHelpImageBelow, which
    ''' puts it before. This matches the print screen page, where each image ends a section and the
    ''' next label follows. A path that does not exist adds nothing at all, not even the spacer. A
    ''' file that exists but is not a readable image makes the Bitmap constructor throw, which stops
    ''' the page before it is written.
    ''' </summary>
    Friend Sub PlacePrintHelpImageBelow(sImageName As String, sCaption As String)
        ' File.Exists returns False, without throwing, for an empty string, a malformed path or a
        ' file the process cannot reach. A bad path therefore only drops this screenshot's rows.
        If System.IO.File.Exists(sImageName) Then
            ' The bitmap is loaded only to read its width and height for the img tag. The page
            ' refers to the file by path, and no image data goes into the HTML.
            Dim HelpImage As Bitmap = LoadImageFile(sImageName)

            ' The spacer row's cell has no colspan, unlike the image and rule rows below, which
            ' span three columns.
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div>&nbsp;</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf

            ' The image row spans three columns. Any caption goes into this same cell, beneath the
            ' picture.
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            ' As in PlaceHelpImageBelow, the screenshot is referenced by its full file system path
            ' and sized to its own pixel dimensions. The rule images stay relative to the output
            ' page.
            sBodyText += "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & " width=" & Chr(34) & HelpImage.Width & Chr(34) & " height=" & Chr(34) & HelpImage.Height & Chr(34) & " /></div>" & vbCrLf
            ' Disposed as soon as width and height have been read, before the caption is appended,
            ' so each bitmap is released before the next screenshot is loaded.
            HelpImage.Dispose()
            ' An empty caption skips both the spacer and the caption div.
            If sCaption <> "" Then
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                sBodyText += "<div class=" & Chr(34) & "textCenter txt-lg textBold" & Chr(34) & ">" & sCaption & "</div>" & vbCrLf
            End If
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf

            ' The green rule row closes this screenshot's block and ends with a spacer div, so the
            ' next section label starts after a gap.
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText += "<div><img src=" & Chr(34) & "images/grdGreenLg.png" & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & "" & Chr(34) & Chr(34) & " /></div>" & vbCrLf
            sBodyText += "<div>&nbsp;</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Builds the help page for the measurement selected by giMeasIndex and overwrites the file
    ''' named by gsMeasHelpHTML. The index must be the same one GetMeasureItem switches on. Values 0
    ''' to 6 each have a label and a description; the two Select blocks have to be kept in step when
    ''' a measurement is added or renumbered. The page uses its own stylesheet, measure_help.css,
    ''' resolved relative to the output file.
    ''' </summary>
    Friend Sub GenerateMeasuresHelpHTML()
        Dim sImageName As String = ""
        Dim sProductName As String = ""
        Dim sMeasRef As String = ""
        Dim sTempChart As String = ""

        'Set to blank to catch errors
        sBodyText = ""

        ' The head matches the other two pages apart from the title and the stylesheet.
        sBodyText += "<!doctype html>" & vbCrLf
        sBodyText += "<html>" & vbCrLf
        sBodyText += "<head>" & vbCrLf
        sBodyText += "<title>Measurements Help</title>" & vbCrLf
        sBodyText += "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >" & vbCrLf
        sBodyText += "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbCrLf
        ' Resolved relative to the written page, like the other stylesheets.
        sBodyText += "<link href=measure_help.css rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & ">" & vbCrLf
        sBodyText += "</head>" & vbCrLf
        sBodyText += "<body>" & vbCrLf
        sBodyText += "<table>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        ' The header cell spans three columns and holds the measurement label chosen below,
        ' followed by the blue border.
        sBodyText += "<td class=" & Chr(34) & "textHeader" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf

        ' The Case order does not matter because each value appears once. An index outside 0 to 6
        ' leaves the header cell without a label, but the border, the body and the file are still
        ' written.
        Select Case giMeasIndex
            ' Each index maps to one label. The same index chooses the description and picture in
            ' GetMeasureItem, so the two mappings must agree.
            Case 0
                sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Body Length:</div>" & vbCrLf
            Case 1
                sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Body Circumference:</div>" & vbCrLf
            Case 3
                sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Front Leg Circumference:</div>" & vbCrLf
            Case 4
                sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Back Leg Circumference:</div>" & vbCrLf
            Case 2
                sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Neck Circumference:</div>" & vbCrLf
            Case 5
                sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Front Leg Span</div>" & vbCrLf
            Case 6
                sBodyText += "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Weight</div>" & vbCrLf
        End Select

        ' The header border follows the label inside the header cell and is written even when no
        ' label matched the index.
        Call PlaceMeasHelpBorderImage("images/grdBlue.png")
        ' Closes the header cell after the label and the blue border row.
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        ' The body cell has no colspan. The description and the picture rows from GetMeasureItem
        ' are appended inside it.
        sBodyText += "<td>" & vbCrLf

        ' The module field is passed ByRef, and PlaceMeasureImageBelow appends to that same field
        ' directly. The picture follows the description in the page only because the parameter and
        ' the field are one variable. Passing a local here would leave the picture outside the
        ' page.
        Call GetMeasureItem(sBodyText)

        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "</table>"

        sBodyText += "</body>"
        sBodyText += "</html>"

        'Write the file
        Using outfile As New IO.StreamWriter(gsMeasHelpHTML, False)
            ' Written only after the page is fully built. An exception while building the page
            ' leaves the previous measurement page unchanged.
            Dim sLine As String = sBodyText
            ' WriteLine adds one CRLF after the closing html tag, and the Using block closes the
            ' file even if the write throws.
            outfile.WriteLine(sLine)
        End Using
    End Sub

    ''' <summary>
    ''' Appends the description and picture for the measurement at giMeasIndex. An index outside 0
    ''' to 6 appends nothing: no Case sets text, and sMeasImage stays empty, so the final check
    ''' skips the picture.
    ''' </summary>
    Friend Sub GetMeasureItem(ByRef sBodyText As String)
        ' Stays empty unless a Case matches. The check at the end uses it to decide whether to add
        ' a picture.
        Dim sMeasImage As String = ""

        ' Reads the same global index as GenerateMeasuresHelpHTML, so within one page build the
        ' label, description and picture all come from one value.
        Select Case giMeasIndex
            Case 0
                ' Built from gsSystemPath. With "C:\App" it gives
                ' "C:\App\Help\Images\Measures\DogBodyLength.png". Each Case pairs one such file
                ' with one textStep description.
                sMeasImage = gsSystemPath & "\Help\Images\Measures\DogBodyLength.png"
                ' The description is a single div with the textStep class, appended before the
                ' picture rows.
                sBodyText += "<div class=" & Chr(34) & "textStep" & Chr(34) & ">" & "The Body Length is taken from the nape of the neck where the collar sits to the base of the tail" & "</div>" & vbCrLf
            Case 1
                sMeasImage = gsSystemPath & "\Help\Images\Measures\DogBodyCir.png"
                sBodyText += "<div class=" & Chr(34) & "textStep" & Chr(34) & ">" & "The Body Circumference is the largest circumference of your pet taken around its’ middle." & "</div>" & vbCrLf
            Case 2
                sMeasImage = gsSystemPath & "\Help\Images\Measures\DogNeckCir.png"
                sBodyText += "<div class=" & Chr(34) & "textStep" & Chr(34) & ">" & "The Neck Circumference is taken around the nape of the neck where the collar sits." & "</div>" & vbCrLf
            Case 3
                sMeasImage = gsSystemPath & "\Help\Images\Measures\DogFrontLeg.png"
                sBodyText += "<div class=" & Chr(34) & "textStep" & Chr(34) & ">" & "The Front Leg Circumference is taken around the top of your pet’s front leg where the leg meets the body." & "</div>" & vbCrLf
            Case 4
                sMeasImage = gsSystemPath & "\Help\Images\Measures\DogBackLeg.png"
                sBodyText += "<div class=" & Chr(34) & "textStep" & Chr(34) & ">" & "The Back Leg Circumference is taken around the top of your pet’s back leg where the leg meets the body." & "</div>" & vbCrLf
            Case 5
                sMeasImage = gsSystemPath & "\Help\Images\Measures\DogLegSpan.png"
                sBodyText += "<div class=" & Chr(34) & "textStep" & Chr(34) & ">" & "The Front Leg Span is the distance between the two front legs where they meet the body." & "</div>" & vbCrLf
            Case 6
                sMeasImage = gsSystemPath & "\Help\Images\Measures\DogWeight.png"
                ' The weight entry gives an instruction rather than a way of measuring.
                sBodyText += "<div class=" & Chr(34) & "textStep" & Chr(34) & ">" & "Enter your pet's weight." & "</div>" & vbCrLf
        End Select

        ' A picture path that does not exist adds nothing, because PlaceMeasureImageBelow checks
        ' for the file before adding the border.
        If sMeasImage <> "" Then Call PlaceMeasureImageBelow(sMeasImage)
    End Sub

    ''' <summary>
    ''' Appends a green rule row, then the screenshot row, with the caption under the image when the
    ''' caption is not empty. The rule before each image keeps consecutive screenshots apart. If the
    ''' file does not exist, nothing is appended, caption included, and no error is raised. A file
    ''' that exists but cannot be decoded makes the Bitmap constructor throw. Because each page is
    ''' written to disk only after it is fully built, that exception leaves the previous output file
    ''' unchanged.
    ''' </summary>
    Friend Sub PlaceHelpImageBelow(sImageName As String, sCaption As String)
        ' File.Exists returns False rather than throwing for an empty or malformed path. The
        ' callers' emptiness checks only skip the call, and whether anything is added is decided
        ' here.
        If System.IO.File.Exists(sImageName) Then
            ' The bitmap serves only to supply the width and height written into the img tag.
            Dim HelpImage As Bitmap = LoadImageFile(sImageName)

            ' The rule row and the image row each use a single cell spanning three columns.
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            ' Relative to the output page, like the header rule. It needs the same images folder
            ' beside the written file.
            sBodyText += "<div><img src=" & Chr(34) & "images/grdGreenLg.png" & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & "" & Chr(34) & Chr(34) & " /></div>" & vbCrLf
            ' A spacer under the rule separates it from the picture in the next row.
            sBodyText += "<div>&nbsp;</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf

            ' The image row. When a caption is present, it shares this cell.
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            ' src is the path exactly as passed, which the callers build from gsSystemPath as a
            ' full file system path. The rule images, by contrast, are relative to the page. The
            ' width and height attributes are the bitmap's own pixel size, so each screenshot is
            ' laid out at its native size.
            sBodyText += "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & " width=" & Chr(34) & HelpImage.Width & Chr(34) & " height=" & Chr(34) & HelpImage.Height & Chr(34) & " /></div>" & vbCrLf
            ' Released right after its size is read. The HTML refers to the file by path, so the
            ' bitmap is not needed afterwards.
            HelpImage.Dispose()

            ' With an empty caption, neither the spacer nor the caption div is written, so the
            ' image row ends right after the picture.
            If sCaption <> "" Then
                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                ' The caption is inserted without HTML encoding, so characters such as < or & in
                ' it would be read as markup. The captions set in this module are plain text.
                sBodyText += "<div class=" & Chr(34) & "textCenter txt-lg textBold" & Chr(34) & ">" & sCaption & "</div>" & vbCrLf
            End If

            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Appends a green border row and then the measurement picture, scaled down so it is never
    ''' wider than 700 pixels. The factor ((W - 700) / 700) + 1 simplifies to W / 700, so dividing
    ''' the width by it gives 700. Example: a 1050 x 600 image gives dFactor 1.5 and is shown at 700
    ''' x 400. A 1400 x 1000 image gives 2 and is shown at 700 x 500. Images 700 pixels wide or
    ''' narrower keep dFactor 1.0 and show at their own size. The height is divided by the same
    ''' factor, so the aspect ratio is kept.
    ''' </summary>
    Private Sub PlaceMeasureImageBelow(sImageName As String)
        ' A factor of 1.0 keeps the picture at its own size unless it is wider than 700 pixels.
        Dim dFactor As Double = 1.0

        If System.IO.File.Exists(sImageName) Then
            ' Loaded before the border row is appended. If loading throws, this call has added
            ' nothing to the buffer.
            Dim HelpImage As Bitmap = LoadImageFile(sImageName)

            ' The border row is added only when the picture file exists. A missing file leaves
            ' neither border nor picture on the page.
            Call PlaceMeasHelpBorderImage("images/grdGreen.png")

            ' The row is opened before the factor is computed, and the computation appends
            ' nothing.
            sBodyText += "<tr>" & vbCrLf
            ' The test is "greater than", so an image exactly 700 pixels wide keeps dFactor 1.0.
            ' The formula would also give 1.0 at that width.
            If HelpImage.Width > 700 Then
                ' The / operator in Visual Basic divides in floating point even for integer
                ' operands. A width of 1050 gives 350 / 700 = 0.5 and a factor of 1.5, not a
                ' truncated whole number.
                dFactor = ((HelpImage.Width - 700) / 700) + 1
            End If

            sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            ' CInt rounds to the nearest whole number, with halves going to the even one. It also
            ' absorbs floating-point error from the division. Example: a 1000 x 500 image gives a
            ' factor of about 1.428571, and the width may compute as 699.99999, which still
            ' becomes 700; the height becomes 350. With factor 1.5, a height of 601 gives 400.67,
            ' which becomes 401.
            sBodyText += "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & " width=" & Chr(34) & CInt(HelpImage.Width / dFactor) & Chr(34) & " height=" & Chr(34) & CInt(HelpImage.Height / dFactor) & Chr(34) & " /></div>" & vbCrLf
            ' Released once width and height have been read. The tag refers to the file by path.
            HelpImage.Dispose()

            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If
    End Sub
    ''' <summary>
    ''' Appends one full-width row holding a rule image whose path is relative to the output page.
    ''' It is used for the blue header border and for the green border above the measurement
    ''' picture.
    ''' </summary>
    Private Sub PlaceMeasHelpBorderImage(sImageName As String)
        ' The row and its single three-column cell are complete when this returns, so callers can
        ' add it between other rows without leaving a tag open.
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        ' No width or height is written, so the rule shows at the image's own size.
        sBodyText += "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & "" & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub
End Module
