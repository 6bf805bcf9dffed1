Module modEnableControls

#Region "Module Level Variables"
    ''' <summary>
    ''' Bitmap width passed to gDrawCAD.SaveBitmap when the pocket image is saved. Nothing in this
    ''' module assigns it, so it stays 0 here.
    ''' </summary>
    Private lWidth As Long = 0
    ''' <summary>
    ''' Bitmap height passed to gDrawCAD.SaveBitmap alongside lWidth. Nothing in this module assigns
    ''' it either.
    ''' </summary>
    Private lHeight As Long = 0
#End Region

#Region "Enable - Disable Controls Subs"

    'SUB:   EnableControls()
    'PURPOSE:   enable and disable controls according to garment selected
    '
    'Modified on 11/6/08
    '   Added AppliqueControls
    'Modified on 12/20/12
    '   Accessories spec changes
    '   Accessories images changes
    'Modified on 8/7/2015
    '   Zipper pocket compatibility.
    'Modified on 8/22/15
    '   Changed toy placemat
    'Modified on 8/24/15
    '   Added win net in carrier
    'Modified on 8/28/15
    '   Added backpack
    'Modified on 8/31/15
    '   Added summary sheet web control
    'Modified on 1/23/2021
    '   Cleanup application
    'Modified on 8/13/2021
    '   Updated measurements
    'Modified on 8/17/2021
    '   Re-named treat bag garment
    'Modified on 9/20/2022
    '   Update style accordion lists
    Friend Sub EnableControls()

        ' Any exception in setup, drawing or the summary refresh jumps to the handler and skips
        ' the remaining steps. The boxes can then be left partly enabled and the summary not
        ' refreshed.
        Try
            'global reference
            gActiveCAD = frmDesigner.CAD1

            'ensure Backpack  file is closed before clearing drawing
            gActiveCAD.ClearDrawing()

            'ensure style description is empty
            With udtStyle
                ' Desc is cleared before dispatch so that a style whose Case sets no description,
                ' such as Tuxedo Vest or any appliqué, shows an empty description instead of the
                ' previous style's. A name that matches no Case also ends with an empty
                ' description.
                .Desc = ""
            End With

            'disable all unused body measurement combo boxes
            cmbLength.Enabled = False
            ' Every measurement box starts disabled, and each style's Case re-enables only the
            ' boxes that style uses, so no box stays enabled from the previous style. cmbPktHeight
            ' is not in this list; the Harness case enables it and EnablePocketControls sets it.
            cmbWidth.Enabled = False
            cmbDepth.Enabled = False
            cmbHeight.Enabled = False
            cmbCircum.Enabled = False
            cmbCollarWidth.Enabled = False
            cmbLegLength.Enabled = False

            ' giAccessoryType picks the family: 1 clothing, 2 accessories, 3 hats, 4 appliqué. Any
            ' other value matches no Case, so nothing is enabled or drawn, but the HTML settings
            ' and summary refresh below still run.
            Select Case giAccessoryType

                Case 1
                    ClothingControls()

                Case 2
                    AccessoriesControls()

                Case 3
                    HatControls()

                Case 4
                    AppliqueControls()

            End Select

            'generate design settings for HTML
            HTMLDesignSettings()

            'open summary sheet if it's been created
            If System.IO.File.Exists(gsSummaryName) And webSummary IsNot Nothing Then
                ' Navigation comes after HTMLDesignSettings so the sheet shows the settings just
                ' generated. And evaluates both operands, and File.Exists returns False rather
                ' than throwing for an empty or invalid path, so a missing sheet simply skips the
                ' refresh.
                webSummary.Navigate(gsSummaryName)
            End If

        Catch ex As Exception
            ' GetCurrentMethod supplies this method's own name for the error report, so renaming
            ' the sub needs no matching string change.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

