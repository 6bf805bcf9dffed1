''' <summary>
''' Colours of the markings, the chart's gender values, mirroring a piece, and grouping the pieces
''' into blocks. The marking colours differ from every piece colour of modLayerConstants, because
''' AddSeams selects a piece by its layer and colour.
''' </summary>
Module modAAInput
    Friend colMarking As Color = Color.Black
    Friend colSeams As Color = Color.Gray
    Friend colGrainline As Color = Color.Blue
    Friend colBiasGrainline As Color = Color.Magenta
    Friend colHemline As Color = Color.Green
    Friend colMirror As Color = Color.Red
    Friend colPleats As Color = Color.Orange

    ''' <summary>
    ''' udtMeas.Gender: the Tag of frmMeasure's optGender0 ("Male") and optGender1 ("Female").
    ''' </summary>
    Friend Enum enumGender
        Boy = 0
        Girl = 1
    End Enum

    ''' <summary>
    ''' Adds the mirror image of everything on layer iLayer across the line dpP0 to dpP1, keeping the
    ''' original, so a half piece drafted against its centre line becomes the whole piece.
    ''' </summary>
    Friend Sub MirrorPiece(iLayer As Integer, dpP0 As Point2d, dpP1 As Point2d)
        Dim bReturnVal As Boolean = False

        Try
            gActiveCAD.SetPreviewMode(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, iLayer)
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, iLayer, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal Then
                Call MirrorSelectedBP(dpP0, dpP1, True)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Groups each pattern piece (the entities of one layer that are not yet in a block) into a
    ''' block named after the style and the layer, e.g. "Shirt_100". A name already in use gets a
    ''' number added ("Shirt_100_2"). The block is put on the piece's layer. Pieces that are blocks
    ''' already are left as they are.
    ''' </summary>
    Friend Sub CreateBlocks(cad As CADEngine.NET.CADControl)
        Dim bReturnVal As Boolean = False
        Dim bFound As Boolean = False
        Dim lHandle As Long = -1
        Dim lSymbol As Long = -1
        Dim lLayer As Long = -1
        Dim iCount As Integer = 0
        Dim sBaseName As String = ""
        Dim sNewSymName As String = ""
        Dim dictPieces As New SortedDictionary(Of Long, List(Of Long))

        Try
            cad.SetPreviewMode(False)
            bReturnVal = cad.DeSelectAll()

            'Collect the loose entities of each layer
            bFound = cad.First(lHandle)
            Do While bFound
                If cad.IsValid(lHandle) Then
                    If cad.GetKind(lHandle) <> modConstants.objSymbols Then
                        lLayer = cad.GetLayer(lHandle)
                        If Not dictPieces.ContainsKey(lLayer) Then
                            dictPieces.Add(lLayer, New List(Of Long))
                        End If
                        dictPieces(lLayer).Add(lHandle)
                    End If
                End If
                bFound = cad.Next(lHandle)
            Loop

            sBaseName = RemoveSpaces(udtStyle.StyleName & "")
            If sBaseName = "" Then sBaseName = "Piece"

            For Each kvPiece As KeyValuePair(Of Long, List(Of Long)) In dictPieces
                bReturnVal = cad.DeSelectAll()
                For Each lHandle In kvPiece.Value
                    cad.SetSelected(lHandle, True)
                Next

                If cad.IsAnythingSelected() Then
                    sNewSymName = sBaseName & "_" & CStr(kvPiece.Key)
                    iCount = 1
                    Do While cad.FoundSymbolName(sNewSymName)
                        iCount = iCount + 1
                        sNewSymName = sBaseName & "_" & CStr(kvPiece.Key) & "_" & CStr(iCount)
                    Loop

                    bReturnVal = cad.SymbolCreateAutoRefPoint(sNewSymName)
                    If bReturnVal Then
                        bReturnVal = cad.Last(lSymbol)
                        If bReturnVal AndAlso cad.GetKind(lSymbol) = modConstants.objSymbols Then
                            cad.SetLayer(lSymbol, kvPiece.Key)
                        End If
                    End If
                End If
            Next

            bReturnVal = cad.DeSelectAll()
            cad.RedrawTool()
            cad.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same test as CheckForAllBlocksYC, on the canvas passed in: True as soon as a valid entity is
    ''' not a block (a piece is still loose), False when every entity is a block or the drawing is
    ''' empty. frmPrint therefore lays the blocks out (NonOverlapSymbols) only when all pieces are
    ''' blocks. The selection is cleared first.
    ''' </summary>
    Friend Function CheckForAllBlocks(cad As CADEngine.NET.CADControl) As Boolean
        Dim bFound As Boolean = False
        Dim lSymbol As Long = -1

        CheckForAllBlocks = False

        Try
            bFound = cad.DeSelectAll()
            bFound = cad.First(lSymbol)
            Do While bFound
                If cad.IsValid(lSymbol) Then
                    If cad.GetKind(lSymbol) <> modConstants.objSymbols Then
                        CheckForAllBlocks = True
                        Exit Do
                    End If
                End If
                bFound = cad.Next(lSymbol)
            Loop
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Function

End Module
