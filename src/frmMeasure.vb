''' <summary>
''' Manages saved measurement charts: it lists them, opens one into the editing controls, saves or
''' updates it, deletes it, prints it and attaches a photo. The chart being worked on lives in the
''' shared udtMeas record, and udtMeas.PetName chooses which stored chart the open, check, save and
''' delete routines act on. The shared flags gbChartLoadedFlag and bChartSaved decide whether New
''' clears the form and whether it asks first, and Done refuses to go on unless gbChartLoadedFlag is
''' set. While gbRetailMode is False, delete, save and print are blocked, and Save and Done switch
''' the form back to "Sample_Chart". Whenever a measurement field gains focus, giMeasIndex is set
''' and the help page is rebuilt for that field.
''' </summary>
Public Class frmMeasure
    ''' <summary>
    ''' Starts True so that the combo and Enter handlers ignore the events raised while Load fills
    ''' the controls; it is cleared only in Load's Finally block.
    ''' </summary>
    Private bIsLoading As Boolean = True
    ''' <summary>
    ''' sMsg and iResponse are scratch values shared by every handler that shows a CustomBox.
    ''' </summary>
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Becomes True when a chart is opened during Load or saved; btnNew reads it together with
    ''' gbChartLoadedFlag to decide whether to ask before clearing.
    ''' </summary>
    Dim bChartSaved As Boolean = False
    Dim sHTMLName As String = ""

    Private Sub FrmMeasure_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim bListed As Boolean = False
        Dim iIndex As Integer = 0
        Dim sListed As String = ""

        Try
            bIsLoading = True

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' The previous form flag is copied before gsFormFlag is overwritten with this form's
            ' name.
            gsPrevFormLoadedFlag = gsFormFlag
            giFormFlag = 4
            gsFormFlag = Me.Name

            ' The list and combo boxes are filled first because the loop below searches
            ' lstCharts.Items for the current chart name.
            LoadMeasurementChartControlArrays()
            LoadChartListBox()
            LoadMeasurementsComboBoxes()

            txtDate.Text = Today.ToShortDateString

            gbChartLoadedFlag = False
            ' A chart is reopened only if its name matches a list entry exactly; for example,
            ' PetName "Rex" with the items "Max" and "Rex" selects index 1. An empty name or no
            ' match leaves the form blank and btnDone untouched.
            If udtMeas.PetName <> "" Then

                For iIndex = 0 To lstCharts.Items.Count - 1

                    sListed = lstCharts.Items(iIndex).ToString

                    If sListed = udtMeas.PetName Then

                        bListed = True
                        lstCharts.SelectedIndex = iIndex
                    End If
                Next

                If bListed Then
                    txtChartName.Text = udtMeas.PetName

                    ' Opening a chart that is already stored counts as saved, so New will clear it
                    ' without asking.
                    OpenMeasurementChart()

                    bChartSaved = True
                    btnDone.Enabled = True
                End If
            End If
            frmMain.Cursor = Cursors.Default
            ' Index 0 builds the help page for the first measurement before any field has focus.
            giMeasIndex = 0
            GenerateMeasuresHelpHTML()

            ' If the help file was not produced, a blank page is shown instead of a missing file.
            If System.IO.File.Exists(gsMeasHelpHTML) Then
                webMeasures.Navigate(gsMeasHelpHTML)
            Else
                webMeasures.Navigate("about:blank")
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Runs even after an error, so the cursors are reset and the handlers stop ignoring
            ' events.
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            bIsLoading = False
        End Try

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick

        Dim sName As String = ""

        Try
            If Not gbRetailMode Then
                sMsg = "This program is running in evaluation mode.  Deleting measurement charts has been disabled."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            ' This test reads the name of the chart currently loaded, not the selected item, and
            ' rejects any name containing "Sample".
            If (InstrCount(udtMeas.PetName, "Sample") > 0) Then

                sMsg = "The sample measurement chart cannot be deleted."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            If lstCharts.SelectedItems.Count = 1 Then
                sName = lstCharts.SelectedItem.ToString
            Else
                sMsg = "Please select a chart to delete."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            ' The selected name itself is checked too, but only for an exact match with
            ' "Sample_Chart".
            If sName = "Sample_Chart" Then

                sMsg = "The sample measurement chart cannot be deleted."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            ' The record check runs before PetName is changed to sName, so it checks the chart
            ' already loaded.
            If CheckForMeasurementRecord() Then

                If lstCharts.SelectedItems.Count = 1 Then

                    sMsg = "Delete selected chart " & sName & "?"
                    iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNo)

                    If iResponse = modConstants.MsgYes Then
                        ' PetName is set to the selected name just before the delete, and
                        ' afterwards the sample chart is reopened so the form never shows a
                        ' deleted chart.
                        udtMeas.PetName = sName
                        DeleteMeasurementRecord()

                        udtMeas.PetName = "Sample_Chart"
                        OpenMeasurementChart()

                        txtPetName.Text = udtMeas.PetName
                    End If

                End If
            End If
        Catch ex As Exception
            GeneralError(gsFormFlag & " " & Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick

        Try
            ' Exactly one selected item is required; with none selected, the user is prompted and
            ' nothing opens.
            If lstCharts.SelectedItems.Count = 1 Then
                udtMeas.PetName = lstCharts.SelectedItem.ToString
            Else
                sMsg = "Please select a chart to open."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            OpenMeasurementChart()
        Catch ex As Exception
            GeneralError(gsFormFlag & " " & Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick

        Try
            If Not gbRetailMode Then
                sMsg = "This program is running in evaluation mode.  Saving measurement charts has been disabled."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)

                ' In evaluation mode any edits are dropped by reloading the sample chart.
                udtMeas.PetName = "Sample_Chart"
                OpenMeasurementChart()

                Exit Sub
            End If

            If Trim(txtPetName.Text) = "" Then
                sMsg = "Please enter a chart name."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            udtMeas.PetName = Trim(txtPetName.Text)
            udtMeas.DateEntered = CStr(Today)

            ' Any name containing "Sample" is refused, for example "MySample", and not only the
            ' sample chart itself.
            If InstrCount(udtMeas.PetName, "Sample") > 0 Then
                sMsg = "The sample measurement chart cannot be changed."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            ' The date stored is the one in txtDate, which replaces the value assigned just above.
            udtMeas.DateEntered = txtDate.Text

            ' The controls are read into udtMeas before the record check and the write.
            GetMeasures()

            ' An existing record is updated. A new record is first given the program's current
            ' units, then saved, and then the settings are updated.
            If CheckForMeasurementRecord() Then
                UpdateMeasurementChart()
            Else
                udtMeas.Units = udtGlobal.iUnits
                SaveMeasurementChart()
                Settings.UpdateSettings()
            End If

            udtMeas.Units = udtGlobal.iUnits
            txtPetName.Text = udtMeas.PetName

            gbChartLoadedFlag = True
            bChartSaved = True

            ' The text export runs only after both write paths and after the flags are set.
            SaveMeasurementChartTXT()
        Catch ex As Exception
            GeneralError("Save Chart", ex)
        End Try

    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick

        ' Nothing happens unless a chart is loaded; an unsaved chart needs a Yes before it is
        ' cleared, and the summary pane is blanked with it.
        If Not bIsLoading Then

            If gbChartLoadedFlag And Not bChartSaved Then
                sMsg = "The current measurement chart has not been saved.  Clear the current chart anyway?"
                iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNo)
                If iResponse = modConstants.MsgYes Then
                    ClearChart()
                    webChartSummary.Navigate("about:blank")
                End If
            ElseIf gbChartLoadedFlag And bChartSaved Then
                ClearChart()
                webChartSummary.Navigate("about:blank")
            End If
        End If

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnHome.ItemClick

        ' The form is disposed before the welcome form is shown in the MDI parent.
        Me.Dispose()
        gsFormFlag = "frmWelcome"

        frmWelcome.MdiParent = frmMain
        frmWelcome.WindowState = FormWindowState.Maximized
        frmWelcome.Show()

    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        Try
            If Not gbRetailMode Then
                ' In evaluation mode the sample chart is loaded and nothing is saved before going
                ' back to the welcome form.
                udtMeas.PetName = "Sample_Chart"
                LoadMeasurementChart()
            Else
                If Not gbChartLoadedFlag Then
                    sMsg = "Please create a new chart or load an existing chart."
                    iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                    txtChartName.Focus()
                    Exit Sub
                End If

                ' A Units value of 2 is never blocked. For example, a chart with Units = unCM and
                ' program units unInch shows the centimeters message and stays on this form.
                ' Program units matching neither case fall through to the save.
                If Not (udtMeas.Units = udtGlobal.iUnits) And Not (udtMeas.Units = 2) Then

                    Select Case udtGlobal.iUnits

                        Case modConstants.unInch
                            sMsg = "Measurement chart was saved in centimeters.  " &
                               "Program units are set to inches.  " &
                               "Change program units to centimeters to proceed with this chart."
                            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                            Exit Sub

                        Case modConstants.unCM
                            sMsg = "Measurement chart was saved in inches.  " &
                               "Program units are set to centimeters.  " &
                               "Change program units to inches to proceed with this chart."
                            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                            Exit Sub
                    End Select
                End If

                GetMeasures()

                If CheckForMeasurementRecord() Then
                    UpdateMeasurementChart()
                Else
                    ' Only new records get today's date here; an update keeps the date already in
                    ' the record.
                    udtMeas.DateEntered = CStr(Today)
                    SaveMeasurementChart()
                End If

                Settings.UpdateSettings()
            End If

            Me.Dispose()
            gsFormFlag = "frmWelcome"

            frmWelcome.MdiParent = frmMain
            frmWelcome.WindowState = FormWindowState.Maximized
            frmWelcome.Show()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick

        Try
            If Not gbRetailMode Then
                sMsg = "This program is running in evaluation mode.  Printing has been disabled."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            ' The chart is rendered to HTML first, and printing goes ahead only if that file
            ' exists; it is loaded as a rich-text document, given a page style and a footer with
            ' the chart name, then printed.
            PrintMeasurementsHTML()

            If System.IO.File.Exists(gsMeasChartHTML) Then
                RTFLoadDocument(gsMeasChartHTML)
                SetRTFPageStyle()
                RTFAddPaginationFooter(udtMeas.PetName, True)
                PrintRTFDocument(True)
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub lstCharts_DoubleClick(sender As Object, e As EventArgs) Handles lstCharts.DoubleClick

        ' Same as Open but silent: a double-click with no single selection does nothing.
        If lstCharts.SelectedItems.Count = 1 Then

            udtMeas.PetName = lstCharts.SelectedItems(0).ToString
            OpenMeasurementChart()
        End If

    End Sub

    Private Sub txtChartName_Leave(sender As Object, e As EventArgs) Handles txtChartName.Leave

        'Keep only letters, digits, underscores and spaces
        'in anticipation of becoming a filename

        Dim sAllFileName As String = ""
        Dim sFileName As String = ""

        sAllFileName = txtChartName.Text

        Dim stringBuilder As New System.Text.StringBuilder

        For Each ch As Char In sAllFileName
            ' For example, "Rex's Chart!" becomes "Rexs Chart". Char.IsLetterOrDigit also accepts
            ' non-Latin letters and digits.
            If Char.IsLetterOrDigit(ch) Or ch = "_" OrElse ch = " " Then
                stringBuilder.Append(ch)
            End If
        Next

        sFileName = stringBuilder.ToString()
        txtChartName.Text = sFileName

    End Sub

    Private Sub btnOpenPhoto_Click(sender As Object, e As EventArgs) Handles btnOpen0.Click

        Dim sFileName As String = ""
        Dim sPhotoPath As String = gsSystemPath & "\Charts\Photos\"
        Dim sFileExt As String = ""
        Dim sNewFileName As String = ""

        Try
            CD1.DefaultExt = ".bmp"
            CD1.Filter = "Bitmap (*.bmp)|*.bmp|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG"
            CD1.AddExtension = True
            CD1.FileName = ""

            If CD1.ShowDialog() = DialogResult.OK Then

                sFileName = CD1.FileName

                sFileExt = GetFileExtension(sFileName)
                ' The copy is always named after the chart name plus "_Photo.png", whatever the
                ' source extension; for example, "Rex" gives "Rex_Photo.png" under Charts\Photos.
                sNewFileName = Trim(txtChartName.Text) & "_Photo.png"

                If sFileName <> "" Then

                    udtMeas.Photo = sNewFileName
                    OpenPhoto(sPhotoPath, sNewFileName, sFileName)
                    ' gbUpdateMeasPhoto is raised after the photo name in udtMeas changes.
                    gbUpdateMeasPhoto = True
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub btnClearPhoto_Click(sender As Object, e As EventArgs) Handles btnClear0.Click

        Dim iIndex As Integer
        Dim sPhotoPath As String = gsSystemPath & "\Charts\Photos\"

        Try
            sMsg = "This command cannot be undone. Clear photo?"

            iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNo)
            If iResponse = modConstants.MsgYes Then

                iIndex = CInt(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag)

                picPhoto.Image = Nothing

                ' The file is deleted only when it exists and is not in use, but the photo name is
                ' cleared in either case.
                If System.IO.File.Exists(sPhotoPath & udtMeas.Photo) And Not FileInUse(sPhotoPath & udtMeas.Photo) Then
                    Kill(sPhotoPath & udtMeas.Photo)
                End If

                udtMeas.Photo = ""
                gbUpdateMeasPhoto = True
            End If

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub optGender_Click(sender As Object, e As EventArgs) Handles optGender0.Click, optGender1.Click
        ' Each gender check box carries its gender value in its Tag.
        udtMeas.Gender = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
    End Sub

    Private Sub ComboBoxes(sender As Object, e As EventArgs) Handles cmbBodyLength.SelectedIndexChanged,
        cmbBodyCir.SelectedIndexChanged, cmbNeckCir.SelectedIndexChanged, cmbFLegCir.SelectedIndexChanged,
        cmbBLegCir.SelectedIndexChanged, cmbLegSpan.SelectedIndexChanged

        Dim sCmbName As String = ""
        Dim sCmbValue As String = ""

        Try
            ' During Load the selection events are ignored, so filling the combos does not count
            ' as a user choice.
            If Not bIsLoading Then

                sCmbName = DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit).Name
                sCmbValue = DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit).Text

                ' The control's name tells ComboBoxSelected which measurement its text belongs to.
                ComboBoxSelected(sCmbName, sCmbValue)
            End If
        Catch ex As Exception
            GeneralError(gsFormFlag & " " & Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub


    Private Sub ComboBoxesEnter(sender As Object, e As EventArgs) Handles cmbBodyCir.Enter, cmbBodyLength.Enter,
        cmbBLegCir.Enter, cmbFLegCir.Enter, cmbLegSpan.Enter, cmbNeckCir.Enter

        Dim iCtlIndex As Integer

        If Not bIsLoading Then

            ' Each combo's Tag holds its measurement index, which picks the help page built for
            ' it.
            iCtlIndex = CInt(DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)
            giMeasIndex = iCtlIndex
            GenerateMeasuresHelpHTML()

            If System.IO.File.Exists(gsMeasHelpHTML) Then
                webMeasures.Navigate(gsMeasHelpHTML)
            Else
                webMeasures.Navigate("about:blank")
            End If
        End If
    End Sub

    Private Sub TextBoxesEnter(sender As Object, e As EventArgs) Handles txtWeight.Enter

        If Not bIsLoading Then

            ' The weight box has no Tag lookup; it uses the fixed help index 6.
            giMeasIndex = 6
            GenerateMeasuresHelpHTML()

            If System.IO.File.Exists(gsMeasHelpHTML) Then
                webMeasures.Navigate(gsMeasHelpHTML)
            Else
                webMeasures.Navigate("about:blank")
            End If
        End If

    End Sub

End Class
