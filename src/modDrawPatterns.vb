''' <summary>
''' Builds the pattern for the chosen style on a CAD drawing surface. Clothing, accessories and hats
''' each hide and clear gActiveCAD, run the builder matched by udtStyle.StyleName, then show the
''' view and zoom to fit. Placemats and appliques instead load a stored .las drawing and stretch it
''' from a base size set in the code. Pockets draw on gPocketCAD, which is pointed at gActiveCAD
''' when giFormFlag is 2. Exceptions in each routine go to GeneralError rather than to the caller.
''' </summary>
Module modDrawPatterns
    ''' <summary>
    ''' Never assigned in this module, so both placemat cases pass ScaleSelectedPieces whatever
    ''' value Nothing gives a Point2d.
    ''' </summary>
    Dim dpP0 As Point2d = Nothing

    ''' <summary>
    ''' Hides and clears the active drawing, runs the clothing builder that matches the style name,
    ''' then shows the result zoomed to fit.
    ''' </summary>
    Friend Sub DrawClothing()
        Try

            ' Kept hidden while the builder adds pieces, and shown again only after the Select
            ' Case finishes.
            gActiveCAD.Visible = False
            gActiveCAD.ClearDrawing()

            ' Names are compared as exact strings, so a name with no matching case draws nothing
            ' and leaves the drawing cleared.
            Select Case udtStyle.StyleName
                Case "Shirt" : PetClothing.Shirt()
                Case "Tee Shirt" : PetClothing.TShirt()
                Case "Tank" : PetClothing.Tank()
                Case "Dress" : PetClothing.Dress()
                Case "Gathered Skirt" : PetClothing.GatheredSkirt()
                Case "Vest" : PetClothing.Vest()
                Case "Pajamas" : PetClothing.Pajamas()
                Case "Rain Coat" : PetClothing.Raincoat()
                Case "Sweater" : PetClothing.Sweater()
                Case "Winter Coat" : PetClothing.WinterCoat()
                Case "Union Suit" : PetClothing.UnionSuit()
                Case "Tuxedo" : PetClothing.Tuxedo()
                Case "Cape" : PetClothing.Cape()
                Case "Sundress" : PetClothing.Sundress()
                Case "Pants" : PetClothing.Pants()
                Case "Paw Protectors" : PetClothing.PawProtectors()
                Case "Evening Coat" : PetClothing.EveningCoat()
                Case "Sailor Dress" : PetClothing.SailorDress()
                Case "Evening Gown" : PetClothing.EveningGown()
                Case "Party Dress" : PetClothing.PartyDress()
                Case "Pleated Skirt" : PetClothing.PleatedSkirt()
                Case "Cycle Jacket" : PetClothing.CycleJacket()
                Case "Bow Tie" : PetClothing.BowTie()
                Case "Cummerbund" : PetClothing.Cummerbund()
                Case "Hoodie" : PetClothing.Hoodie()
                Case "Ruffled Collar" : PetClothing.RuffleCollar()
                Case "Jester Collar" : PetClothing.PointedRuffleCollar()
                Case "Layered Cape" : PetClothing.LayeredCape()
                Case "Petal Cape" : PetClothing.PetalCape()
                Case "Tuxedo Vest" : PetClothing.TuxedoVest()
                Case "Test Garment" : PetClothing.TestGarment()
            End Select

            ' Shown and zoomed only after drawing, so the zoom covers every piece the builder
            ' added.
            gActiveCAD.Visible = True
            gActiveCAD.ZoomAllTool()

        Catch ex As System.Exception
            ' Reports the failure tagged with the form flag and this method's name, and does not
            ' rethrow.
            GeneralError(gsFormFlag & " " & System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Works the same way as DrawClothing. The two placemat cases load a fixed drawing and scale it
    ''' from measurements instead of calling a builder.
    ''' </summary>
    Friend Sub DrawAccessories()
        Dim bResult As Boolean = False
        Try

            gActiveCAD.Visible = False
            gActiveCAD.ClearDrawing()

            Select Case udtStyle.StyleName
                Case "Open Tote" : PetAccessories.OpenTote()
                Case "Peek-a-Boo Tote" : PetAccessories.PeekABooTote()
                Case "Travel Bed" : PetAccessories.TravelBed()
                Case "Travel Carrier" : PetAccessories.TravelCarrier()
                Case "Bicycle Carrier" : PetAccessories.BicycleCarrier()
                Case "Hands-free Carrier" : PetAccessories.HandsFreeCarrier()
                Case "Backpack" : PetAccessories.BackpackHarness()
                Case "Treat or Toy Bag" : PetAccessories.TreatBag()
                Case "Dog Placemat"
                    bResult = gActiveCAD.LoadLAS(gsSystemPath & "\Drawings\DogBone.las")
                    ' The dog mat's base length is 10, so the factor is Length/10 rounded to four
                    ' places. Length 15 gives (15-10)/10 = 0.5, plus 1, which is 1.5.
                    ScalePoint.X = Math.Round((udtSetting.Length - 10) / 10, 4) + 1
                    ' The dog mat's base width is 4. Width 4 gives a factor of 1 (no change), and
                    ' Width 6 gives 1.5.
                    ScalePoint.Y = Math.Round((udtSetting.Width - 4) / 4, 4) + 1
                    ' Applies the X and Y factors set just above. The two axes can differ, so the
                    ' mat can stretch unevenly.
                    ScaleSelectedPieces(100, dpP0, ScalePoint)
                    ' Seams are added only when SeamAll is positive. The dog and cat cases differ
                    ' only in the last flag passed here.
                    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
                Case "Cat Placemat"
                    bResult = gActiveCAD.LoadLAS(gsSystemPath & "\Drawings\CatMat.las")
                    ScalePoint.X = Math.Round((udtSetting.Length - 10) / 10, 4) + 1
                    ' The cat mat uses a base width of 6 where the dog mat uses 4. Width 9 gives
                    ' (9-6)/6 = 0.5, plus 1, which is 1.5.
                    ScalePoint.Y = Math.Round((udtSetting.Width - 6) / 6, 4) + 1
                    ScaleSelectedPieces(100, dpP0, ScalePoint)
                    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
                Case "House" : PetAccessories.PetHouse()
                Case "Sofa Bed" : PetAccessories.SofaBed()
                Case "Harness" : PetAccessories.Harness()
            End Select

            gActiveCAD.Visible = True
            gActiveCAD.ZoomAllTool()

        Catch ex As System.Exception
            GeneralError(gsFormFlag & " " & System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Calls the hat builders directly by name, with the same hide, clear, show and zoom sequence
    ''' as the other Draw routines.
    ''' </summary>
    Friend Sub DrawHats()
        Try

            gActiveCAD.Visible = False
            gActiveCAD.ClearDrawing()

            Select Case udtStyle.StyleName
                Case "Sun Hat" : SunHat()
                Case "Beret" : Beret()
                Case "Baseball Hat" : BaseballHat()
                Case "Newsboy Cap" : NewsboyCap()
                Case "Ski Hat" : SkiHat()
                Case "Fedora" : Fedora()
                Case "Chefs Hat" : ChefsHat()
                Case "Sailor Cap" : SailorCap()
                Case "Darted Beret" : DartedBeret()
                Case "Rain Hat" : RainHat()
            End Select

            gActiveCAD.Visible = True
            gActiveCAD.ZoomAllTool()

        Catch ex As System.Exception
            GeneralError(gsFormFlag & " " & System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Picks the pocket builder from PocketName, not StyleName, and can add a flap on top.
    ''' </summary>
    Friend Sub DrawPocket()
        Try

            ' When giFormFlag is 2, gPocketCAD becomes the active drawing and is not cleared, so
            ' the pocket is drawn into the existing pattern. Otherwise the separate pocket drawing
            ' is hidden and emptied first.
            If giFormFlag = 2 Then
                gPocketCAD = gActiveCAD
            Else
                gPocketCAD.Visible = False
                gPocketCAD.ClearDrawing()
            End If

            Select Case udtStyle.PocketName
                Case "Patch" : Call PatchPocket()
                Case "Pleated" : PleatedPocket()
                Case "Chevron" : ChevronPocket()
                Case "Bellows" : BellowsPocket()
                Case "Pouch" : PouchPocket()
                Case "Tulip" : TulipPocket()
                Case "Round" : RoundPocket()
                Case "Slant" : SlantPocket()
                Case "Tucked" : TuckedPocket()
                Case "Accordian" : AccordianPocket()
                Case "Cargo" : SquareCargoPocket()
                Case "Box" : BoxPocket()
                Case "Diamond" : DiamondPocket()
                Case "Tab" : TabPocket()
                Case "Crossover" : CrossoverPocket()
            End Select

            ' Runs after any pocket body, including when PocketName matched no case, so a flap can
            ' be drawn on its own.
            If udtStyle.Flap Then UpperFlap()

            ' In the giFormFlag 2 case this shows and zooms gActiveCAD itself, because the two
            ' names refer to the same surface.
            gPocketCAD.Visible = True
            gPocketCAD.ZoomAllTool()

        Catch ex As System.Exception
            GeneralError(gsFormFlag & " " & System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads one stored applique shape chosen by style name and scales it evenly from a base height
    ''' of 5.
    ''' </summary>
    Friend Sub DrawApplique()
        Dim sFile As String = ""
        Dim bResult As Boolean = False
        Dim dpP1 As New Point2d

        Try

            gActiveCAD.Visible = False
            gActiveCAD.ClearDrawing()

            ' Each name maps to a file under the Applique folder of gsPatternsPath. File names do
            ' not always repeat the display name, for example "5-Pointed Star" maps to Star5.las.
            Select Case udtStyle.StyleName
                Case "Anchor" : sFile = gsPatternsPath & "Applique\Anchor.las"
                Case "Bear" : sFile = gsPatternsPath & "Applique\Bear.las"
                Case "Bird" : sFile = gsPatternsPath & "Applique\Bird.las"
                Case "Bunny" : sFile = gsPatternsPath & "Applique\Bunny.las"
                Case "Bow" : sFile = gsPatternsPath & "Applique\Bow.las"
                Case "Butterfly" : sFile = gsPatternsPath & "Applique\Butterfly.las"
                Case "Cat" : sFile = gsPatternsPath & "Applique\Cat.las"
                Case "Cherries" : sFile = gsPatternsPath & "Applique\Cherries.las"
                Case "Daisy" : sFile = gsPatternsPath & "Applique\Daisy.las"
                Case "Diamond" : sFile = gsPatternsPath & "Applique\Diamond.las"
                Case "Dog" : sFile = gsPatternsPath & "Applique\Dog.las"
                Case "Dogbone" : sFile = gsPatternsPath & "Applique\Dogbone.las"
                Case "Duck" : sFile = gsPatternsPath & "Applique\Duck.las"
                Case "Elephant" : sFile = gsPatternsPath & "Applique\Elephant.las"
                Case "Fish" : sFile = gsPatternsPath & "Applique\Fish.las"
                Case "Heart" : sFile = gsPatternsPath & "Applique\Heart.las"
                Case "Hydrant" : sFile = gsPatternsPath & "Applique\Hydrant.las"
                Case "Lotus" : sFile = gsPatternsPath & "Applique\Lotus.las"
                Case "Mouse" : sFile = gsPatternsPath & "Applique\Mouse.las"
                Case "Moon" : sFile = gsPatternsPath & "Applique\Moon.las"
                Case "Owl" : sFile = gsPatternsPath & "Applique\Owl.las"
                Case "Paw Print" : sFile = gsPatternsPath & "Applique\PawPrint.las"
                Case "Pig" : sFile = gsPatternsPath & "Applique\Pig.las"
                Case "Sewing Machine" : sFile = gsPatternsPath & "Applique\SewingMachine.las"
                Case "Shamrock" : sFile = gsPatternsPath & "Applique\Shamrock.las"
                Case "Sheep" : sFile = gsPatternsPath & "Applique\Sheep.las"
                Case "Snowman" : sFile = gsPatternsPath & "Applique\Snowman.las"
                Case "5-Pointed Star" : sFile = gsPatternsPath & "Applique\Star5.las"
                Case "6-Pointed Star" : sFile = gsPatternsPath & "Applique\Star6.las"
                Case "Tree" : sFile = gsPatternsPath & "Applique\Tree.las"
                Case "Tulip" : sFile = gsPatternsPath & "Applique\Tulip.las"
                Case "Wreath" : sFile = gsPatternsPath & "Applique\Wreath.las"
                ' Unknown names fall back to the anchor shape, so this routine always loads some
                ' drawing, unlike the other Draw routines.
                Case Else : sFile = gsPatternsPath & "Applique\Anchor.las"
            End Select

            ' The result of LoadLAS is stored but not checked before scaling.
            bResult = gActiveCAD.LoadLAS(sFile)

            ' A height of exactly 5 leaves the loaded shape as it is.
            If udtSetting.Height <> 5 Then
                ' Height 8 gives (8-5)/5 = 0.6, plus 1, which is 1.6. The factor equals Height/5
                ' rounded to four places, and Height 0 gives a factor of 0.
                dpP1.X = (Math.Round((udtSetting.Height - 5) / 5, 4) + 1)
                ' Y repeats the X formula, so the shape keeps its proportions.
                dpP1.Y = (Math.Round((udtSetting.Height - 5) / 5, 4) + 1)
                ' Unlike the placemats, this passes 0 and Nothing as the first two arguments.
                ScaleSelectedPieces(0, Nothing, dpP1)
            End If

            gActiveCAD.Visible = True
            gActiveCAD.ZoomAllTool()

        Catch ex As System.Exception
            GeneralError(gsFormFlag & " " & System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub


End Module
