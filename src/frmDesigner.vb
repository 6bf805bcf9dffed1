' Drives the pattern designer window, where the user picks a garment or accessory style and a
' pocket from ribbon galleries and views the result on three CAD controls: CAD1 for the main
' pattern, CAD2 for symbol definitions, CAD3 for the pocket. Load wires these controls into the
' shared globals gActiveCAD, gDrawCAD and gPocketCAD, then fills the combos and galleries. Gallery
' clicks, menu buttons and combo changes write into the shared udtStyle and udtSetting records and
' hand off to the enable and draw routines. The bIsLoading flag keeps change handlers quiet until
' Load has finished.
Imports System.ComponentModel.Design
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars.Ribbon
Imports System.IO
Imports CADEngine.NET
Imports System.Windows.Forms

Public Class frmDesigner
  ''' <summary>
  ''' Starts True so combo and flap change events raised while Load fills controls are ignored;
  ''' Load's Finally block clears it.
  ''' </summary>
  Private bIsLoading As Boolean = True
  Private sMsg As String = ""
  Private iResponse As Integer = 0
  ''' <summary>
  ''' Caption-style name of the current accessory type, derived from giAccessoryType and passed to
  ''' LoadMainStyles.
  ''' </summary>
  Private sAccessoryType As String = ""
  ''' <summary>
  ''' Set once the save access code is accepted; it also lets CAD1 selections report segment
  ''' lengths.
  ''' </summary>
  Private bSaveClickedFlag As Boolean = False
  Private SymbolFile As String = ""
  Private ReturnVal As Boolean = False
  Private bChartSaved As Boolean = False

  Private Sub frmDesigner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      bIsLoading = True
      LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

      ' These assignments must come before SetCADProperties, which configures the controls through
      ' gDrawCAD and gPocketCAD.
      gActiveCAD = CAD1
      gDrawCAD = CAD2
      gPocketCAD = CAD3

      giFormFlag = 1
      Text = "Create Patterns"
      ' Default seam allowance, in the same scale that the combo handler stores.
      udtSetting.SeamAll = 0.5 'set default seam allowance
      'Build control arrays
      LoadDesignerControlArrays()
      'Set cad display properties
      SetCADProperties()
      'Fill Combo Boxes
      FillComboBoxes()
      sAccessoryType = GetAccessoryTypeForDesigner(giAccessoryType)
      udtStyle.Style = 1
      udtStyle.StyleType = giAccessoryType
      udtStyle.PocketName = ""
      udtStyle.Flap = False

      'Set how many styles each of the style galleries will contain
      udtNumStyles.Clothing = 28
      udtNumStyles.Accessories = 13
      udtNumStyles.Hats = 10
      udtNumStyles.Pockets = 15
      udtNumStyles.Applique = 32

      'Load the gallery with the styles - main and pocket
      LoadMainStyles(sAccessoryType)
      LoadPocketStyles("No Pocket")
      'Enable controls
      EnableControls()
      txtChartName.Caption = "Chart Name: " & udtMeas.PetName
    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    Finally
      Cursor = Cursors.Default
      frmMain.Cursor = Cursors.Default
      ' Runs in Finally so all three views are rezoomed and bIsLoading is cleared even if a
      ' loading step throws.
      CAD1.DelayZoomAllTool(50)
      CAD2.DelayZoomAllTool(50)
      CAD3.DelayZoomAllTool(50)
      bIsLoading = False
    End Try
  End Sub

  Private Sub frmDesigner_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    ' On minimize, the docker, full screen and help windows are closed if their flags say they are
    ' open; otherwise every CAD view is rezoomed to the new size.
    If WindowState = FormWindowState.Minimized Then
      If gbShowDocker Then frmDocker.Close()
      If gbFullScreenFlag Then frmFullScreen.Close()
      If gbShowHelp Then frmHelp.Close()
    Else
      CAD1.ZoomAllTool()
      CAD2.ZoomAllTool()
      CAD3.ZoomAllTool()
    End If
  End Sub

