' Shows a saved layout full-screen in the CAD control and reports the length of whatever the user
' selects. On load it reads Temp.las, places the pocket layout just to the right of it when one
' exists, explodes every entity, purges unused data and zooms to fit. While selection events fire,
' the summed length of selected lines and arcs goes to the command label. Done closes the view,
' clears gbFullScreenFlag (set true during load) and brings back the designer.
Option Strict Off
Option Explicit On

Imports CADEngine.NET
Imports System.IO
Imports System.Reflection.MethodBase

Public Class frmFullScreen
    Dim ReturnVal As Boolean = False
    Dim bIsLoading As Boolean = True
    Dim sFileName As String = Nothing
    ''' <summary>
    ''' Bounds of the loaded layout, read after zooming to the full selection.
    ''' </summary>
    Dim MaxZoom, MinZoom As Point2d
    ''' <summary>
    ''' Point at which the pocket is merged; only X is set here, so Y keeps its default.
    ''' </summary>
    Dim dpP0 As Point2d

    Private Sub frmFullScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            sFileName = gsSystemPath & "\Contents\Temp.las"
            If File.Exists(sFileName) Then
                ReturnVal = CADAll.LoadLAS(sFileName)
            End If
            If Not CADAll.IsDrawingEmpty Then
                ReturnVal = CADAll.SelectAll
                CADAll.ZoomSelectedTool()
                GetCurrentZoomBP(MinZoom, MaxZoom)
                ' The pocket starts one drawing unit past the layout's right edge, e.g. a right
                ' edge at 40.0 puts it at X 41.0; for an empty drawing dpP0 stays unset.
                MaxZoom.X = MaxZoom.X + 1.0#
                dpP0.X = MaxZoom.X
            End If

            'Add the pocket, if any, to the full layout
            sFileName = gsSystemPath & "\Contents\TempPocket.las"
            If File.Exists(sFileName) And gbPocketExistsFlag = True Then
                CADAll.MergeDXFWithPoint(sFileName, dpP0.X, dpP0.Y)
            End If
            CADAll.InterceptCommand(True)
            CADAll.SetPreviewMode(False)
            'explode all entities in the layout
            ReturnVal = CADAll.SelectAll
            If ReturnVal = True Then
                CADAll.ExplodeTool()
            End If
            CADAll.UnloadUnusedSymbolDefinitions()
            CADAll.PurgeErased()
            gbFullScreenFlag = True
            CADAll.DelayZoomAllTool(10) 'Zoom all screen
        Catch ex As Exception
            GeneralError(GetCurrentMethod.Name, ex)
        Finally
            Me.Cursor = Cursors.Default
            bIsLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Walks the selection with FirstSelected/NextSelected for GetSelectionCount steps and sums
    ''' only line and arc lengths.
    ''' </summary>
    Private Sub GetSelectedLengths()
        Dim ReturnVal As Boolean = False
        Dim lCurrentEntity As Long = -1
        Dim dLineLength, dArcLength As Double
        Dim lEntityType As Long = -1
        Dim dTotalLength As Double = Nothing
        Dim lSelectionCount As Long = Nothing
        Dim lCounter As Long = Nothing
        Dim sMsg As String = ""
        Dim lEntityLayer As Long = -1

        ''determine if the user made multiple selections
        lSelectionCount = CADAll.GetSelectionCount

        'get the first selected object
        ReturnVal = CADAll.FirstSelected(lCurrentEntity)
        'loop through selection list, to list length of all objects

        For lCounter = 0 To lSelectionCount - 1
            lEntityType = CADAll.GetKind(lCurrentEntity)
            If lEntityType = modConstants.objLines Then
                'get length of entity
                ReturnVal = CADAll.EntityLength(lCurrentEntity, dLineLength)
                ' The other length is reset so a value from the previous entity is not added
                ' again.
                dArcLength = 0
            ElseIf lEntityType = modConstants.objArcs Then
                'get length of entity
                ReturnVal = CADAll.EntityLength(lCurrentEntity, dArcLength)
                dLineLength = 0
            Else
                ' Entities of any other kind add nothing to the total.
                dLineLength = 0
                dArcLength = 0
            End If
            'accumulate length
            dTotalLength = dTotalLength + dLineLength + dArcLength
            lEntityLayer = CADAll.GetLayerIndex(lCurrentEntity)
            'move to next selected object
            ReturnVal = CADAll.NextSelected(lCurrentEntity)
        Next 'lCounter

        ' The total is scaled by dUnits and rounded to 3 places, e.g. a line of 2.0 plus an arc of
        ' 1.5 with dUnits 25.4 gives 88.9.
        sMsg = "Length of selected objects: " & Math.Round(dTotalLength * udtGlobal.dUnits, 3)
        lblCmd.Text = sMsg
    End Sub
    ''' <summary>
    ''' Escape cancels the active command and tool, redraws, and clears the length shown.
    ''' </summary>
    Private Sub CADAll_OnEscapeKey() Handles CADAll.EscapeKey
        CADAll.ClearCommand()
        CADAll.AbortTool()
        CADAll.RedrawTool()
        lblCmd.Text = ""
    End Sub

    Private Sub CADAll_OnSelectObject() Handles CADAll.SelectObjectEvent
        GetSelectedLengths()
    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles tbHelp.ItemClick
        frmHelp.ShowDialog()
    End Sub

    Private Sub btnZoomAll_ItemClick(sender As Object, e As EventArgs) Handles tbZA.ItemClick
        CADAll.ZoomAllTool()
    End Sub

    Private Sub btnZoomWin_ItemClick(sender As Object, e As EventArgs) Handles tbZW.ItemClick
        CADAll.ZoomWindowTool()
    End Sub

    Private Sub lblSave_Click(sender As Object, e As EventArgs)
        Dim sFileName As String = gsSystemPath & "\Contents\FullScreen.las"
        ReturnVal = CADAll.SaveLAS(sFileName)
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        ' The form is disposed first; the remaining steps use only globals and the designer form.
        Me.Dispose()
        gbFullScreenFlag = False
        KillTempFiles()
        frmDesigner.MdiParent = frmMain
        frmDesigner.WindowState = FormWindowState.Maximized
        frmDesigner.Show()
    End Sub
    Private Sub btnSelect_CheckedChanged(sender As Object, e As EventArgs) Handles chkSE.CheckedChanged
        Dim ReturnVal As Boolean = chkSE.Checked
        ' When checked, new picks add to the current selection.
        CADAll.SetAddToSelection(ReturnVal)
    End Sub
End Class