#Region "Garment Enabling Subs"

    'SUB:   ClothingControls()
    'PURPOSE:   enables and disables style input boxes according to the selected style and loads the style and garment description for the selected style
    '
    'CALLED BY:
    '   frmDesigner (EnableControls)
    '
    Friend Sub ClothingControls()

        ' StyleName is compared with exact string literals. A name with no Case enables nothing,
        ' changes no udtSetting field, and still reaches the drawing calls at the end of this sub.
        Select Case udtStyle.StyleName

            Case "Shirt"
                cmbLength.Enabled = True
                cmbLegLength.Enabled = True
                cmbCollarWidth.Enabled = True
                'load default styling setting
                udtSetting.Length = udtMeas.BodyLength - 2
                udtSetting.LegLength = 4
                udtSetting.CollarWidth = 1
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The shirt is designed for woven fabrics but stable stretch knits can also be used.  The shirt includes a flat collar and front legs.  For ease of use, the shirt closes along your pets back.  Buttons, Velcro, or snaps can be used for closures.  Settings include finished length, collar/cuff width, and leg length."

            Case "Tank"
                cmbLength.Enabled = True
                udtSetting.Length = udtMeas.BodyLength - 2
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The tank is designed for woven fabrics but stable stretch knits can also be used.  For ease of use, the tank closes along your pets back.  Buttons, Velcro, or snaps can be used for closures.  Settings include finished length."


            Case "Test Garment"
                cmbLength.Enabled = True
                cmbLegLength.Enabled = True
                udtSetting.Length = udtMeas.BodyLength - 2
                udtSetting.LegLength = 4
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The test garment is designed for woven fabrics but stable stretch knits can also be used.  Sew the test garment as directed in the guide sheet to test your pet's body measurements."

            Case "Tee Shirt"
                cmbLength.Enabled = True
                cmbLegLength.Enabled = True
                cmbCollarWidth.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength - 2
                udtSetting.LegLength = 4
                udtSetting.CollarWidth = 1
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The t-shirt is designed for stretch knits with a ribbed collar, front legs, and lower band.  Settings include finished length, collar/cuff width, and leg length.  The collar/cuff width also sets the finished width for the lower band."

            Case "Dress"
                cmbLength.Enabled = True
                cmbLegLength.Enabled = True
                cmbCollarWidth.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength - 2
                udtSetting.LegLength = 4
                udtSetting.CollarWidth = 1
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The dress is designed for woven fabrics or stable knits.  The dress consists of a bodice, gathered skirt, flat collar, and front legs.  The bodice and skirt can be cut from different fabrics to create a variety of looks.  For ease of use, the dress closes along your pets back.  Buttons, Velcro, or snaps can be used for closures.  Settings include finished length, collar/cuff width, and leg length.  The finished length is measured from the neckline of the bodice to the hemline of the skirt."

            Case "Gathered Skirt"
                ' The skirts, Cape, Sundress and Evening Gown default to BodyLength + 2, so
                ' BodyLength 16 gives 18. The bodice-based garments use BodyLength - 2 instead,
                ' which gives 14.
                cmbLength.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength + 2
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The gathered skirt is designed for woven fabrics and consists of a gathered shaped skirt and tummy band.  The tummy band secures the skirt to your pet and can be closed with buttons, Velcro, or snaps.  Settings include finished length."

            Case "Pleated Skirt"
                cmbLength.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength + 2
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The pleated skirt is designed for woven fabrics and consists of a skirt with six pleats and tummy band.  The tummy band secures the skirt to your pet and can be closed with buttons, Velcro, or snaps.  Settings include finished length."

            Case "Vest"
                cmbLength.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength - 2
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The vest is designed for woven fabrics or stable knits. Leather, vinyl, and ultra suede can also be used.  The vest has been designed in two sections for color blocking, if desired.  The front neck strap and tummy band secures the vest to your pet.  Settings include finished length."

            ' Pajamas, Winter Coat, Union Suit, Tuxedo, Pants and Evening Coat do not assign
            ' udtSetting.Length, so it keeps whatever value the previously selected style left in
            ' it.
            Case "Pajamas"
                cmbLegLength.Enabled = True
                cmbCollarWidth.Enabled = True
                'load default style settings
                udtSetting.LegLength = 4
                udtSetting.CollarWidth = 1
                'display the default in the style setting textbox converted to the selected units
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The pajamas are designed for stretch knits with a ribbed collar and front legs.  The pajamas have been cut with hind area of the abdomen open for tinkle access.  The tummy band secures the pajamas to your pet and can be closed with buttons, Velcro, or snaps.  Settings include finished leg length.  The body length measurement determines the finished length of the pajamas."


            Case "Rain Coat"
                cmbLength.Enabled = True
                cmbLegLength.Enabled = True
                cmbCollarWidth.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength - 2
                udtSetting.LegLength = 4
                udtSetting.CollarWidth = 1
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The raincoat is designed for woven water resistant or vinyl fabrics.  The raincoat consists of a body that covers your pet, a separate front neck strap, hood, and tummy band.  The neck strap and tummy band secure the raincoat to your pet and can be closed with buttons, Velcro, or snaps.  " & _
                    " The body length measurement determines the finished length of the raincoat."

            Case "Sweater"
                cmbLength.Enabled = True
                cmbLegLength.Enabled = True
                cmbCollarWidth.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength - 2
                udtSetting.LegLength = 4
                udtSetting.CollarWidth = 1
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The sweater is designed for stretch knits with a ribbed collar, front legs, and lower band.  Settings include finished length, collar/cuff width, and leg length.  The collar/cuff width also sets the finished width for the lower band."

            Case "Winter Coat"
                cmbLegLength.Enabled = True
                'load default style settings
                udtSetting.LegLength = 4
                'display the default in the style setting textbox converted to the selected units
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The winter coat is designed for woven fabrics, stable knits, and polar fleece.  The winter coat is designed to completely cover your pet and has a long neck gaiter with a drawstring closure.  The tummy band secures the winter coat to your pet and can be closed with buttons, Velcro, or snaps.  The body length measurement determines the finished length of the winter coat."

            Case "Union Suit"
                cmbLegLength.Enabled = True
                cmbCollarWidth.Enabled = True
                'load default style settings
                udtSetting.LegLength = 4
                udtSetting.CollarWidth = 1
                'display the default in the style setting textbox converted to the selected units
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The union suit is designed for stretch knits.  The union suit has a shaped front neckline that closes along your pets chest, cut on legs, and a ribbed neck band.  The union suit has been cut with hind area of the abdomen open for tinkle access.  The tummy band secures the union suit to your pet and can be closed with buttons, Velcro, or snaps.  Settings include finished leg length.  The body length measurement determines the finished length of the pajamas."

            Case "Tuxedo"
                cmbLegLength.Enabled = True
                cmbCollarWidth.Enabled = True
                'load default style settings
                udtSetting.LegLength = 4
                udtSetting.CollarWidth = 1
                'display the default in the style setting textbox converted to the selected units
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The tuxedo is designed for woven fabrics or stable knits.  The tuxedo consists of a shirt panel, tuxedo jacket with tails, front legs with french cuffs, flat collar, and bow tie.  The shirt panel can be cut from white fabric and the jacket from black fabric.    For ease of use, the tuxedo closes along your pets back. " & _
                    " Buttons, Velcro, or snaps can be used for closures. Settings include finished front leg length and collar/cuff width.  The body length measurements determines the finished length of the tuxedo."

            Case "Cape"
                cmbLength.Enabled = True
                cmbCollarWidth.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength + 2
                udtSetting.CollarWidth = 1
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The cape is designed for woven fabrics or stable knits.  The cape is a half circle design with a sewn on neck band and tie.  Settings include finished length and collar/cuff width."

            Case "Sundress"
                cmbLength.Enabled = True
                'load default styling setting
                udtSetting.Length = udtMeas.BodyLength + 2
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The sundress is designed for woven fabrics or stable knits.  The sundress consists of a bodice, gathered skirt, and chest straps.  The chest straps crisscross over the front of your pet.  For ease of use, the sundress closes along your pets back.  Buttons, Velcro, or snaps can be used for closures.  Settings include finished length.  The finished length is measured from the top of the bodice to the hemline of the skirt."

            Case "Pants"
                cmbLegLength.Enabled = True
                'load default style settings
                udtSetting.LegLength = 4
                'display the default in the style setting textbox converted to the selected units
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The pants are designed for woven fabrics or stable stretch knits.  The pants have been cut with hind area of the abdomen open for tinkle access.  The tummy band secures the pants to your pet and can be closed with buttons, Velcro, or snaps.  Settings include finished leg length."

            Case "Paw Protectors"
                cmbHeight.Enabled = True
                cmbWidth.Enabled = True
                'set default style setting
                udtSetting.Height = 7
                udtSetting.Width = 4
                'display defaults
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The paw protectors are designed for heavy wovens, water resistant fabrics, leather, or vinyl.  Front and back leg protectors have been included.  Velcro wraps around the leg to secure the paw protectors."

            Case "Evening Coat"
                cmbCollarWidth.Enabled = True
                'Set default style setting
                udtSetting.CollarWidth = 1
                'display defaults
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The evening coat is designed for woven fabrics or stable knits.  The evening coat has a long ruffled edge and stand up collar.  The front neck strap and evening coat body can be cut from different fabrics for a variety of looks.  Bows, laces, and trims can also be added.  The front neck strap and tummy band secure the evening coat to your pet and can be closed with buttons, Velcro, or snaps.  The body length measurements determines the finished length of the evening coat.  Settings include the collar/cuff width."

            Case "Sailor Dress"
                cmbLength.Enabled = True
                cmbLegLength.Enabled = True
                cmbCollarWidth.Enabled = True

                udtSetting.Length = udtMeas.BodyLength - 2
                udtSetting.LegLength = 4
                ' The sailor collar defaults to 3, wider than the 1 used by the other collared
                ' styles.
                udtSetting.CollarWidth = 3

                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The sailor dress is designed for woven fabrics or stable knits.  The sailor dress consists of a bodice, pleated skirt, sailor collar, and front legs.  For ease of use, the sailor dress closes along your pets back.  Buttons, Velcro, or snaps can be used for closures.  Settings include finished length, collar/cuff width, and leg length.  The finished length is measured from the neckline of the bodice to the hemline of the skirt."

            Case "Evening Gown"
                cmbLength.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength + 2
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The evening gown is designed for woven fabrics and consists of a strapless bodice and long flared skirt.  For ease of use, the evening gown closes along your pets back.  Buttons, Velcro, or snaps can be used for closures.  Settings include finished length.  The finished length is measured from the top of the bodice to the hemline of the skirt."

            Case "Party Dress"
                cmbLength.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength - 2
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The party dress is designed for woven fabrics.  The party dress consists of bodice that closes in front, an overskirt, and underskirt, and a tummy band.  The overskirt and underskirt are gathered to the bodice and can be cut from tulle, net, or other sheer fabrics.  The tummy band secures the party dress to your pet between its’ legs and can be closed with buttons, Velcro, or snaps.  Settings include finished length.  The finished length is measured from the top of the bodice at the neckline to the hemline of the skirt."

            Case "Cycle Jacket"
                cmbLength.Enabled = True
                cmbLegLength.Enabled = True
                cmbCollarWidth.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength - 2
                udtSetting.LegLength = 4
                udtSetting.CollarWidth = 1
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The cycle jacket is designed for woven fabrics, leather, faux leather, suede, vinyl, and ultra suede.  The cycle jacket consists of the jacket body, flat collar, front legs, and lower band.  A separating zipper closes the jacket along your pets back.  Settings include finished length, collar/cuff width, and leg length."

            Case "Bow Tie"
                cmbWidth.Enabled = True
                'load default style setting
                udtSetting.Width = 2
                'display the default in the style setting textbox converted to the selected units
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The bow tie has a tied bow and adjustable neck strap.  Width sets the finished width of the bow tie at center front."

            Case "Hoodie"
                cmbLength.Enabled = True
                cmbLegLength.Enabled = True
                'load default style settings
                udtSetting.Length = udtMeas.BodyLength - 2
                udtSetting.LegLength = 4
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbLegLength.Text = CInt(udtSetting.LegLength * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The hoodie is designed for stretch knits with a hood, front legs, and lower band. Settings include finished length, collar/cuff width, and leg length.  The collar/cuff width also sets the finished width for the lower band."

            Case "Layered Cape"
                cmbLength.Enabled = True
                cmbCircum.Enabled = True
                cmbWidth.Enabled = True
                'load default style settings
                udtSetting.Length = 20
                udtSetting.Circum = 13
                udtSetting.Width = 4
                'display the default in the style setting textbox converted to the selected units
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The layered cape has three concentric circles attached at the neck edge and a stand up collar.  A neck band is top stitched to the neck edge with ties for a bow at the center front.  Sheer fabrics can be used on one or more layers. Settings include length, width, and circumference.  The circumference should be set to 1 to 2 inches (2.5 to 5 cm) larger than the desired neck circumference.  The width setting controls the width of the collar. "

            Case "Ruffled Collar"
                cmbWidth.Enabled = True
                cmbCircum.Enabled = True
                'load default style settings
                udtSetting.Width = 3
                udtSetting.Circum = 15
                'display the default in the style setting textbox converted to the selected units
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The ruffle tie is a loose ruffled collar with tie ends worn to one side of the neck.  Lightweight and sheer fabrics are recommended.  Settings include circumference and width.  The circumference setting designates the neck circumference and should be set 2 to 3 inches (5 to 7.5 cm) larger than the circumference at the base of the neck for comfort.  The width sets the width of the ruffle."

            Case "Jester Collar"
                cmbWidth.Enabled = True
                cmbCircum.Enabled = True
                'load default style settings
                udtSetting.Width = 3
                udtSetting.Circum = 15
                'display the default in the style setting textbox converted to the selected units
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The pointed tie is a loose ruffled pointed collar with tie ends worn to the side.  Lightweight and sheer fabrics are recommended.  Settings include circumference and width.  The  circumference setting designates the neck circumference and should be set 2 to 3 inches (5 to 7.5 cm) larger than the circumference at the base of the neck for comfort.  The width sets the width of the points."

            ' This Case sets no description, so the empty Desc from EnableControls stays.
            Case "Tuxedo Vest"
                cmbLength.Enabled = True
                cmbWidth.Enabled = True
                'load default style settings
                udtSetting.Width = 12
                udtSetting.Length = 15
                'display the default in the style setting textbox converted to the selected units
                cmbWidth.Text = (udtSetting.Width * udtGlobal.dUnits).ToString
                cmbLength.Text = (udtSetting.Length * udtGlobal.dUnits).ToString

        End Select

        'draw the selected garment
        DrawClothing()
        ' This runs after DrawClothing and for every style name, matched or not, so the drawing
        ' always reflects the defaults just stored in udtSetting.
        GetClothingDrawing()

    End Sub

    'SUB:   HatControls()
    'PURPOSE:   enables and disables hat style input boxes according to the selected style and loads the hat and garment description for the selected style
    '
    'CALLED BY:
    '   frmDesigner (EnableControls)
    '
    Friend Sub HatControls()

        ' All hats except Rain Hat default to a circumference of 10; Rain Hat uses 12. A name with
        ' no Case still reaches DrawHats.
        Select Case udtStyle.StyleName

            Case "Sun Hat"
                cmbHeight.Enabled = True
                cmbDepth.Enabled = True
                cmbCircum.Enabled = True
                'load default style settings
                udtSetting.Height = 3
                udtSetting.Circum = 10
                udtSetting.Depth = 2
                'display defaults
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The sun hat is designed for woven fabrics.  Settings include around head, brim depth, and band height."

            Case "Beret"
                cmbHeight.Enabled = True
                cmbCircum.Enabled = True
                'load default style settings
                udtSetting.Height = 3
                udtSetting.Circum = 10
                'display the default in the style setting textbox converted to the selected units
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The beret is designed for woven fabrics, felt, or polar fleece.  Settings include around head and band height."

            Case "Darted Beret"
                cmbCircum.Enabled = True
                cmbHeight.Enabled = True
                'load default style settings
                udtSetting.Height = 2
                udtSetting.Circum = 10
                'display the default in the style setting textbox converted to the selected units
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The darted beret is a soft, close fitting hat with decorative darts on one side of the crown.  Settings include head circumference and height.  The height settings controls the height of the hat band."

            Case "Baseball Hat"
                cmbHeight.Enabled = True
                cmbDepth.Enabled = True
                cmbCircum.Enabled = True
                'load default style settings
                udtSetting.Height = 4
                udtSetting.Circum = 10
                udtSetting.Depth = 2
                'display the default in the style setting textbox converted to the selected units
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The baseball hat is designed for woven fabrics.  Settings include around head, brim depth, and band height."

            Case "Newsboy Cap"
                cmbHeight.Enabled = True
                cmbDepth.Enabled = True
                cmbCircum.Enabled = True
                'load default style settings
                udtSetting.Height = 4
                udtSetting.Circum = 10
                udtSetting.Depth = 2
                'display the default in the style setting textbox converted to the selected units
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The newsboy cap is designed for woven fabrics or polar fleece.  Settings include around head, brim depth, and band height."

            Case "Ski Hat"
                cmbCircum.Enabled = True
                'load default style settings
                udtSetting.Circum = 10
                'display the default in the style setting textbox converted to the selected units
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The ski hat is designed for knits or polar fleece.  Settings include around head."

            Case "Fedora"
                cmbHeight.Enabled = True
                cmbDepth.Enabled = True
                cmbCircum.Enabled = True
                'load default style settings
                udtSetting.Height = 3
                udtSetting.Circum = 10
                udtSetting.Depth = 2
                'display the default in the style setting textbox converted to the selected units
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The fedora is designed for woven fabrics, polar fleece, leather, or ultra suede.   Settings include around head, brim depth, and band height."

            Case "Chefs Hat"
                cmbCircum.Enabled = True
                cmbWidth.Enabled = True
                'load default style settings
                udtSetting.Circum = 10
                udtSetting.Width = 4
                'display the default in the style setting textbox converted to the selected units
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The chef's hat has a circle top gathered to a head band.  Circumference sets the circumference of the hat as measured around the head.  Width sets the width of the hat band."

            Case "Sailor Cap"
                cmbCircum.Enabled = True
                cmbHeight.Enabled = True
                cmbDepth.Enabled = True
                'load default style settings
                udtSetting.Height = 4
                udtSetting.Circum = 10
                udtSetting.Depth = 4
                'display the default in the style setting textbox converted to the selected units
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The sailor cap has six wedge shaped crown sections with a decorative button sewn in the center and a bias cut hat brim.  Settings include circumference, height, and depth.  The height setting controls the height of the crown sections and the depth setting controls the depth of the hat brim."

            Case "Rain Hat"
                cmbCircum.Enabled = True
                cmbHeight.Enabled = True
                'load default style settings
                udtSetting.Circum = 12
                udtSetting.Height = 4
                'display the default in the style setting textbox converted to the selected units
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The rain hat is designed for woven water resistant fabrics.  The rain hat consists of six wedge shaped crown sections and a brim.   Settings include height and circumference."

        End Select

        'draw the selected hat
        DrawHats()
        ' This runs after DrawHats and for every hat name, matched or not.
        GetHatsDrawing()

    End Sub

    'SUB:   AccessoriesControls()
    'PURPOSE:   enables and disables accessory style input boxes according to the selected style and loads the accessory and garment description for the selected style
    '
    'CALLED BY:
    '   frmDesigner (EnableControls)
    '
    Friend Sub AccessoriesControls()

        ' The bags, carriers, backpack and house use Height, Width and Depth. Sofa Bed and Treat
        ' or Toy Bag use Circum in place of Depth, and the placemats use Length and Width.
        Select Case udtStyle.StyleName

            Case "Open Tote"
                cmbHeight.Enabled = True
                cmbWidth.Enabled = True
                cmbDepth.Enabled = True
                'load default style settings
                udtSetting.Height = 12
                udtSetting.Width = 18
                udtSetting.Depth = 5
                'display defaults
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The open tote is designed for woven or quilted fabrics.  Front and back pockets and a top closure are included.  A shoulder strap and inside safety strap can be added, if desired.  Settings include finished width, height, and depth."

            Case "Peek-a-Boo Tote"
                cmbHeight.Enabled = True
                cmbWidth.Enabled = True
                cmbDepth.Enabled = True
                'load default style settings
                udtSetting.Height = 12
                udtSetting.Width = 18
                udtSetting.Depth = 5
                'display defaults
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The peek-a-boo tote is designed for woven or quilted fabrics.  The tote has shaped sides and front and back pockets and a zippered top.  A shoulder strap and inside saftey strap can be added, if desired.  Settings include finished width, height, and depth."

            Case "Travel Bed"
                cmbHeight.Enabled = True
                cmbWidth.Enabled = True
                'load default style settings
                udtSetting.Height = 12
                udtSetting.Width = 18
                'display defaults
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The travel bed is designed for software fabrics including quilted fabrics and polar fleece.  Front and back pockets are included.  Settings include finished width and height."

            Case "Travel Carrier"
                cmbHeight.Enabled = True
                cmbWidth.Enabled = True
                cmbDepth.Enabled = True
                'load default style settings
                udtSetting.Height = 12
                udtSetting.Width = 18
                udtSetting.Depth = 11
                'display defaults
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The travel carrier is designed for rugged outdoor fabrics and mesh.  The carrier has mesh sides, a top zippered opening, and carrying straps.  A shoulder strap, pockets, and side zippers can be added, if desired.  Settings include finished width, height, and depth."

            Case "Bicycle Carrier"
                cmbHeight.Enabled = True
                cmbWidth.Enabled = True
                cmbDepth.Enabled = True
                'load default style settings
                udtSetting.Height = 12
                udtSetting.Width = 15
                udtSetting.Depth = 10
                'display defaults
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The bicycle carrier is designed for rugged outdoor fabrics.  The carrier has straps designed to secure it to the front of a bicycle.  Pockets and an inside safety strap can be added, if desired.  Settings include finished width, height, and depth."

            Case "Hands-free Carrier"
                cmbHeight.Enabled = True
                cmbWidth.Enabled = True
                cmbDepth.Enabled = True
                'load default style settings
                udtSetting.Height = 12
                udtSetting.Width = 15
                udtSetting.Depth = 10
                'display defaults
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The hands-free carrier is designed for rugged outdoor fabrics.  The carrier includes a front pouch with a drawstring and safety strap.  Webbing and squeeze buckles allow the carrier to be adjusted to fit you.  Settings include finished width, height, and depth."

            Case "Backpack"
                cmbHeight.Enabled = True
                cmbWidth.Enabled = True
                cmbDepth.Enabled = True
                'load default style settings
                udtSetting.Height = 7
                udtSetting.Width = 8
                udtSetting.Depth = 5
                'display defaults
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The back pack is designed for rugged outdoor fabrics.  Two backpacks are sewn and secured together with webbing.  Safety straps fit around and over your pet.  Settings include finished width, height, and depth."

            Case "Treat or Toy Bag"
                cmbHeight.Enabled = True
                cmbCircum.Enabled = True
                udtSetting.Height = 7
                udtSetting.Circum = 12
                'display defaults
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The treat/toy bag is designed for woven fabrics and has a drawstring casing.  Settings included height and diameter."

            Case "Dog Placemat"
                cmbLength.Enabled = True
                cmbWidth.Enabled = True
                'load default style settings
                udtSetting.Length = 12
                udtSetting.Width = 6
                'display defaults
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The dog placemat is designed for water resistant fabrics including vinyl.  The edges can be bound, if desired.  Settings include finished length and width."

            Case "Cat Placemat"
                cmbLength.Enabled = True
                cmbWidth.Enabled = True
                'load default style settings
                udtSetting.Length = 12
                udtSetting.Width = 8
                'display defaults
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The cat placemat is designed for water resistant fabrics including vinyl.  The edges can be bound, if desired.  Settings include finished length and width."

            Case "House"
                cmbHeight.Enabled = True
                cmbWidth.Enabled = True
                cmbDepth.Enabled = True
                'set default style setting
                udtSetting.Height = 12
                udtSetting.Width = 10
                udtSetting.Depth = 12
                'display defaults
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                cmbDepth.Text = CInt(udtSetting.Depth * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The house is designed for quilted fabrics.   Bedding and bottom padding can be added, as desired.  Settings include finished width, height, and depth."

            Case "Sofa Bed"
                cmbHeight.Enabled = True
                cmbWidth.Enabled = True
                cmbCircum.Enabled = True
                'set default style setting
                udtSetting.Height = 20
                udtSetting.Width = 25
                udtSetting.Circum = 5
                'display defaults
                cmbHeight.Text = CInt(udtSetting.Height * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The sofa bed is designed for soft, quilted fabrics or polar fleece.  Settings include finished width, height, and diameter."

            Case "Harness"
                cmbLength.Enabled = True
                cmbWidth.Enabled = True
                cmbCircum.Enabled = True
                cmbCollarWidth.Enabled = True
                ' This is the only style that enables cmbPktHeight. EnableControls leaves that box
                ' as it is, so its state after switching to another style is set elsewhere.
                cmbPktHeight.Enabled = True
                'load default style settings
                udtSetting.Length = 4
                udtSetting.Width = 6
                ' Circumference starts from the pet's neck measurement rather than a fixed
                ' default. NeckCir 12 with dUnits 2.54 shows CInt(30.48) = 30.
                udtSetting.Circum = udtMeas.NeckCir
                udtSetting.CollarWidth = 1
                ' PocketHeight is filled here even though the pocket boxes belong to
                ' EnablePocketControls, so the harness starts with a 4-unit pocket height.
                udtSetting.PocketHeight = 4
                'display defaults
                cmbLength.Text = CInt(udtSetting.Length * udtGlobal.dUnits).ToString
                cmbWidth.Text = CInt(udtSetting.Width * udtGlobal.dUnits).ToString
                cmbCircum.Text = CInt(udtSetting.Circum * udtGlobal.dUnits).ToString
                cmbCollarWidth.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                cmbPktHeight.Text = CInt(udtSetting.PocketHeight * udtGlobal.dUnits).ToString
                udtStyle.Desc = "The harness is designed for sturdy woven fabrics.  Water resistant fabrics can be used.  The harness consists of a main body that fits partially around the neck and chest.  Webbing or self made adjustable straps secure the harness around the neck and chest.  The harness can be padded, if desired.  A separate handle is attached on top.  D-rings can be used to attach a leash.  An optional zippered pocket can be sewn to the bottom edge of the harness.  Settings include finished length, width, and circumference."

        End Select

        'draw the selected accessory
        DrawAccessories()
        ' This runs after DrawAccessories and for every accessory name, matched or not.
        GetAccessoryDrawing()

    End Sub

    'SUB:   AppliqueControls()
    'PURPOSE:   enables and disables applique style input boxes according to the selected style and loads the style and applique description
    '
    'CALLED BY:
    '    frmDesigner (EnableControls)
    '
    Friend Sub AppliqueControls()

        ' This sub has its own handler, so an error here is reported under AppliqueControls.
        ' EnableControls then carries on to the HTML settings and summary refresh.
        Try
            ' StyleName is not checked here, so every appliqué gets the same height-only setup and
            ' no description.
            cmbHeight.Enabled = True

            'load default style settings
            udtSetting.Height = 5

            'display defaults
            cmbHeight.Text = (udtSetting.Height * udtGlobal.dUnits).ToString

            ' Height 5 is displayed through CDbl, so with dUnits 2.54 the box reads 12.7 rather
            ' than 13.
            DrawApplique()
            GetAppliqueDrawing()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

#End Region

#Region "Enable Specialty Controls"
    'SUB:   EnablePocketControls()
    'PURPOSE:   enable pocket controls accordingly if a pocket style is selected
    '
    'CALLED BY:
    '   frmDesigner (cmbPocket_SelectedIndexChanged)
    '
    'Modified on 8/22/15
    '   Added zipper pocket
    'Modified on 8/24/15
    '   Changed Quick Launch controls to Web Browser Controls
    Friend Sub EnablePocketControls()

        ' This handler is separate from EnableControls, so pocket errors are reported under this
        ' sub's name. Any step after the failing one is skipped.
        Try

            'ensure  file is closed before clearing drawing
            gPocketCAD.ClearDrawing()
            ' This runs after ClearDrawing and before DrawPocket, so each pocket is drawn on an
            ' emptied view rather than over the previous one.
            gPocketCAD.ZoomAllTool()

            'check to ensure if pocket controls can be enabled
            If udtStyle.PocketName = "No Pocket" Then
                ' Only the exact text "No Pocket" disables height, width and flap. Any other
                ' pocket name, including one spelled differently, enables all three.
                cmbPktHeight.Enabled = False
                cmbPktWidth.Enabled = False
                chkFlap.Enabled = False
            Else
                cmbPktHeight.Enabled = True
                cmbPktWidth.Enabled = True
                chkFlap.Enabled = True
            End If

            'draw pocket design
            DrawPocket()

            'save pocket image if it is not in use
            If Not FileInUse(gsStylePic) Then
                ' The save is skipped when gsStylePic is open elsewhere, so a locked file is not
                ' written to. The image file then keeps its earlier content.
                gDrawCAD.SaveBitmap(gsStylePic, lWidth, lHeight)
            End If

            'generate design settings for HTML
            HTMLDesignSettings()

            'open summary sheet if it's been created
            If System.IO.File.Exists(gsSummaryName) And webSummary IsNot Nothing Then
                ' As in EnableControls, this follows HTMLDesignSettings so the sheet reflects the
                ' pocket just chosen. A missing sheet file or a Nothing browser control skips it.
                webSummary.Navigate(gsSummaryName)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The error is reported with this sub's name, taken at run time.
            GeneralError(sProcName, ex)
        End Try

    End Sub

#End Region

#End Region

End Module
