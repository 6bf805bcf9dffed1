Imports ZennoNo
Imports ZennoNo.My

''' <summary>
''' Measurement charts (frmMeasure): keep, open, save, delete, photograph and print a pet's chart.
''' </summary>
Public Class ChartTests

    ''' <summary>
    ''' A Windows Forms timer is raised by the UI message loop, so its Tick still fires while a
    ''' modal dialog is open. OpenMeasure restarts it every 100 ms for the whole test.
    ''' </summary>
    Private WithEvents tmrDialogs As Timer
    ''' <summary>
    ''' The path the Tick handler types into the dialog. It stays empty unless a test sets it, as
    ''' the photo test does before clicking btnOpen0.
    ''' </summary>
    Private sPickFile As String = ""

    ''' <summary>Opens the chart screen as Home's Measurements button does.</summary>
    Private Function OpenMeasure() As frmMeasure
        Dim main = StartProgram()
        Dim home = MyProject.Forms.frmWelcome
        home.MdiParent = main
        home.Show()
        home.btnMeasurements.PerformClick()
        Pump()
        ' ChartIsSavedWithPhotoReopenedChosenAndDeleted calls OpenMeasure twice. Without this
        ' stop, the first timer would keep ticking beside the new one and both would answer the
        ' same dialog.
        If tmrDialogs IsNot Nothing Then tmrDialogs.Stop()
        tmrDialogs = New Timer With {.Interval = 100}
        tmrDialogs.Start()
        Return MyProject.Forms.frmMeasure
    End Function

    ''' <summary>Answers the photo file dialog with sPickFile.</summary>
    Private Sub tmrDialogs_Tick(sender As Object, e As EventArgs) Handles tmrDialogs.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Visible Then Continue For
            If f.GetType.Name = "DialogForm" Then
                ' Text set on a DropDownList combo box can only pick an existing item, so the path
                ' goes into the first editable combo box. First throws if no such box or no Open
                ' button is found.
                AllControls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = sPickFile
                AllControls(f).OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Tests change shared program state, and this restores it so the next test starts from the
    ''' sample: retail mode off, units back to 0, Sample_Chart loaded and the settings written. The
    ''' forms are disposed before the state is reset.
    ''' </summary>
    Private Sub CloseMeasure(frm As frmMeasure)
        tmrDialogs.Stop()
        StopClosingPreviews()
        frm.Dispose()
        For Each home In Application.OpenForms.OfType(Of frmWelcome).ToList
            home.Dispose()
        Next
        gbRetailMode = False
        udtGlobal.iUnits = 0
        udtMeas.PetName = "Sample_Chart"
        LoadMeasurementChart()
        Settings.UpdateSettings()
    End Sub

    ''' <summary>Enters a chart's name and measurements as the user types them.</summary>
    Private Sub EnterChart(frm As frmMeasure, sName As String, iBodyLength As Integer, sNotes As String)
        ' New runs first, so the form's fields are cleared before anything is typed. The other
        ' measurements are fixed, so charts made here differ only in name, body length and notes.
        ClickBar(frm, "New")
        frm.txtChartName.Text = sName
        frm.cmbBodyLength.Text = iBodyLength.ToString
        frm.cmbBodyCir.Text = "20"
        frm.cmbNeckCir.Text = "11"
        frm.cmbFLegCir.Text = "6"
        frm.cmbBLegCir.Text = "7"
        frm.cmbLegSpan.Text = "3"
        frm.txtWeight.Text = "14"
        frm.txtNotes.Text = sNotes
    End Sub

    Private Function Listed(frm As frmMeasure) As String()
        ' The items are read in list order, and the tests compare whole arrays, so order counts.
        ' The expected arrays list names alphabetically, for example {"Rusty", "Sample_Chart",
        ' "Ziggy"}.
        Return Enumerable.Range(0, frm.lstCharts.Items.Count).Select(Function(i) frm.lstCharts.Items(i).ToString).ToArray
    End Function

    Private Sub OpenFromList(frm As frmMeasure, sName As String)
        ' A name that is not listed gives an index of -1, which leaves no chart selected when Open
        ' is clicked.
        frm.lstCharts.SelectedIndex = Array.IndexOf(Listed(frm), sName)
        ClickBar(frm, "Open")
    End Sub

    <Fact>
    Public Sub ChartIsSavedWithPhotoReopenedChosenAndDeleted()
        Dim frm = OpenMeasure()
        ' Retail mode is set after OpenMeasure. With it off, Save, Delete and Print are refused,
        ' as EvaluationRefusesSaveDeleteAndPrintAndDoneKeepsTheSample shows.
        gbRetailMode = True
        AnswerMessages(2)
        Try
            Dim sPhotos = Path.Combine(gsSystemPath, "Charts", "Photos")
            sPickFile = Path.Combine(Path.GetTempPath(), "ChartTestsDog.png")
            Using bmp As New Bitmap(960, 720)
                bmp.Save(sPickFile, Imaging.ImageFormat.Png)
            End Using

            EnterChart(frm, "Biscuit", 18, "Short coat")
            ClickControl(frm.optGender1)
            ' btnOpen0 opens the file dialog, and the timer answers it with sPickFile.
            frm.btnOpen0.PerformClick()
            Pump()
            ClickBar(frm, "Save")

            ' Saving copies the photo into Charts\Photos as <name>_Photo.png and writes
            ' <name>_Chart.txt under Charts.
            Assert.True(File.Exists(Path.Combine(sPhotos, "Biscuit_Photo.png")))
            Assert.True(File.Exists(Path.Combine(gsSystemPath, "Charts", "Biscuit_Chart.txt")))
            Assert.Contains("Biscuit", Listed(frm))

            ' Another chart, then Biscuit again: its fields and its photo come back from the table.
            OpenFromList(frm, "Sample_Chart")
            Assert.Equal("Sample measurement chart", frm.txtNotes.Text)
            OpenFromList(frm, "Biscuit")
            Assert.Equal("18", frm.cmbBodyLength.Text)
            Assert.Equal("14", frm.txtWeight.Text)
            Assert.Equal("Short coat", frm.txtNotes.Text)
            Assert.True(frm.optGender1.Checked)
            Assert.Equal("Biscuit_Photo.png", udtMeas.Photo)
            Assert.Equal(240, frm.picPhoto.Image.Width)

            ' Done makes it the designer's chart, which the next start loads.
            ClickBar(frm, "Done")
            ' PetName is cleared before LoadSettings, so the name read back can only have come
            ' from the saved settings.
            udtMeas.PetName = ""
            Settings.LoadSettings()
            Assert.Equal("Biscuit", udtMeas.PetName)
            Assert.Equal(18, udtMeas.BodyLength)

            ' Delete asks, removes the chart and falls back to the sample.
            frm = OpenMeasure()
            OpenFromList(frm, "Biscuit")
            ClickBar(frm, "Delete")
            Assert.Contains("Delete selected chart Biscuit?", Messages)
            Assert.DoesNotContain("Biscuit", Listed(frm))
            Assert.Equal("Sample_Chart", frm.txtChartName.Text)
            Assert.Null(frm.picPhoto.Image)
        Finally
            ' The Finally block runs even after a failed assertion. DeleteMeasurementRecord acts
            ' on udtMeas.PetName, so the name is set first, and Biscuit's record is removed either
            ' way.
            udtMeas.PetName = "Biscuit"
            DeleteMeasurementRecord()
            CloseMeasure(frm)
        End Try
    End Sub

    <Fact>
    Public Sub PrintWritesTheChartPageAndShowsThePreview()
        Dim frm = OpenMeasure()
        gbRetailMode = True
        AnswerMessages(0)
        Try
            Dim sPage = Path.Combine(gsSystemPath, "Contents", "HTML", "Chart.htm")
            ' File.Delete does not throw when the file is absent. Deleting first proves that Print
            ' itself wrote the page checked below.
            File.Delete(sPage)
            Dim lstPreview = ClosePreviewWhenShown()

            ClickBar(frm, "Print")

            Assert.Contains("Body Measurements: Sample_Chart", File.ReadAllText(sPage))
            Assert.NotEmpty(lstPreview)
            Assert.Equal(DevExpress.Drawing.Printing.DXPaperKind.Letter, frm.rtfEdit.Document.Sections(0).Page.PaperKind)
            ' No message at all may appear while printing in retail mode.
            Assert.Empty(Messages)
        Finally
            CloseMeasure(frm)
        End Try
    End Sub

    <Fact>
    Public Sub EvaluationRefusesSaveDeleteAndPrintAndDoneKeepsTheSample()
        Dim frm = OpenMeasure()
        gbRetailMode = False
        AnswerMessages(0)
        Try
            EnterChart(frm, "Pepper", 12, "")
            ClickBar(frm, "Save")
            ClickBar(frm, "Delete")
            ClickBar(frm, "Print")
            ' The messages come in click order: Save, Delete, then Print. Each is refused on its
            ' own.
            Assert.Equal({"This program is running in evaluation mode.  Saving measurement charts has been disabled.",
                          "This program is running in evaluation mode.  Deleting measurement charts has been disabled.",
                          "This program is running in evaluation mode.  Printing has been disabled."}, Messages)
            Assert.DoesNotContain("Pepper", Listed(frm))

            ClickBar(frm, "Done")
            ' In evaluation mode Done does not make Pepper the chart; Sample_Chart stays, and the
            ' form closes.
            Assert.Equal("Sample_Chart", udtMeas.PetName)
            Assert.True(frm.IsDisposed)
        Finally
            CloseMeasure(frm)
        End Try
    End Sub

    <Fact>
    Public Sub SaveRefusesSampleAndEmptyNames()
        Dim frm = OpenMeasure()
        gbRetailMode = True
        AnswerMessages(0)
        Try
            EnterChart(frm, "", 12, "")
            ClickBar(frm, "Save")
            EnterChart(frm, "   ", 12, "")
            ClickBar(frm, "Save")
            EnterChart(frm, "My Sample Dog", 12, "")
            ClickBar(frm, "Save")

            ' An empty name and a blank-only name give the same message. "My Sample Dog" is
            ' refused as the sample, so more names are refused than the exact name Sample_Chart.
            Assert.Equal({"Please enter a chart name.", "Please enter a chart name.", "The sample measurement chart cannot be changed."}, Messages)
            Assert.Equal({"Sample_Chart"}, Listed(frm))
        Finally
            CloseMeasure(frm)
        End Try
    End Sub

    <Fact>
    Public Sub ListShowsChartsOfTheProgramUnitsAndTheSample()
        Dim frm = OpenMeasure()
        gbRetailMode = True
        AnswerMessages(0)
        Try
            EnterChart(frm, "Inchy", 12, "")
            ClickBar(frm, "Save")
            udtGlobal.iUnits = 1
            udtGlobal.dUnits = 2.54
            EnterChart(frm, "Metric", 30, "")
            ClickBar(frm, "Save")
            ' Inchy was saved under units 0, so with units 1 only Metric and the sample are
            ' listed.
            Assert.Equal({"Metric", "Sample_Chart"}, Listed(frm))
            ' Weight is no length: it comes back and prints as typed, not through centimetres.
            OpenFromList(frm, "Metric")
            Assert.Equal("14", frm.txtWeight.Text)
            PrintMeasurementsHTML()
            ' With dUnits 2.54, a weight treated as a length would print as 35.56 (14 × 2.54)
            ' rather than 14.
            Assert.Contains(">14</div>", File.ReadAllText(gsMeasChartHTML))

            udtGlobal.iUnits = 0
            ' The list is refilled here, so it is read again under units 0 and shows Inchy instead
            ' of Metric.
            LoadChartListBox()
            Assert.Equal({"Inchy", "Sample_Chart"}, Listed(frm))
        Finally
            ' CloseMeasure resets iUnits but not dUnits, so the factor is restored here.
            udtGlobal.dUnits = 1
            For Each sName In {"Inchy", "Metric"}
                udtMeas.PetName = sName
                DeleteMeasurementRecord()
            Next
            CloseMeasure(frm)
        End Try
    End Sub

    <Fact>
    Public Sub SavingAnExistingNameUpdatesItAndDeleteTakesTheSelectedChart()
        Dim frm = OpenMeasure()
        gbRetailMode = True
        AnswerMessages(2)
        Try
            EnterChart(frm, "Rusty", 12, "first")
            ClickBar(frm, "Save")
            EnterChart(frm, "Rusty", 15, "second")
            ClickBar(frm, "Save")
            EnterChart(frm, "Ziggy", 9, "")
            ClickBar(frm, "Save")

            ' Rusty was saved twice but is listed once: the second save replaced the first, as the
            ' values 15 and "second" below show.
            Assert.Equal({"Rusty", "Sample_Chart", "Ziggy"}, Listed(frm))
            OpenFromList(frm, "Rusty")
            Assert.Equal("15", frm.cmbBodyLength.Text)
            Assert.Equal("second", frm.txtNotes.Text)
            ' A chart without notes does not keep the notes of the chart shown before.
            OpenFromList(frm, "Ziggy")
            Assert.Equal("", frm.txtNotes.Text)

            ' With Ziggy open, Rusty is selected and deleted: the question and the delete name Rusty.
            frm.lstCharts.SelectedIndex = 0
            ClickBar(frm, "Delete")
            Assert.Equal({"Delete selected chart Rusty?"}, Messages)
            Assert.Equal({"Sample_Chart", "Ziggy"}, Listed(frm))
        Finally
            For Each sName In {"Rusty", "Ziggy"}
                udtMeas.PetName = sName
                DeleteMeasurementRecord()
            Next
            CloseMeasure(frm)
        End Try
    End Sub

    <Fact>
    Public Sub ValuesOfTheEarlierChartPickedAfterNewAreSaved()
        Dim frm = OpenMeasure()
        gbRetailMode = True
        AnswerMessages(2)
        Try
            OpenFromList(frm, "Sample_Chart")
            Dim sFLeg = frm.cmbFLegCir.Text, sBLeg = frm.cmbBLegCir.Text
            ClickBar(frm, "New")
            ' New resets the leg lists to "0". The sample's values are then picked again by index,
            ' not typed, to check that a selection made after New is what Save stores.
            Assert.Equal("0", frm.cmbFLegCir.Text)
            ' The user picks in two lists the items Sample_Chart had selected.
            frm.cmbFLegCir.SelectedIndex = frm.cmbFLegCir.FindStringExact(sFLeg)
            frm.cmbBLegCir.SelectedIndex = frm.cmbBLegCir.FindStringExact(sBLeg)
            frm.txtChartName.Text = "Patch"
            ClickBar(frm, "Save")

            OpenFromList(frm, "Patch")
            Assert.Equal({sFLeg, sBLeg}, {frm.cmbFLegCir.Text, frm.cmbBLegCir.Text})
        Finally
            udtMeas.PetName = "Patch"
            DeleteMeasurementRecord()
            CloseMeasure(frm)
        End Try
    End Sub

End Class
