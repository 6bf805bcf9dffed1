''' <summary>
''' Reads and writes integer tags held in entity XData slots, so special pattern entities can be
''' marked and found again later. Each Set routine writes a fixed value into a slot, and the
''' matching Check routine looks for that same value: slot 5 holds the role tag, slot 4 a copy
''' count, slot 0 the file marker, slot 1 a name tag and slot 2 a body side. The layer checks all
''' filter the active drawing to one layer, walk its selection and stop at the first match. They
''' finish with the filter off and nothing selected. The mirror and bias checks return line
''' endpoints through the shared gdpP0 and gdpP1 points.
''' </summary>
Module modAAConvertXData

    'CHECKS THE SPECIFIED LAYER FOR A MIRROR LINE
    'Returns boolean
    Friend Function CheckForMirrorLine(ByVal lLayerNum As Long) As Boolean
        ' Returns True only when some entity on the layer has 202 in slot 5, the value
        ' SetMirrorLineXData writes. Any selection the caller had is cleared first and is not
        ' restored.
        Dim bRtn As Boolean = False
        Dim bRet As Boolean = False
        Dim lEHandle As Long = -1
        Dim lXDataTag As Long = 0
        Dim lNumSelected As Long = 0

        CheckForMirrorLine = False

        gActiveCAD.SetPreviewMode(False)
        bRtn = gActiveCAD.DeSelectAll

        ''FILTER BY LAYER AND GET THE MIRROR LINE
        gActiveCAD.SetLayer(-1, lLayerNum)
        ' The filter is set and activated before SelectAll so that only entities on lLayerNum join
        ' the selection. Without it the walk would test every entity in the drawing.
        bRet = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)

        bRtn = gActiveCAD.SelectAll
        lNumSelected = gActiveCAD.GetSelectionCount

        bRtn = gActiveCAD.FirstSelected(lEHandle)
        Do While bRtn
            lXDataTag = gActiveCAD.GetXData(lEHandle, 5)
            If (lXDataTag = 202) Then
                CheckForMirrorLine = True
                'GET THE COORDINATES OF THE LINE
                GetPointBP(lEHandle, 0, gdpP0)
                GetPointBP(lEHandle, 1, gdpP1)
                Exit Do
            End If

            bRtn = gActiveCAD.NextSelected(lEHandle)
        Loop

        ' Cleanup clears the filter, empties the selection and turns preview back on, so later
        ' tools start with no filter and nothing selected.
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        bRtn = gActiveCAD.DeSelectAll
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Function

    'CHECKS THE SPECIFIED LAYER FOR A FLIP ONLY OBJECT
    'Returns boolean
    Friend Function CheckForFlipOnly(ByVal lLayerNum As Long) As Boolean
        Dim bRtn As Boolean = False
        Dim bRet As Boolean = False
        Dim lEHandle As Long = -1
        Dim lXDataTag As Long = 0

        CheckForFlipOnly = False

        gActiveCAD.SetPreviewMode(False)
        bRtn = gActiveCAD.DeSelectAll

        ''FILTER BY LAYER AND GET THE FLIPONLY LINE
        gActiveCAD.SetLayer(-1, lLayerNum)
        bRet = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)

        bRtn = gActiveCAD.SelectAll
        bRtn = gActiveCAD.FirstSelected(lEHandle)
        Do While bRtn
            lXDataTag = gActiveCAD.GetXData(lEHandle, 5)
            ' 212 is the value SetFlipOnlyXData writes. Unlike the mirror and bias checks, no
            ' coordinates are read here.
            If (lXDataTag = 212) Then
                CheckForFlipOnly = True

                'DON'T NEED A REGION FOR THIS OBJECT
                Exit Do
            End If

            bRtn = gActiveCAD.NextSelected(lEHandle)
        Loop

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        bRtn = gActiveCAD.DeSelectAll
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Function

    'CHECKS THE SPECIFIED LAYER FOR A BIAS GRAINLINE
    'Returns boolean
    Friend Function CheckForBiasGrainLine(ByVal lLayerNum As Long) As Boolean
        Dim bRtn As Boolean = False
        Dim bRet As Boolean = False
        Dim lEHandle As Long = -1
        Dim lXDataTag As Long = 0
        Dim lNumSelected As Long = 0

        CheckForBiasGrainLine = False

        gActiveCAD.SetPreviewMode(False)
        bRtn = gActiveCAD.DeSelectAll

        ''FILTER BY LAYER AND GET THE BIAS GRAINLINE
        gActiveCAD.SetLayer(-1, lLayerNum)
        bRet = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)

        bRtn = gActiveCAD.SelectAll
        lNumSelected = gActiveCAD.GetSelectionCount

        bRtn = gActiveCAD.FirstSelected(lEHandle)
        Do While bRtn
            lXDataTag = gActiveCAD.GetXData(lEHandle, 5)
            ' Matches the 211 written by SetBiasLineXData and overwrites the shared gdpP0 and
            ' gdpP1 with the matching line's endpoints. If CheckForMirrorLine and then this check
            ' both succeed, only the bias endpoints remain.
            If (lXDataTag = 211) Then
                CheckForBiasGrainLine = True
                'GET THE COORDINATES OF THE LINE
                GetPointBP(lEHandle, 0, gdpP0)
                GetPointBP(lEHandle, 1, gdpP1)
                Exit Do
            End If

            bRtn = gActiveCAD.NextSelected(lEHandle)
        Loop

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        bRtn = gActiveCAD.DeSelectAll
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Function

    'CHECKS THE SPECIFIED LAYER FOR A DO NOT COPY TEXT ENTITY
    'Returns boolean
    Friend Function CheckForDoNotCopy(ByVal lLayerNum As Long) As Boolean
        Dim bRtn As Boolean = False
        Dim bRet As Boolean = False
        Dim lEHandle As Long = -1
        Dim lXDataTag As Long = 0
        Dim lNumSelected As Long = 0

        CheckForDoNotCopy = False

        gActiveCAD.SetPreviewMode(False)
        bRtn = gActiveCAD.DeSelectAll

        ''FILTER BY LAYER AND GET THE DO NOT COPY
        gActiveCAD.SetLayer(-1, lLayerNum)
        bRet = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)

        bRtn = gActiveCAD.SelectAll
        lNumSelected = gActiveCAD.GetSelectionCount

        bRtn = gActiveCAD.FirstSelected(lEHandle)
        Do While bRtn
            lXDataTag = gActiveCAD.GetXData(lEHandle, 5)
            ' 204 comes from SetDoNotCopyXData. Only its presence on the layer matters, so the
            ' walk stops at the first hit.
            If (lXDataTag = 204) Then
                CheckForDoNotCopy = True
                Exit Do
            End If

            bRtn = gActiveCAD.NextSelected(lEHandle)
        Loop

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        bRtn = gActiveCAD.DeSelectAll
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Function

    'CHECKS FOR NUMBER OF COPIES
    'Returns boolean
    Friend Function CheckForNumCopies(ByVal lLayerNum As Long, ByRef iNumCopies As Long) As Boolean
        Dim bRtn As Boolean = False
        Dim bRet As Boolean = False
        Dim lEHandle As Long = -1
        Dim lXDataTag As Long = 0
        Dim lNumSelected As Long = 0

        CheckForNumCopies = False

        gActiveCAD.SetPreviewMode(False)
        bRtn = gActiveCAD.DeSelectAll

        ''FILTER BY LAYER AND GET THE QUANTITY FIELD
        gActiveCAD.SetLayer(-1, lLayerNum)
        bRet = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)

        bRtn = gActiveCAD.SelectAll
        lNumSelected = gActiveCAD.GetSelectionCount

        bRtn = gActiveCAD.FirstSelected(lEHandle)
        Do While bRtn
            lXDataTag = gActiveCAD.GetXData(lEHandle, 5)

            If (lXDataTag = 205) Then
                CheckForNumCopies = True
                ' The count is read from slot 4, where SetNumCopiesXData stores it beside the 205
                ' tag. SetNumCopiesXData(h, 3) makes this return True with iNumCopies = 3. With no
                ' 205 entity, iNumCopies keeps the value the caller passed.
                iNumCopies = gActiveCAD.GetXData(lEHandle, 4)
                Exit Do
            End If

            bRtn = gActiveCAD.NextSelected(lEHandle)
        Loop

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        bRtn = gActiveCAD.DeSelectAll
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Function

    'CHECKS THE PATTERN SYMBOL FOR A VERTICAL GRAINLINE
    'Returns boolean
    Friend Function CheckForGrainLine(ByVal SymHandle As Integer) As Boolean
        Dim sPatName As String = ""
        Dim bRet As Boolean = False
        Dim lEHandle As Long = -1
        Dim lXDataTag As Long = 0
        Dim lLayer As Long = -1
        Dim dpP0 As Point2d
        Dim dpP1 As Point2d
        Dim bIsGrainLine As Boolean = False

        ' Walks the entities inside the symbol's definition rather than the selection.
        ' SetDefSection points First/Next at the block named by the symbol, and SetEntitySection
        ' at the end switches back, so the two calls must stay paired.
        sPatName = gActiveCAD.GetSymbolName(SymHandle)
        bRet = gActiveCAD.SetDefSection(sPatName)

        bRet = gActiveCAD.First(lEHandle)
        Do While (bRet)
            lLayer = gActiveCAD.GetLayer(lEHandle)
            lXDataTag = gActiveCAD.GetXData(lEHandle, 5)

            If (lXDataTag = 203) Then
                GetPointBP(lEHandle, 0, dpP0)
                GetPointBP(lEHandle, 1, dpP1)

                ' Only the first 203-tagged entity is judged, and vertical means both endpoints
                ' have exactly equal X. (4,0)-(4,12) gives True, while (4,0)-(4.001,12), or no 203
                ' entity at all, gives False.
                If dpP0.X = dpP1.X Then
                    bIsGrainLine = True
                End If

                Exit Do
            End If

            bRet = gActiveCAD.Next(lEHandle)
        Loop

        bRet = gActiveCAD.SetEntitySection()

        Return bIsGrainLine

    End Function

    'SETS THE MIRROR LINE'S NEW XDATA
    Friend Sub SetMirrorLineXData(ByVal lEHandle As Long)
        Dim bRet As Boolean = False
        bRet = gActiveCAD.SetXData(lEHandle, 5, 202)
        ' The colour changes together with the tag. The do-not-copy and flip-only setters change
        ' only the tag.
        gActiveCAD.SetColor(lEHandle, colMirror)
    End Sub

    'SETS THE BIAS GRAINLINE'S NEW XDATA
    Friend Sub SetBiasLineXData(ByVal lEHandle As Long)
        Dim bRet As Boolean = False
        bRet = gActiveCAD.SetXData(lEHandle, 5, 211)
        gActiveCAD.SetColor(lEHandle, colBiasGrainline)
    End Sub

    'SETS THE DO NOT COPY ENTITIES NEW XDATA
    Friend Sub SetDoNotCopyXData(ByVal lEHandle As Long)
        Dim bRet As Boolean = False
        bRet = gActiveCAD.SetXData(lEHandle, 5, 204)
    End Sub

    'SETS THE FLIP ONLY ENTITIES NEW XDATA
    Friend Sub SetFlipOnlyXData(ByVal lEHandle As Long)
        Dim bRet As Boolean = False
        bRet = gActiveCAD.SetXData(lEHandle, 5, 212)
    End Sub

    'SETS THE NUMBERCOPIES
    Friend Sub SetNumCopiesXData(ByVal lEHandle As Long, ByVal iNumCopies As Integer)
        Dim bRet As Boolean = False
        bRet = gActiveCAD.SetXData(lEHandle, 5, 205)
        ' Tag and count go into separate slots, 5 and 4, which is the pair CheckForNumCopies reads
        ' back.
        bRet = gActiveCAD.SetXData(lEHandle, 4, iNumCopies)
    End Sub

    'SETS THE WDF FILE TYPE XDATA
    Friend Sub SetWDFXData(ByVal lEHandle As Long)
        Dim bRet As Boolean = False
        ' Slot 0 holding 201 is what IsFileWDFFile searches for.
        bRet = gActiveCAD.SetXData(lEHandle, 0, 201)
    End Sub

    'SETS THE PATTERN NAME XDATA
    Friend Sub SetPatternNameXData(ByVal lEHandle As Long)
        Dim bRet As Boolean = False
        bRet = gActiveCAD.SetXData(lEHandle, 1, 206)
    End Sub

    'SETS THE BODY SIDE XDATA
    Friend Sub SetBodySideXData(ByVal lEHandle As Long, ByVal iBodySide As Integer)
        Dim bRet As Boolean = False
        ' The value is stored in slot 2 with no range check, and GetBodySideXData reads the same
        ' slot.
        bRet = gActiveCAD.SetXData(lEHandle, 2, iBodySide)
    End Sub

    'GETS THE BODY SIDE XDATA
    Friend Sub GetBodySideXData(ByVal lEHandle As Long, ByRef iBodySide As Long)
        Dim bRet As Boolean = False
        iBodySide = gActiveCAD.GetXData(lEHandle, 2)
    End Sub

    'CHECKS IF THE CURRENT DRAWING IS A WDF FILE
    Friend Function IsFileWDFFile(ByVal gCAD As CADEngine.NET.CADControl) As Boolean
        ' Uses the control passed in rather than gActiveCAD. It selects everything with no layer
        ' filter and stops at the first entity whose slot 0 holds 201. Any existing selection is
        ' lost.
        Dim bRet As Boolean = False
        Dim bRtn As Boolean = False
        Dim lEHandle As Long = -1
        Dim lXDataTag As Long = 0
        Dim lNumSelected As Long = 0

        IsFileWDFFile = False

        gCAD.SetPreviewMode(False)
        bRtn = gCAD.DeSelectAll

        ''SELECT ALL AND CHECK THE XDATA
        bRtn = gCAD.SelectAll

        bRtn = gCAD.FirstSelected(lEHandle)
        Do While bRtn
            lXDataTag = gCAD.GetXData(lEHandle, 0)
            If (lXDataTag = 201) Then
                IsFileWDFFile = True
                Exit Do
            End If

            bRtn = gCAD.NextSelected(lEHandle)
        Loop

        bRtn = gCAD.DeSelectAll
        gCAD.RedrawTool()
        gCAD.SetPreviewMode(True)

    End Function

End Module