#Region "Toolbar"

#End Region

#Region "Galleries"
  Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
    'Get the segment length of the selected object
    If bSaveClickedFlag Then
      gActiveCAD = CAD1
      GetSelectedLengths()
    End If
  End Sub
  Private Sub Gallery_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.GalleryItemClickEventArgs) Handles galleryStyle.Gallery.ItemClick
    'When the style gallery is clicked, get the style that was picked
    Dim sGroup, sCaption As String

    sGroup = e.Item.GalleryGroup.Caption
    sCaption = e.Item.Caption

    ' Maps the clicked item's group caption to the type code: Clothing 1, Accessories 2, Hats 3,
    ' Applique 4. Any other group leaves giAccessoryType unchanged, but the style name is still
    ' taken from the caption.
    Select Case sGroup
      Case "Hats"
        giAccessoryType = 3
      Case "Accessories"
        giAccessoryType = 2
      Case "Applique"
        giAccessoryType = 4
      Case "Clothing"
        giAccessoryType = 1
    End Select
    udtStyle.StyleName = sCaption

    EnableControls()
  End Sub
  Private Sub PocketGallery_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.GalleryItemClickEventArgs) Handles galleryPockets.Gallery.ItemClick
    'User clicks on a new type of pocket
    Dim sGroup, sCaption As String

    sGroup = e.Item.GalleryGroup.Caption
    sCaption = e.Item.Caption

    ' CAD3 is active only while EnablePocketControls runs, then CAD1 becomes active again so later
    ' tools act on the main pattern.
    gPocketCAD = CAD3
    gActiveCAD = CAD3   'needed for drawing tools to work

    udtStyle.PocketName = sCaption
    EnablePocketControls()

    gActiveCAD = CAD1   'needed for drawing tools to work
  End Sub
  ''' <summary>
  ''' Shared by both galleries. The checked item gets white bold captions and an unchecked one black
  ''' regular, set for the normal, pressed and hovered states so the look does not change with the
  ''' mouse.
  ''' </summary>
  Private Sub Gallery_ItemCheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.GalleryItemEventArgs) Handles galleryStyle.Gallery.ItemCheckedChanged, galleryPockets.Gallery.ItemCheckedChanged
    'Highlight the checked gallery item and reset the others
    Dim checkedItems As List(Of GalleryItem) = e.Gallery.GetCheckedItems()
    If checkedItems.Contains(e.Item) Then
      e.Item.AppearanceCaption.Normal.ForeColor = Color.White
      e.Item.AppearanceCaption.Pressed.ForeColor = Color.White
      e.Item.AppearanceCaption.Hovered.ForeColor = Color.White
      e.Item.AppearanceCaption.Normal.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
      e.Item.AppearanceCaption.Pressed.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
      e.Item.AppearanceCaption.Hovered.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Else
      e.Item.AppearanceCaption.Normal.ForeColor = Color.Black
      e.Item.AppearanceCaption.Pressed.ForeColor = Color.Black
      e.Item.AppearanceCaption.Hovered.ForeColor = Color.Black
      e.Item.AppearanceCaption.Normal.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
      e.Item.AppearanceCaption.Pressed.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
      e.Item.AppearanceCaption.Hovered.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    End If
  End Sub
  Private Sub mnuStyles_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnClothing.ItemClick, btnAccessories.ItemClick, btnHats.ItemClick, btnApplique.ItemClick
    ' The button Tag holds the numeric type code. Clicking the type already shown does nothing, so
    ' the gallery is reloaded only on a real change.
    If CInt(e.Item.Tag) <> giAccessoryType Then
      giAccessoryType = CInt(e.Item.Tag)
      sAccessoryType = GetAccessoryTypeForDesigner(giAccessoryType)
      udtStyle.StyleType = giAccessoryType
      'Reset the style gallery using the new style type
      ResetStyles()
    End If
  End Sub
  Private Sub ResetStyles()
    Try
      frmMain.Cursor = Cursors.WaitCursor
      ' Removes the gallery's first group before refilling it for the new type; if no group exists
      ' the call throws, and GeneralError reports it.
      galleryStyle.Gallery.Groups.RemoveAt(0)
      LoadMainStyles(sAccessoryType)
      EnableControls()
    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    Finally
      Cursor = Cursors.Default
      frmMain.Cursor = Cursors.Default
    End Try
  End Sub

#End Region

#Region "Settings"

#End Region

  Private Sub SetCADProperties()
    Dim sFile As String = Nothing
    Dim bReturnValue As Boolean = False

    'Initialize cad control variables
    udtText.FontName = "Verdana"
    udtText.TextHeight = 0.2


    ' The same display setup is applied to all three controls: no auto focus, construction or
    ' handle points, preview mode on and scroll bars hidden.
    CAD1.SetAutoFocus(False)
    CAD1.SetConstructionPoint(False)
    CAD1.SetHandlePoint(False)
    CAD1.SetPreviewMode(True)
    'Disable cad scroll bars
    CAD1.ShowScrollBars(False)

    'Initialize drawing CAD control variables
    gDrawCAD.SetAutoFocus(False)
    gDrawCAD.SetConstructionPoint(False)
    gDrawCAD.SetHandlePoint(False)
    gDrawCAD.SetPreviewMode(True)
    'Disable cad scroll bars
    gDrawCAD.ShowScrollBars(False)

    'Initialize Pocket CAD control variables
    gPocketCAD.SetAutoFocus(False)
    gPocketCAD.SetConstructionPoint(False)
    gPocketCAD.SetHandlePoint(False)
    gPocketCAD.SetPreviewMode(True)
    gPocketCAD.ShowScrollBars(False)

    'Draw the symbols on the drawing cad so that handles are assigned
    gDrawCAD.ClearDrawing()
    gDrawCAD.PurgeErased()
    gDrawCAD.UnloadUnusedSymbolDefinitions()
    'Main Symbols
    sFile = gsSystemPath & "\Drawings\WTPetSymbols.las"
    If File.Exists(sFile) Then
      bReturnValue = gDrawCAD.LoadDXFDefs(sFile)
    End If
    'Applique Symbols
    sFile = gsDrawingsPath & "AppliqueSymbols.las"
    If File.Exists(sFile) Then
      bReturnValue = gDrawCAD.LoadDXFDefs(sFile)
    End If

  End Sub
  Private Sub ComboBoxes(sender As Object, e As EventArgs) Handles cmbLength.SelectedIndexChanged, cmbWidth.SelectedIndexChanged, cmbDepth.SelectedIndexChanged, cmbHeight.SelectedIndexChanged, cmbCircum.SelectedIndexChanged, cmbSeams.SelectedIndexChanged, cmbCollarWidth.SelectedIndexChanged, cmbPktHeight.SelectedIndexChanged, cmbPktWidth.SelectedIndexChanged, cmbLegLength.SelectedIndexChanged
    ' All listed combos share this handler. The seam allowance is always re-read from cmbSeams,
    ' whichever combo fired, before ComboBoxSelected redraws using the sender's name and text.
    If bIsLoading Then Exit Sub
    Dim sCmb As String = CType(sender, ComboBoxEdit).Name
    Dim sCmbText As String = CType(sender, ComboBoxEdit).Text
    'Get value into udtSetting
    Select Case udtGlobal.iUnits
      Case modConstants.unInch
        udtSetting.SeamAll = CDbl(cmbSeams.Text)
      ' Metric choices are mapped to fixed values on the inch scale; for example a choice of 1.3
      ' stores 0.5, and 3.0 stores 1.0. A value not in this list leaves SeamAll unchanged.
      Case modConstants.unCM
        Select Case CDbl(cmbSeams.Text)
          Case Is = 0
            udtSetting.SeamAll = 0
          Case Is = 0.3
            udtSetting.SeamAll = 0.125
          Case Is = 0.6
            udtSetting.SeamAll = 0.25
          Case Is = 1.0
            udtSetting.SeamAll = 0.375
          Case Is = 1.3
            udtSetting.SeamAll = 0.5
          Case Is = 1.6
            udtSetting.SeamAll = 0.625
          Case Is = 2.0
            udtSetting.SeamAll = 0.75
          Case Is = 2.5
            udtSetting.SeamAll = 0.875
          Case Is = 3.0
            udtSetting.SeamAll = 1.0
        End Select
    End Select

    'Draw the changes
    ComboBoxSelected(sCmb, sCmbText)
  End Sub
  Private Sub chkFlap_CheckedChanged(sender As Object, e As EventArgs) Handles chkFlap.CheckedChanged
    If bIsLoading Then Exit Sub
    'Save flap setting and draw the pattern
    udtStyle.Flap = chkFlap.Checked
    ' DrawPocket works on gActiveCAD, so CAD3 is swapped in for the redraw and CAD1 restored
    ' afterwards.
    gActiveCAD = CAD3
    DrawPocket()
    gActiveCAD = CAD1
  End Sub
  Private Sub lblSave_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles lblSave.ItemClick
    Dim bResult As Boolean = False
    Dim sFile As String = ""
    Dim iResponse As Integer = 0
    Dim iAccessType As Integer = 0

    Try
      ' The code is asked for only until it has been entered correctly once. Non-numeric input or
      ' a wrong number ends the click without saving and leaves the flag unset.
      If Not bSaveClickedFlag Then 'Ask for access code to save patterns
        If Not Integer.TryParse(InputBox("Enter Admin Access Code", udtGlobal.ProgramTitle), iResponse) Then
          Exit Sub
        End If
        If iResponse <> 1961 Then
          Exit Sub
        End If
      End If
      bSaveClickedFlag = True

      ' Preview mode is switched off on the active control before CAD1 is written to a .las file
      ' named after the current style in the Contents folder.
      gActiveCAD.SetPreviewMode(False)
      sFile = gsSystemPath & "\Contents\" & udtStyle.StyleName & ".las"
      bResult = CAD1.SaveLAS(sFile)

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    End Try
  End Sub
  Private Sub tabAll_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
    Dim sFile As String = ""
    Dim dLastPatternTime As Long = 0
    Dim dCurrentPatternTime As Long = 0
    Dim sPngFile As String = gsSystemPath & "\Contents\HTM\Images\sketch.png"

    Try
      ' The patterns tab needs no work. Opening the summary tab records whether CAD1 holds any
      ' drawing, runs HTMLDesignSettings, then shows the summary page if that file exists.
      If e.Page Is tabAll.TabPages(0) Then 'Patterns page
      ElseIf e.Page Is tabAll.TabPages(1) Then 'Summary page
        If Not CAD1.IsDrawingEmpty() Then
          gbPatternsExistFlag = True
        Else
          gbPatternsExistFlag = False
        End If

        sFile = gsSystemPath & "\Contents\HTML\Summary.htm"
        HTMLDesignSettings()
        If File.Exists(sFile) Then
          webSummary.Navigate(sFile)
        End If
      End If
    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    End Try

  End Sub

  Private Sub ToolbarButtons(sender As Object, e As ItemClickEventArgs) Handles tbHome.ItemClick, tbHelp.ItemClick, tbNext.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick, tbFullScreen.ItemClick, tbExit.ItemClick, tbGuideSheet.ItemClick
    ' Every toolbar button goes to GarmentToolbars by its Tag; Home and Next also dispose this
    ' form afterwards.
    GarmentToolbars(CStr(e.Item.Tag))
    Select Case e.Item.Tag.ToString
      Case "tbHome"
        Dispose()
      Case "tbNext"
        Dispose()
    End Select
  End Sub

End Class
