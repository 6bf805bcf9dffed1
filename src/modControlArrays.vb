' Keeps module-wide references to controls that live on the measurement, print, guide sheet, help
' and designer forms, so shared code can work with whichever form is active through one fixed set
' of names. Each Load sub copies one form's controls into these fields. Several fields are set by
' more than one loader, among them rtfEdit, ctrlPrintLink, ctrlPrintSys, CAD1 and CAD2; these end
' up pointing at the form whose loader ran most recently. A form's loader therefore has to run
' before code relies on these fields for that form, and again after another form's loader has
' replaced them.
Imports CADEngine
Imports CADEngine.NET
Imports CADSystemLibrary
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraBars.Ribbon

Module modControlArrays
    ''' <summary>
    ''' The bound 2 gives slots 0 through 2; LoadMeasurementChartControlArrays fills slots 0 and 1
    ''' from the form's two gender options.
    ''' </summary>
    Friend GenderBtns(2) As CheckEdit
    Friend CADAll As CADControl

    Friend cmbLength As ComboBoxEdit
    Friend cmbWidth As ComboBoxEdit
    Friend cmbDepth As ComboBoxEdit
    Friend cmbHeight As ComboBoxEdit
    Friend cmbCircum As ComboBoxEdit
    Friend cmbSeams As ComboBoxEdit
    Friend cmbCollarWidth As ComboBoxEdit
    Friend cmbLegLength As ComboBoxEdit
    Friend cmbPktWidth As ComboBoxEdit
    Friend cmbPktHeight As ComboBoxEdit
    Friend chkFlap As CheckEdit


    'MEASUREMENT CONTROL ARRAYS----------------------------------------------------
    Friend txtPetName As FocusedTextBox.FocusedTextBox
    Friend txtNotes As FocusedTextBox.FocusedTextBox
    Friend txtDate As FocusedTextBox.FocusedTextBox
    Friend txtWeight As FocusedTextBox.FocusedTextBox
    Friend lstCharts As ImageListBoxControl
    Friend picMeasPhoto As PictureBox

    ' New Measure Fields
    Friend cmbNeckCir As ComboBoxEdit
    Friend cmbBodyLength As ComboBoxEdit
    Friend cmbLegSpan As ComboBoxEdit
    Friend cmbFLegCir As ComboBoxEdit
    Friend cmbBLegCir As ComboBoxEdit
    Friend cmbBodyCir As ComboBoxEdit

    'DESIGNER CONTROL ARRAYS-----------------------------------------------
    Friend galleryStyle As GalleryControl
    Friend galleryPockets As GalleryControl
    Friend navNext As DevExpress.XtraBars.BarButtonItem
    Friend chkSort As DevExpress.XtraBars.BarCheckItem
    ''' <summary>
    ''' CAD1 and CAD2 are set by both LoadPrintArrays and LoadDesignerControlArrays. On the print
    ''' form, CAD1 takes that form's CADAll control. CAD3 is set only from the designer form.
    ''' </summary>
    Friend CAD1 As CADControl
    Friend CAD2 As CADControl
    Friend CAD3 As CADControl
    Friend webSummary As Windows.Forms.WebBrowser
    Friend webChartSummary As WebBrowser

    'HELP DOCUMENTATION ARRAYS----------------------------------------------
    Friend tvGlossary As Windows.Forms.TreeView
    Friend tvIndex As Windows.Forms.TreeView
    Friend tvArticles As Windows.Forms.TreeView
    Friend tvVideos As Windows.Forms.TreeView
    ''' <summary>
    ''' rtfEdit, ctrlPrintLink and ctrlPrintSys are reassigned by four loaders, so editing or
    ''' printing through them acts on the last form loaded.
    ''' </summary>
    Friend rtfEdit As RichEditControl

    'PRINTVIEW PRINTING---------------------------------------------------------
    Friend ctrlPrintLink As DevExpress.XtraPrinting.PrintableComponentLink
    Friend ctrlPrintSys As DevExpress.XtraPrinting.PrintingSystem

    Friend Sub LoadMeasurementChartControlArrays()
        ' txtPetName is bound to the form's txtChartName box, so code using txtPetName works on
        ' the chart name box.
        txtPetName = frmMeasure.txtChartName
        txtDate = frmMeasure.txtDate
        txtNotes = frmMeasure.txtNotes
        lstCharts = frmMeasure.lstCharts
        picMeasPhoto = frmMeasure.picPhoto
        GenderBtns(0) = frmMeasure.optGender0
        GenderBtns(1) = frmMeasure.optGender1

        cmbBodyLength = frmMeasure.cmbBodyLength
        cmbBodyCir = frmMeasure.cmbBodyCir
        cmbNeckCir = frmMeasure.cmbNeckCir
        cmbFLegCir = frmMeasure.cmbFLegCir
        cmbBLegCir = frmMeasure.cmbBLegCir
        cmbLegSpan = frmMeasure.cmbLegSpan

        txtWeight = frmMeasure.txtWeight
        rtfEdit = frmMeasure.rtfEdit
        ctrlPrintLink = frmMeasure.PrintableComponentLink1
        ctrlPrintSys = frmMeasure.PrintingSystem1
        webChartSummary = frmMeasure.webChartSummary
    End Sub

    Friend Sub LoadPrintArrays()
        ' CAD1 is taken from the print form's CADAll control, which replaces any designer control
        ' it referred to before.
        CAD1 = frmPrint.CADAll
        CAD2 = frmPrint.CAD2
        rtfEdit = frmPrint.rtfEdit
        ctrlPrintLink = frmPrint.PrintableComponentLink1
        ctrlPrintSys = frmPrint.PrintingSystem1
    End Sub

    Friend Sub LoadGuideSheetControlArrays()
        rtfEdit = frmGuideSheet.rtfEdit
        ctrlPrintLink = frmGuideSheet.PrintableComponentLink1
        ctrlPrintSys = frmGuideSheet.PrintingSystem1
    End Sub

    Friend Sub LoadHelpControlArrays()
        tvIndex = frmHelp.tvIndex
        tvArticles = frmHelp.tvArticles
        tvVideos = frmHelp.tvVideos
        tvGlossary = frmHelp.tvGlossary
        rtfEdit = frmHelp.rtfEdit
        ctrlPrintLink = frmHelp.PrintableComponentLink1
        ctrlPrintSys = frmHelp.PrintingSystem1
    End Sub

    Friend Sub LoadDesignerControlArrays()
        galleryStyle = frmDesigner.galleryStyle
        galleryPockets = frmDesigner.galleryPockets
        ' navNext refers to the designer form's tbNext button.
        navNext = frmDesigner.tbNext
        chkSort = frmDesigner.chkSort
        CAD1 = frmDesigner.CAD1
        CAD2 = frmDesigner.CAD2
        CAD3 = frmDesigner.CAD3
        webSummary = frmDesigner.webSummary

        ' These size combos belong to the designer form and are separate from the measurement
        ' combos filled by LoadMeasurementChartControlArrays.
        cmbCircum = frmDesigner.cmbCircum
        cmbDepth = frmDesigner.cmbDepth
        cmbHeight = frmDesigner.cmbHeight
        cmbLength = frmDesigner.cmbLength
        cmbWidth = frmDesigner.cmbWidth
        cmbLegLength = frmDesigner.cmbLegLength
        cmbCollarWidth = frmDesigner.cmbCollarWidth
        cmbSeams = frmDesigner.cmbSeams
        cmbPktHeight = frmDesigner.cmbPktHeight
        cmbPktWidth = frmDesigner.cmbPktWidth
        chkFlap = frmDesigner.chkFlap

    End Sub


End Module
