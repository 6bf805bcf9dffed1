' Fills the designer's two image galleries, one with the styles of the current accessory category
' and one with pocket styles. LoadMainStyles picks the category from giAccessoryType, sets a
' default udtStyle.StyleName and points the shared sFilePath at that category's drawing folder;
' LoadPocketStyles does the same for the pockets folder and udtStyle.PocketName. Both then walk
' indexes 1 up to the category count. For each index they ask FillGalleryControl or
' FillPocketGallery for a display title and an image base name, then pass them to AddItemToGroup,
' which reads sFilePath to find the PNG. So sFilePath must be set by the loader before items are
' added, and each item's Tag is its 1-based index.
Imports System.IO
Imports CADSystemLibrary.modGlobals
Imports CADSystemLibrary
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.Gallery
Imports DevExpress.Utils.Drawing

Module modPetsDesignerDB
  
    ''' <summary>
    ''' Folder of the current gallery's images, ending in a backslash. It is written by each loader
    ''' and read by AddItemToGroup, so it reflects whichever loader ran last.
    ''' </summary>
    Dim sFilePath As String = ""

    ''' <summary>
    ''' Adds a new group captioned sStyle to galleryStyle and fills it. Existing groups are not
    ''' removed here, so each call appends another group.
    ''' </summary>
    Friend Sub LoadMainStyles(ByVal sStyle As String)
        Dim I As Integer = 0
        Dim sItemImageName As String = ""
        Dim sItemImageTitle As String = ""
        Dim iTag As Integer = -1
        Dim iImageSize As Integer = 150   'gallery item size
        Dim sStyleType As String = ""
        Dim NumStyles As Integer = 0
        Dim MainGrp As New GalleryItemGroup

        ' SingleCheck lets only one style be checked at a time, so the gallery acts as a single
        ' choice.
        galleryStyle.Gallery.ItemCheckMode = ItemCheckMode.SingleCheck
        galleryStyle.Gallery.ItemImageLayout = ImageLayoutMode.ZoomInside
        ' Every item is shown in a 150 by 150 pixel box, with the image zoomed to fit inside it.
        galleryStyle.Gallery.ImageSize = New Size(iImageSize, iImageSize)
        galleryStyle.Gallery.ShowItemText = True

        MainGrp.Caption = sStyle
        galleryStyle.Gallery.Groups.Add(MainGrp)

        ' 1 is Clothing, 2 Accessories, 3 Hats and 4 Applique. The count comes from udtNumStyles,
        ' and the default StyleName is the title FillGalleryControl gives to index 1 of that
        ' category. Any other value leaves sStyleType empty and NumStyles at 0, so the loop below
        ' does not run and the group stays empty.
        Select Case giAccessoryType
            Case 1
                'Clothing (Dogs & Cats)
                sStyleType = "Clothing"
                NumStyles = udtNumStyles.Clothing
                udtStyle.StyleName = "Test Garment"
            Case 3
                sStyleType = "Hats"
                NumStyles = udtNumStyles.Hats
                udtStyle.StyleName = "Sun Hat"
            Case 2
                sStyleType = "Accessories"
                NumStyles = udtNumStyles.Accessories
                udtStyle.StyleName = "Open Tote"
            Case 4
                sStyleType = "Applique"
                NumStyles = udtNumStyles.Applique
                udtStyle.StyleName = "Anchor"
        End Select

        ' For Hats this gives gsSystemPath followed by \Drawings\Designer\Hats\, and
        ' AddItemToGroup then looks for, say, SunHat.png in that folder.
        sFilePath = gsSystemPath & "\Drawings\Designer\" & sStyleType & "\"
        ' populate the Gallery control with data (if any) stored
        For I = 1 To NumStyles
            'add items based on path settings
            FillGalleryControl(sStyleType, I, sItemImageTitle, sItemImageName)
            ' sItemImageTitle and sItemImageName are filled by reference. FillGalleryControl has
            ' no Case Else, so an index beyond its cases keeps the previous iteration's values;
            ' for example, index 29 for Clothing would repeat Paw Protectors. A missing image
            ' falls back to Blank.png. If that is missing too, AddItemToGroup adds nothing, so the
            ' gallery can hold fewer items than NumStyles.
            If System.IO.File.Exists(sFilePath & sItemImageName & ".png") = False Then
                'file not found ....use blank file
                sItemImageName = "Blank"
            End If
            ' The tag is the same 1-based index used as the Case number in FillGalleryControl, so
            ' a checked item's Tag maps back to its style. A skipped item leaves a gap in the tag
            ' sequence.
            iTag = I

            Call AddItemToGroup(MainGrp, sItemImageName, sItemImageTitle, iTag, True)
        Next


    End Sub

      
    ''' <summary>
    ''' Follows the same steps as LoadMainStyles for galleryPockets. It uses udtNumStyles.Pockets as
    ''' the count and has no category choice, and it also appends a new group on every call.
    ''' </summary>
    Friend Sub LoadPocketStyles(ByVal sStyle As String)
        Dim I As Integer = 0
        Dim sItemImageName As String = ""
        Dim sItemImageTitle As String = ""
        Dim iTag As Integer = -1
        Dim iImageSize As Integer = 150   'gallery item size
        Dim PocketGrp As New GalleryItemGroup

        galleryPockets.Gallery.ItemCheckMode = ItemCheckMode.SingleCheck
        galleryPockets.Gallery.ItemImageLayout = ImageLayoutMode.ZoomInside
        galleryPockets.Gallery.ImageSize = New Size(iImageSize, iImageSize)
        galleryPockets.Gallery.ShowItemText = True

        PocketGrp.Caption = sStyle
        galleryPockets.Gallery.Groups.Add(PocketGrp)

        ' This default matches the title FillPocketGallery returns for index 1.
        udtStyle.PocketName = "No Pocket"

        ' This overwrites the folder set by LoadMainStyles. Any later AddItemToGroup call for the
        ' style gallery looks in the pockets folder until LoadMainStyles runs again.
        sFilePath = gsSystemPath & "\Drawings\Designer\Pockets\"

        ' populate the Gallery control with data (if any) stored
        For I = 1 To udtNumStyles.Pockets
            'add items based on path settings
            FillPocketGallery(I, sItemImageTitle, sItemImageName)
            ' As in LoadMainStyles, indexes past the 16 cases of FillPocketGallery repeat the last
            ' title and name, and a missing image falls back to Blank.
            If System.IO.File.Exists(sFilePath & sItemImageName & ".png") = False Then
                'file not found ....use blank file
                sItemImageName = "Blank"
            End If
            iTag = I

            Call AddItemToGroup(PocketGrp, sItemImageName, sItemImageTitle, iTag, True)
        Next
    End Sub

    ''' <summary>
    ''' Maps a category name and a 1-based index to a display title and an image file base name,
    ''' both returned by reference. The category string must match one of the Case labels; an
    ''' unknown category or index leaves both arguments as they were passed in.
    ''' </summary>
    Friend Sub FillGalleryControl(sStyleType As String, iTag As Integer, ByRef sStyleName As String, ByRef sImageName As String)
        Dim sPath As String = ""

        ' Indexes run 1 to 28 for Clothing, 1 to 13 for Accessories, 1 to 10 for Hats and 1 to 32
        ' for Applique. A udtNumStyles count larger than these is not matched here.
        Select Case sStyleType
            Case "Clothing"
                ' The image name is mostly the title with spaces and punctuation removed; for
                ' example, Peek-a-Boo Tote gives PeekABooTote. Some names differ, such as Treat or
                ' Toy Bag giving TreatBag, so a title and its PNG name have to be kept in step by
                ' hand.
                Select Case iTag
                    Case 1
                        sStyleName = "Test Garment"
                        ' Index 1 matches the Clothing default StyleName set in LoadMainStyles, so
                        ' changing one means changing the other.
                        sImageName = "TestGarment"
                    Case 2
                        sStyleName = "Shirt"
                        sImageName = "Shirt"
                    Case 3
                        sStyleName = "Tee Shirt"
                        sImageName = "TeeShirt"
                    Case 4
                        sStyleName = "Tank"
                        sImageName = "Tank"
                    Case 5
                        sStyleName = "Vest"
                        sImageName = "Vest"
                    Case 6
                        sStyleName = "Sweater"
                        sImageName = "Sweater"
                    Case 7
                        sStyleName = "Hoodie"
                        sImageName = "Hoodie"
                    Case 8
                        sStyleName = "Cycle Jacket"
                        sImageName = "CycleJacket"
                    Case 9
                        sStyleName = "Dress"
                        sImageName = "Dress"
                    Case 10
                        sStyleName = "Sundress"
                        sImageName = "Sundress"
                    Case 11
                        sStyleName = "Sailor Dress"
                        sImageName = "SailorDress"
                    Case 12
                        sStyleName = "Party Dress"
                        sImageName = "PartyDress"
                    Case 13
                        sStyleName = "Evening Gown"
                        sImageName = "EveningGown"
                    Case 14
                        sStyleName = "Gathered Skirt"
                        sImageName = "GatheredSkirt"
                    Case 15
                        sStyleName = "Pleated Skirt"
                        sImageName = "PleatedSkirt"
                    Case 16
                        sStyleName = "Pants"
                        sImageName = "Pants"
                    Case 17
                        sStyleName = "Pajamas"
                        sImageName = "Pajamas"
                    Case 18
                        sStyleName = "Union Suit"
                        sImageName = "UnionSuit"
                    Case 19
                        sStyleName = "Rain Coat"
                        sImageName = "RainCoat"
                    Case 20
                        sStyleName = "Winter Coat"
                        sImageName = "WinterCoat"
                    Case 21
                        sStyleName = "Evening Coat"
                        sImageName = "EveningCoat"
                    Case 22
                        sStyleName = "Tuxedo"
                        sImageName = "Tuxedo"
                    Case 23
                        sStyleName = "Cape"
                        sImageName = "Cape"
                    Case 24
                        sStyleName = "Layered Cape"
                        sImageName = "LayeredCape"
                    Case 25
                        sStyleName = "Bow Tie"
                        sImageName = "BowTie"
                    Case 26
                        sStyleName = "Ruffled Collar"
                        sImageName = "RuffledCollar"
                    Case 27
                        sStyleName = "Jester Collar"
                        sImageName = "JesterCollar"
                    Case 28
                        sStyleName = "Paw Protectors"
                        sImageName = "PawProtectors"
                End Select
            Case "Accessories"
                Select Case iTag
                    Case 1
                        ' Index 1 matches the Accessories default StyleName set in LoadMainStyles.
                        sStyleName = "Open Tote"
                        sImageName = "OpenTote"
                    Case 2
                        sStyleName = "Peek-a-Boo Tote"
                        sImageName = "PeekABooTote"
                    Case 3
                        sStyleName = "Travel Bed"
                        sImageName = "TravelBed"
                    Case 4
                        sStyleName = "Travel Carrier"
                        sImageName = "TravelCarrier"
                    Case 5
                        sStyleName = "Bicycle Carrier"
                        sImageName = "BicycleCarrier"
                    Case 6
                        sStyleName = "Hands-free Carrier"
                        sImageName = "HandsFreeCarrier"
                    Case 7
                        sStyleName = "Backpack"
                        sImageName = "BackPack"
                    Case 8
                        sStyleName = "Treat or Toy Bag"
                        sImageName = "TreatBag"
                    Case 9
                        sStyleName = "Dog Placemat"
                        sImageName = "DogPlacemat"
                    Case 10
                        sStyleName = "Cat Placemat"
                        sImageName = "CatPlacemat"
                    Case 11
                        sStyleName = "House"
                        sImageName = "House"
                    Case 12
                        sStyleName = "Sofa Bed"
                        sImageName = "SofaBed"
                    Case 13
                        sStyleName = "Harness"
                        sImageName = "Harness"

                End Select
            Case "Hats"
                Select Case iTag
                    Case 1
                        ' Index 1 matches the Hats default StyleName set in LoadMainStyles.
                        sStyleName = "Sun Hat"
                        sImageName = "SunHat"
                    Case 2
                        sStyleName = "Beret"
                        sImageName = "Beret"
                    Case 3
                        sStyleName = "Darted Beret"
                        sImageName = "DartedBeret"
                    Case 4
                        sStyleName = "Baseball Hat"
                        sImageName = "BaseballHat"
                    Case 5
                        sStyleName = "Newsboy Cap"
                        sImageName = "NewsboyCap"
                    Case 6
                        sStyleName = "Ski Hat"
                        sImageName = "SkiHat"
                    Case 7
                        sStyleName = "Fedora"
                        sImageName = "Fedora"
                    Case 8
                        sStyleName = "Chefs Hat"
                        sImageName = "ChefsHat"
                    Case 9
                        sStyleName = "Sailor Cap"
                        sImageName = "SailorCap"
                    Case 10
                        sStyleName = "Rain Hat"
                        sImageName = "RainHat"
                End Select
            Case "Applique"
                Select Case iTag
                    Case 1
                        ' Index 1 matches the Applique default StyleName set in LoadMainStyles.
                        sStyleName = "Anchor"
                        sImageName = "Anchor"
                    Case 2
                        sStyleName = "Bear"
                        sImageName = "Bear"
                    Case 3
                        sStyleName = "Bird"
                        sImageName = "Bird"
                    Case 4
                        sStyleName = "Bow"
                        sImageName = "Bow"
                    Case 5
                        sStyleName = "Bunny"
                        sImageName = "Bunny"
                    Case 6
                        sStyleName = "Butterfly"
                        sImageName = "Butterfly"
                    Case 7
                        sStyleName = "Cat"
                        sImageName = "Cat"
                    Case 8
                        sStyleName = "Cherries"
                        sImageName = "Cherries"
                    Case 9
                        sStyleName = "Daisy"
                        sImageName = "Daisy"
                    Case 10
                        sStyleName = "Diamond"
                        sImageName = "Diamond"
                    Case 11
                        sStyleName = "Dog"
                        sImageName = "Dog"
                    Case 12
                        sStyleName = "Dogbone"
                        sImageName = "Dogbone"
                    Case 13
                        sStyleName = "Duck"
                        sImageName = "Duck"
                    Case 14
                        sStyleName = "Elephant"
                        sImageName = "Elephant"
                    Case 15
                        sStyleName = "Fish"
                        sImageName = "Fish"
                    Case 16
                        sStyleName = "Heart"
                        sImageName = "Heart"
                    Case 17
                        sStyleName = "Hydrant"
                        sImageName = "Hydrant"
                    Case 18
                        sStyleName = "Lotus"
                        sImageName = "Lotus"
                    Case 19
                        sStyleName = "Mouse"
                        sImageName = "Mouse"
                    Case 20
                        sStyleName = "Moon"
                        sImageName = "Moon"
                    Case 21
                        sStyleName = "Owl"
                        sImageName = "Owl"
                    Case 22
                        sStyleName = "Paw Print"
                        sImageName = "PawPrint"
                    Case 23
                        sStyleName = "Pig"
                        sImageName = "Pig"
                    Case 24
                        sStyleName = "Sewing Machine"
                        sImageName = "SewingMachine"
                    Case 25
                        sStyleName = "Shamrock"
                        sImageName = "Shamrock"
                    Case 26
                        sStyleName = "Sheep"
                        sImageName = "Sheep"
                    Case 27
                        sStyleName = "Snowman"
                        sImageName = "Snowman"
                    Case 28
                        ' The two star image names put the point count after the word Star, the
                        ' reverse of their titles.
                        sStyleName = "5-Pointed Star"
                        sImageName = "Star5"
                    Case 29
                        sStyleName = "6-Pointed Star"
                        sImageName = "Star6"
                    Case 30
                        sStyleName = "Tree"
                        sImageName = "Tree"
                    Case 31
                        sStyleName = "Tulip"
                        sImageName = "Tulip"
                    Case 32
                        sStyleName = "Wreath"
                        sImageName = "Wreath"
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Pocket counterpart of FillGalleryControl for indexes 1 to 16. Index 1, No Pocket, is the
    ''' default that LoadPocketStyles sets, and an index outside 1 to 16 leaves both arguments
    ''' unchanged.
    ''' </summary>
    Friend Sub FillPocketGallery(iTag As Integer, ByRef sStyleName As String, ByRef sImageName As String)
        Select Case iTag
            Case 1
                sStyleName = "No Pocket"
                sImageName = "NoPocket"
            Case 2
                sStyleName = "Accordian"
                sImageName = "Accordian"
            Case 3
                sStyleName = "Bellows"
                sImageName = "Bellows"
            Case 4
                sStyleName = "Box"
                sImageName = "Box"
            Case 5
                sStyleName = "Cargo"
                sImageName = "Cargo"
            Case 6
                sStyleName = "Chevron"
                sImageName = "Chevron"
            Case 7
                sStyleName = "Crossover"
                sImageName = "Crossover"
            Case 8
                sStyleName = "Diamond"
                sImageName = "Diamond"
            Case 9
                sStyleName = "Patch"
                sImageName = "Patch"
            Case 10
                sStyleName = "Pleated"
                sImageName = "Pleated"
            Case 11
                sStyleName = "Pouch"
                sImageName = "Pouch"
            Case 12
                sStyleName = "Round"
                sImageName = "Round"
            Case 13
                sStyleName = "Slant"
                sImageName = "Slant"
            Case 14
                sStyleName = "Tab"
                sImageName = "Tab"
            Case 15
                sStyleName = "Tucked"
                sImageName = "Tucked"
            Case 16
                sStyleName = "Tulip"
                sImageName = "Tulip"

        End Select

    End Sub

    ''' <summary>
    ''' Builds the file name as sFilePath plus sImageName plus .png and adds an item only when that
    ''' file exists, so sFilePath must already point at the right folder. For example, Blank with
    ''' the pockets folder checks Pockets\Blank.png. When the file is absent the call adds nothing.
    ''' </summary>
    Friend Sub AddItemToGroup(ByVal GalleryGrp As GalleryItemGroup, ByVal sImageName As String, ByVal sImageTitle As String, ByVal iTag As Integer, ByVal bEnabled As Boolean)
        Dim itmX As GalleryItem = Nothing, iconFile As Image = Nothing
        Dim sPath As String = ""

        If File.Exists(sFilePath & sImageName & ".png") Then
            iconFile = LoadImageFile(sFilePath & sImageName & ".png")
            ' The item gets the loaded image and sImageTitle as its caption, and its Tag holds the
            ' 1-based index so selection code can identify the style.
            itmX = New GalleryItem(iconFile, sImageTitle, sPath)
            itmX.Tag = iTag
            ' The group receives a new GalleryItem built from itmX, not itmX itself.
            GalleryGrp.Items.Add(New GalleryItem(itmX))
        End If
    End Sub
End Module
