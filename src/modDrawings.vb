' Redraws the shared CAD canvas for the current style. Each of the four Get...Drawing routines
' maps udtStyle.StyleName to a symbol name, places that symbol through PlaceDrawingSymbolBP at
' dpP0, clears the selection, then shows the canvas and calls ZoomAllTool. The routines share the
' module fields, so the point and symbol name left by one call are still there for the next.
' Callers must set udtStyle.StyleName before calling any of them.
Option Explicit On
Option Strict On
Option Compare Binary
Imports DevExpress.XtraEditors

Friend Module modDrawings
  ''' <summary>
  ''' Insertion point handed to PlaceDrawingSymbolBP; the first three routines set it to (0, 0)
  ''' before placing.
  ''' </summary>
  Private dpP0 As Point2D
  ''' <summary>
  ''' Module-level, so it keeps its value between calls and across all four routines.
  ''' </summary>
  Private SymbolName As String = ""
  ''' <summary>
  ''' Holds the result of DeSelectAll; nothing in this module reads it.
  ''' </summary>
  Private bReturnVal As Boolean = False

  Friend Sub GetAccessoryDrawing()
    ' The canvas stays hidden while it is cleared and refilled, and is shown again only after the
    ' symbol is placed.
    gDrawCAD.Visible = False
    gDrawCAD.ClearDrawing()
    dpP0.X = 0.0
    dpP0.Y = 0.0
    ' There is no Case Else here, so an unmatched name keeps the previous SymbolName: after a
    ' "Harness" drawing, an unknown style places "Harness" again, and before any match the empty
    ' string is passed.
    Select Case udtStyle.StyleName
      Case "Open Tote"
        SymbolName = "OpenTote"
      Case "Peek-a-Boo Tote"
        SymbolName = "PeekABooTote"
      Case "Travel Bed"
        SymbolName = "TravelBed"
      Case "Travel Carrier"
        SymbolName = "TravelCarrier"
      Case "Bicycle Carrier"
        SymbolName = "BicycleCarrier"
      Case "Hands-free Carrier"
        SymbolName = "HandsFreeCarrier"
      Case "Backpack"
        SymbolName = "BackPack"
      Case "Treat or Toy Bag"
        SymbolName = "TreatBag"
      Case "Dog Placemat"
        SymbolName = "Dogmat"
      Case "Cat Placemat"
        SymbolName = "Catmat"
      Case "House"
        SymbolName = "House"
      Case "Sofa Bed"
        SymbolName = "SofaBed"
      Case "Harness"
        SymbolName = "Harness"
    End Select
    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
    ' Called after placement so the new symbol is left unselected.
    bReturnVal = gDrawCAD.DeSelectAll()
    gDrawCAD.Visible = True
    ' Called after Visible is set back to True, once the symbol is in place.
    gDrawCAD.ZoomAllTool()
  End Sub

  Friend Sub GetClothingDrawing()
    gDrawCAD.Visible = False
    gDrawCAD.ClearDrawing()
    dpP0.X = 0.0
    dpP0.Y = 0.0
    ' Symbol names do not always follow the display name: "Bow Tie" gives "TiedBowTie" and "Jester
    ' Collar" gives "PointedTie". As with accessories, an unmatched name reuses the last
    ' SymbolName.
    Select Case udtStyle.StyleName
      Case "Shirt"
        SymbolName = "Shirt"
      Case "Tank"
        SymbolName = "Tank"
      Case "Tee Shirt"
        SymbolName = "Tshirt"
      Case "Hoodie"
        SymbolName = "Hoodie"
      Case "Dress"
        SymbolName = "Dress"
      Case "Gathered Skirt"
        SymbolName = "Skirt"
      Case "Vest"
        SymbolName = "Vest"
      Case "Pajamas"
        SymbolName = "Pajamas"
      Case "Rain Coat"
        SymbolName = "Raincoat"
      Case "Sweater"
        SymbolName = "Sweater"
      Case "Winter Coat"
        SymbolName = "WinterCoat"
      Case "Union Suit"
        SymbolName = "UnionSuit"
      Case "Tuxedo"
        SymbolName = "Tuxedo"
      Case "Cape"
        SymbolName = "Cape"
      Case "Sundress"
        SymbolName = "Sundress"
      Case "Pants"
        SymbolName = "Pants"
      Case "Paw Protectors"
        SymbolName = "PawProtectors"
      Case "Evening Coat"
        SymbolName = "EveningCoat"
      Case "Sailor Dress"
        SymbolName = "SailorDress"
      Case "Evening Gown"
        SymbolName = "EveningGown"
      Case "Party Dress"
        SymbolName = "PartyDress"
      Case "Pleated Skirt"
        SymbolName = "PleatedSkirt"
      Case "Cycle Jacket"
        SymbolName = "CycleJacket"
      Case "Layered Cape"
        SymbolName = "LayeredCape"
      Case "Bow Tie"
        SymbolName = "TiedBowTie"
      Case "Ruffled Collar"
        SymbolName = "RuffleTie"
      Case "Jester Collar"
        SymbolName = "PointedTie"
      Case "Test Garment"
        SymbolName = "TestGarment"
    End Select
    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
    bReturnVal = gDrawCAD.DeSelectAll()
    gDrawCAD.Visible = True
    gDrawCAD.ZoomAllTool()
  End Sub
  ''' <summary>
  ''' Same sequence as the accessory and clothing routines, for hat styles, with no fallback for
  ''' unmatched names.
  ''' </summary>
  Friend Sub GetHatsDrawing()
    gDrawCAD.Visible = False
    gDrawCAD.ClearDrawing()
    dpP0.X = 0.0
    dpP0.Y = 0.0
    Select Case udtStyle.StyleName
      Case "Sun Hat"
        SymbolName = "SunHat"
      Case "Beret"
        SymbolName = "Beret"
      Case "Baseball Hat"
        SymbolName = "BaseballHat"
      Case "Newsboy Cap"
        SymbolName = "NewsboyCap"
      Case "Ski Hat"
        SymbolName = "SkiHat"
      Case "Fedora"
        SymbolName = "Fedora"
      Case "Chefs Hat"
        SymbolName = "ChefsHat"
      Case "Darted Beret"
        SymbolName = "DartedBeret"
      Case "Sailor Cap"
        SymbolName = "SailorCap"
      Case "Rain Hat"
        SymbolName = "RainHat"
    End Select
    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
    bReturnVal = gDrawCAD.DeSelectAll()
    gDrawCAD.Visible = True
    gDrawCAD.ZoomAllTool()
  End Sub
  ''' <summary>
  ''' Unlike the other three, this routine neither hides the canvas first nor resets dpP0, so the
  ''' symbol goes at whatever point the earlier calls left.
  ''' </summary>
  Friend Sub GetAppliqueDrawing()
    gDrawCAD.ClearDrawing()
    Select Case udtStyle.StyleName
      Case "Anchor"
        SymbolName = "Anchor"
      Case "Bear"
        SymbolName = "Bear"
      Case "Bird"
        SymbolName = "Bird"
      Case "Bow"
        SymbolName = "Bow"
      Case "Bunny"
        SymbolName = "Bunny"
      Case "Butterfly"
        SymbolName = "Butterfly"
      Case "Cat"
        SymbolName = "Cat"
      Case "Cherries"
        SymbolName = "Cherries"
      Case "Daisy"
        SymbolName = "Daisy"
      Case "Diamond"
        SymbolName = "Diamond"
      Case "Dog"
        SymbolName = "Dog"
      Case "Dogbone"
        SymbolName = "Dogbone"
      Case "Duck"
        SymbolName = "Duck"
      Case "Elephant"
        SymbolName = "Elephant"
      Case "Fish"
        SymbolName = "Fish"
      Case "Heart"
        SymbolName = "Heart"
      Case "Hydrant"
        SymbolName = "Hydrant"
      Case "Lotus"
        SymbolName = "Lotus"
      Case "Mouse"
        SymbolName = "Mouse"
      Case "Moon"
        SymbolName = "Moon"
      Case "Owl"
        SymbolName = "Owl"
      Case "Paw Print"
        SymbolName = "PawPrint"
      Case "Pig"
        SymbolName = "Pig"
      Case "Sewing Machine"
        SymbolName = "SewingMachine"
      Case "Shamrock"
        SymbolName = "Shamrock"
      Case "Sheep"
        SymbolName = "Sheep"
      Case "Snowman"
        SymbolName = "Snowman"
      Case "5-Pointed Star"
        SymbolName = "Star5"
      Case "6-Pointed Star"
        SymbolName = "Star6"
      Case "Tree"
        SymbolName = "Tree"
      Case "Tulip"
        SymbolName = "Tulip"
      Case "Wreath"
        SymbolName = "Wreath"
      ' The fallback means an unknown applique name always draws "Anchor" rather than reusing the
      ' previous symbol.
      Case Else
        SymbolName = "Anchor"
    End Select
    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
    bReturnVal = gDrawCAD.DeSelectAll()
    gDrawCAD.Visible = True
    gDrawCAD.ZoomAllTool()
  End Sub
End Module
