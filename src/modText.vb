''' <summary>
''' Texts written on the pattern pieces: the piece label (DrawText), the main piece label with the
''' style and chart (DrawStyleText), a one line note (DrawSingleText), "Place on Fold" and "CF".
''' Each text goes on its piece's layer in colMarking (through AddTextBP), so AddSeams, which
''' selects a layer by the piece colour, never takes a text into the seam allowance. The current
''' layer and colour of the drawing are left as the caller set them.
''' </summary>
Module modText

    ''' <summary>
    ''' Height used when udtText.TextHeight is not set (the default frmSettings and frmDesigner give).
    ''' </summary>
    Private Const dDefaultTextHeight As Double = 0.2

    Private Const sFoldlineText As String = "Place on Fold"
    Private Const sCFText As String = "CF"

    ''' <summary>
    ''' Writes sText at pt with the angle (degrees) and height (inches) given, on the current layer,
    ''' coloured colMarking. A height of 0 (settings not loaded) uses the default 0.2.
    ''' </summary>
    Friend Sub AddText(pt As Point2d, sText As String, dAngle As Double, dHeight As Double)
        Try
            If dHeight <= 0 Then dHeight = dDefaultTextHeight
            gActiveCAD.SetTextAngle(-1, DEG2RAD(dAngle))
            gActiveCAD.SetTextHeight(-1, dHeight)
            Call AddTextBP(pt, sText)
            ' Back to level, so a later AddTextBP elsewhere is not written at this angle.
            gActiveCAD.SetTextAngle(-1, 0)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Piece label: the piece name (gsPieceName) and, below it, the chart name.
    ''' </summary>
    Friend Sub DrawText(pt As Point2d, iLayer As Integer)
        Try
            Call WriteLines(pt, iLayer, gsPieceName, udtMeas.PetName)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Main piece label: the style name, the piece name (when it differs from the style name) and
    ''' the chart name, one under the other.
    ''' </summary>
    Friend Sub DrawStyleText(pt As Point2d, iLayer As Integer)
        Dim sStyleName As String = ""

        Try
            sStyleName = udtStyle.StyleName & ""
            If sStyleName = gsPieceName Then
                Call WriteLines(pt, iLayer, sStyleName, udtMeas.PetName)
            Else
                Call WriteLines(pt, iLayer, sStyleName, gsPieceName, udtMeas.PetName)
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' One line only: gsPieceName (a note such as "Leave open for turning" or "Foldline").
    ''' </summary>
    Friend Sub DrawSingleText(pt As Point2d, iLayer As Integer)
        Try
            Call WriteLines(pt, iLayer, gsPieceName)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' "Place on Fold" at pt, turned by iAngle degrees (0 along a horizontal fold, 90 along a
    ''' vertical one).
    ''' </summary>
    Friend Sub DrawFoldlineText(iLayer As Integer, pt As Point2d, iAngle As Integer)
        Try
            Call AddLayerText(pt, sFoldlineText, iAngle, iLayer)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' "CF" at pt, reading up the centre front line (the callers' CF lines are vertical).
    ''' </summary>
    Friend Sub DrawCFText(iLayer As Integer, pt As Point2d)
        Try
            Call AddLayerText(pt, sCFText, 90, iLayer)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the non-empty lines from pt downwards, 1.5 text heights apart, at angle 0.
    ''' </summary>
    Private Sub WriteLines(pt As Point2d, iLayer As Integer, ParamArray sLines() As String)
        Dim dpLine As Point2d = pt

        For Each sLine As String In sLines
            If Not String.IsNullOrEmpty(sLine) Then
                Call AddLayerText(dpLine, sLine, 0, iLayer)
                dpLine.Y = dpLine.Y - (GetTextHeight() * 1.5)
            End If
        Next
    End Sub

    ''' <summary>
    ''' AddText at the settings' height, then moves the new text to iLayer.
    ''' </summary>
    Private Sub AddLayerText(pt As Point2d, sText As String, dAngle As Double, iLayer As Integer)
        Dim lTextHandle As Long = -1
        Dim bReturnVal As Boolean = False

        Call AddText(pt, sText, dAngle, GetTextHeight())
        bReturnVal = gActiveCAD.Last(lTextHandle)
        gActiveCAD.SetLayer(lTextHandle, iLayer)
    End Sub

    Private Function GetTextHeight() As Double
        If udtText.TextHeight > 0 Then
            Return udtText.TextHeight
        End If
        Return dDefaultTextHeight
    End Function

End Module
