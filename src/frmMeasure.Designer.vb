<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMeasure))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optGender0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optGender1 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtDate = New FocusedTextBox.FocusedTextBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtChartName = New FocusedTextBox.FocusedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstCharts = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.webMeasures = New System.Windows.Forms.WebBrowser()
        Me.tabMeas = New DevExpress.XtraTab.XtraTabControl()
        Me.tabMeasurements = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.txtNotes = New FocusedTextBox.FocusedTextBox()
        Me.btnOpen0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear0 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.txtWeight = New FocusedTextBox.FocusedTextBox()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.cmbBodyLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBodyCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbNeckCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbFLegCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbLegSpan = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbBLegCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.webChartSummary = New System.Windows.Forms.WebBrowser()
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnHome = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.btnReport = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.optGender0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optGender1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstCharts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.tabMeas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMeas.SuspendLayout()
        Me.tabMeasurements.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.cmbBodyLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBodyCir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNeckCir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFLegCir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLegSpan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBLegCir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSummary.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl1.Location = New System.Drawing.Point(14, 21)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(285, 145)
        Me.GroupControl1.TabIndex = 81
        Me.GroupControl1.Text = "Charts"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.Label1)
        Me.XtraScrollableControl3.Controls.Add(Me.optGender0)
        Me.XtraScrollableControl3.Controls.Add(Me.optGender1)
        Me.XtraScrollableControl3.Controls.Add(Me.txtDate)
        Me.XtraScrollableControl3.Controls.Add(Me.lblDate)
        Me.XtraScrollableControl3.Controls.Add(Me.txtChartName)
        Me.XtraScrollableControl3.Controls.Add(Me.Label2)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(281, 120)
        Me.XtraScrollableControl3.TabIndex = 129
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 81)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = "Gender:"
        '
        'optGender0
        '
        Me.optGender0.EditValue = True
        Me.optGender0.Location = New System.Drawing.Point(105, 82)
        Me.optGender0.Name = "optGender0"
        Me.optGender0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGender0.Properties.Appearance.Options.UseFont = True
        Me.optGender0.Properties.Caption = "Male"
        Me.optGender0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optGender0.Properties.RadioGroupIndex = 1
        Me.optGender0.Size = New System.Drawing.Size(68, 20)
        Me.optGender0.TabIndex = 123
        Me.optGender0.Tag = "0"
        '
        'optGender1
        '
        Me.optGender1.Location = New System.Drawing.Point(195, 82)
        Me.optGender1.Name = "optGender1"
        Me.optGender1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGender1.Properties.Appearance.Options.UseFont = True
        Me.optGender1.Properties.Caption = "Female"
        Me.optGender1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optGender1.Properties.RadioGroupIndex = 1
        Me.optGender1.Size = New System.Drawing.Size(77, 20)
        Me.optGender1.TabIndex = 122
        Me.optGender1.TabStop = False
        Me.optGender1.Tag = "1"
        '
        'txtDate
        '
        Me.txtDate.BackColor = System.Drawing.Color.White
        Me.txtDate.CharacterOnly = False
        Me.txtDate.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtDate.EnterKey = True
        Me.txtDate.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtDate.ForeColor = System.Drawing.Color.Black
        Me.txtDate.Location = New System.Drawing.Point(105, 44)
        Me.txtDate.Mandatory = False
        Me.txtDate.MandatoryColor = System.Drawing.Color.Empty
        Me.txtDate.Name = "txtDate"
        Me.txtDate.NumericOnly = False
        Me.txtDate.ReadOnly = True
        Me.txtDate.ReplaceApostrophe = False
        Me.txtDate.ReplaceChar = True
        Me.txtDate.Size = New System.Drawing.Size(167, 23)
        Me.txtDate.TabIndex = 121
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(9, 46)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(45, 16)
        Me.lblDate.TabIndex = 120
        Me.lblDate.Text = "Date:"
        '
        'txtChartName
        '
        Me.txtChartName.BackColor = System.Drawing.Color.White
        Me.txtChartName.CharacterOnly = False
        Me.txtChartName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtChartName.EnterKey = True
        Me.txtChartName.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtChartName.ForeColor = System.Drawing.Color.Black
        Me.txtChartName.Location = New System.Drawing.Point(105, 15)
        Me.txtChartName.Mandatory = False
        Me.txtChartName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtChartName.Name = "txtChartName"
        Me.txtChartName.NumericOnly = False
        Me.txtChartName.ReplaceApostrophe = True
        Me.txtChartName.ReplaceChar = True
        Me.txtChartName.Size = New System.Drawing.Size(167, 23)
        Me.txtChartName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(6, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 16)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "Pet Name:"
        '
        'lstCharts
        '
        Me.lstCharts.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lstCharts.Appearance.Options.UseFont = True
        Me.lstCharts.HorizontalScrollbar = True
        Me.lstCharts.ImageList = Me.ImageCollection1
        Me.lstCharts.Location = New System.Drawing.Point(14, 172)
        Me.lstCharts.Name = "lstCharts"
        Me.lstCharts.Size = New System.Drawing.Size(283, 360)
        Me.lstCharts.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.lstCharts.TabIndex = 92
        Me.lstCharts.TabStop = False
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "Cancel_16x16.png")
        Me.ImageCollection1.Images.SetKeyName(1, "Apply_16x16.png")
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.webMeasures)
        Me.GroupControl5.Location = New System.Drawing.Point(802, 21)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(463, 515)
        Me.GroupControl5.TabIndex = 82
        '
        'webMeasures
        '
        Me.webMeasures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webMeasures.IsWebBrowserContextMenuEnabled = False
        Me.webMeasures.Location = New System.Drawing.Point(2, 23)
        Me.webMeasures.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webMeasures.Name = "webMeasures"
        Me.webMeasures.Size = New System.Drawing.Size(459, 490)
        Me.webMeasures.TabIndex = 75
        '
        'tabMeas
        '
        Me.tabMeas.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMeas.Appearance.Options.UseFont = True
        Me.tabMeas.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMeas.AppearancePage.Header.Options.UseFont = True
        Me.tabMeas.Location = New System.Drawing.Point(3, 3)
        Me.tabMeas.Name = "tabMeas"
        Me.tabMeas.SelectedTabPage = Me.tabMeasurements
        Me.tabMeas.Size = New System.Drawing.Size(1280, 579)
        Me.tabMeas.TabIndex = 0
        Me.tabMeas.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabMeasurements})
        '
        'tabMeasurements
        '
        Me.tabMeasurements.Appearance.Header.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.tabMeasurements.Appearance.Header.Options.UseFont = True
        Me.tabMeasurements.Controls.Add(Me.GroupControl6)
        Me.tabMeasurements.Controls.Add(Me.btnOpen0)
        Me.tabMeasurements.Controls.Add(Me.btnClear0)
        Me.tabMeasurements.Controls.Add(Me.GroupControl3)
        Me.tabMeasurements.Controls.Add(Me.GroupControl2)
        Me.tabMeasurements.Controls.Add(Me.lstCharts)
        Me.tabMeasurements.Controls.Add(Me.GroupControl1)
        Me.tabMeasurements.Controls.Add(Me.GroupControl5)
        Me.tabMeasurements.Name = "tabMeasurements"
        Me.tabMeasurements.Size = New System.Drawing.Size(1278, 551)
        Me.tabMeasurements.Text = "Measurements"
        '
        'GroupControl6
        '
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.txtNotes)
        Me.GroupControl6.Location = New System.Drawing.Point(573, 240)
        Me.GroupControl6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(217, 296)
        Me.GroupControl6.TabIndex = 178
        Me.GroupControl6.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.CharacterOnly = False
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtNotes.EnterKey = True
        Me.txtNotes.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.txtNotes.Location = New System.Drawing.Point(2, 23)
        Me.txtNotes.Mandatory = False
        Me.txtNotes.MandatoryColor = System.Drawing.Color.Empty
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.NumericOnly = False
        Me.txtNotes.ReplaceApostrophe = False
        Me.txtNotes.ReplaceChar = True
        Me.txtNotes.Size = New System.Drawing.Size(213, 271)
        Me.txtNotes.TabIndex = 118
        '
        'btnOpen0
        '
        Me.btnOpen0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen0.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen0.Appearance.Options.UseBackColor = True
        Me.btnOpen0.Appearance.Options.UseFont = True
        Me.btnOpen0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen0.ImageOptions.Image = CType(resources.GetObject("btnOpen0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnOpen0.Location = New System.Drawing.Point(460, 210)
        Me.btnOpen0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnOpen0.Name = "btnOpen0"
        Me.btnOpen0.Size = New System.Drawing.Size(27, 26)
        Me.btnOpen0.TabIndex = 175
        Me.btnOpen0.Tag = "1"
        Me.btnOpen0.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnOpen0.ToolTip = "Open Photo"
        '
        'btnClear0
        '
        Me.btnClear0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClear0.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear0.Appearance.Options.UseBackColor = True
        Me.btnClear0.Appearance.Options.UseFont = True
        Me.btnClear0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClear0.ImageOptions.Image = CType(resources.GetObject("btnClear0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClear0.Location = New System.Drawing.Point(492, 209)
        Me.btnClear0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnClear0.Name = "btnClear0"
        Me.btnClear0.Size = New System.Drawing.Size(27, 26)
        Me.btnClear0.TabIndex = 176
        Me.btnClear0.Tag = "1"
        Me.btnClear0.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnClear0.ToolTip = "Clear Photo"
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.picPhoto)
        Me.GroupControl3.Location = New System.Drawing.Point(314, 240)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(241, 294)
        Me.GroupControl3.TabIndex = 177
        Me.GroupControl3.Text = "Photo"
        '
        'picPhoto
        '
        Me.picPhoto.BackColor = System.Drawing.Color.White
        Me.picPhoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPhoto.Location = New System.Drawing.Point(2, 23)
        Me.picPhoto.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(237, 269)
        Me.picPhoto.TabIndex = 0
        Me.picPhoto.TabStop = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl2)
        Me.GroupControl2.Location = New System.Drawing.Point(314, 21)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(476, 168)
        Me.GroupControl2.TabIndex = 170
        Me.GroupControl2.Text = "Measurements"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.txtWeight)
        Me.XtraScrollableControl2.Controls.Add(Me.lblHeight)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbBodyLength)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbBodyCir)
        Me.XtraScrollableControl2.Controls.Add(Me.Label14)
        Me.XtraScrollableControl2.Controls.Add(Me.Label15)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbNeckCir)
        Me.XtraScrollableControl2.Controls.Add(Me.Label25)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbFLegCir)
        Me.XtraScrollableControl2.Controls.Add(Me.Label26)
        Me.XtraScrollableControl2.Controls.Add(Me.Label27)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbLegSpan)
        Me.XtraScrollableControl2.Controls.Add(Me.Label28)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbBLegCir)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(472, 143)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'txtWeight
        '
        Me.txtWeight.CharacterOnly = False
        Me.txtWeight.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtWeight.EnterKey = True
        Me.txtWeight.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtWeight.ForeColor = System.Drawing.Color.Black
        Me.txtWeight.Location = New System.Drawing.Point(379, 77)
        Me.txtWeight.Mandatory = False
        Me.txtWeight.MandatoryColor = System.Drawing.Color.Empty
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.NumericOnly = True
        Me.txtWeight.ReplaceApostrophe = False
        Me.txtWeight.ReplaceChar = False
        Me.txtWeight.Size = New System.Drawing.Size(55, 23)
        Me.txtWeight.TabIndex = 127
        Me.txtWeight.Tag = "6"
        Me.txtWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.BackColor = System.Drawing.Color.Transparent
        Me.lblHeight.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblHeight.ForeColor = System.Drawing.Color.Black
        Me.lblHeight.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHeight.Location = New System.Drawing.Point(233, 80)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(59, 16)
        Me.lblHeight.TabIndex = 128
        Me.lblHeight.Text = "Weight:"
        '
        'cmbBodyLength
        '
        Me.cmbBodyLength.Location = New System.Drawing.Point(161, 17)
        Me.cmbBodyLength.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbBodyLength.Name = "cmbBodyLength"
        Me.cmbBodyLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBodyLength.Properties.Appearance.Options.UseFont = True
        Me.cmbBodyLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBodyLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBodyLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cmbBodyLength.Size = New System.Drawing.Size(55, 22)
        Me.cmbBodyLength.TabIndex = 116
        Me.cmbBodyLength.Tag = "0"
        '
        'cmbBodyCir
        '
        Me.cmbBodyCir.Location = New System.Drawing.Point(161, 46)
        Me.cmbBodyCir.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbBodyCir.Name = "cmbBodyCir"
        Me.cmbBodyCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBodyCir.Properties.Appearance.Options.UseFont = True
        Me.cmbBodyCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBodyCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBodyCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cmbBodyCir.Size = New System.Drawing.Size(55, 22)
        Me.cmbBodyCir.TabIndex = 115
        Me.cmbBodyCir.Tag = "1"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(13, 48)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 16)
        Me.Label14.TabIndex = 118
        Me.Label14.Text = "Body Circum:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(13, 17)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 16)
        Me.Label15.TabIndex = 117
        Me.Label15.Text = "Body Length:"
        '
        'cmbNeckCir
        '
        Me.cmbNeckCir.Location = New System.Drawing.Point(161, 75)
        Me.cmbNeckCir.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbNeckCir.Name = "cmbNeckCir"
        Me.cmbNeckCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNeckCir.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNeckCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNeckCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cmbNeckCir.Size = New System.Drawing.Size(55, 22)
        Me.cmbNeckCir.TabIndex = 120
        Me.cmbNeckCir.Tag = "2"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(232, 48)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(115, 16)
        Me.Label25.TabIndex = 126
        Me.Label25.Text = "Front Leg Span:"
        '
        'cmbFLegCir
        '
        Me.cmbFLegCir.Location = New System.Drawing.Point(161, 104)
        Me.cmbFLegCir.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbFLegCir.Name = "cmbFLegCir"
        Me.cmbFLegCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFLegCir.Properties.Appearance.Options.UseFont = True
        Me.cmbFLegCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFLegCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFLegCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cmbFLegCir.Size = New System.Drawing.Size(55, 22)
        Me.cmbFLegCir.TabIndex = 119
        Me.cmbFLegCir.Tag = "3"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(232, 17)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(122, 16)
        Me.Label26.TabIndex = 125
        Me.Label26.Text = "Back Leg Circum:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(13, 77)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(95, 16)
        Me.Label27.TabIndex = 121
        Me.Label27.Text = "Neck Circum:"
        '
        'cmbLegSpan
        '
        Me.cmbLegSpan.Location = New System.Drawing.Point(379, 46)
        Me.cmbLegSpan.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbLegSpan.Name = "cmbLegSpan"
        Me.cmbLegSpan.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLegSpan.Properties.Appearance.Options.UseFont = True
        Me.cmbLegSpan.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLegSpan.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLegSpan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cmbLegSpan.Size = New System.Drawing.Size(55, 22)
        Me.cmbLegSpan.TabIndex = 123
        Me.cmbLegSpan.Tag = "5"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(13, 106)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(126, 16)
        Me.Label28.TabIndex = 122
        Me.Label28.Text = "Front Leg Circum:"
        '
        'cmbBLegCir
        '
        Me.cmbBLegCir.Location = New System.Drawing.Point(379, 15)
        Me.cmbBLegCir.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbBLegCir.Name = "cmbBLegCir"
        Me.cmbBLegCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBLegCir.Properties.Appearance.Options.UseFont = True
        Me.cmbBLegCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBLegCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBLegCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cmbBLegCir.Size = New System.Drawing.Size(55, 22)
        Me.cmbBLegCir.TabIndex = 124
        Me.cmbBLegCir.Tag = "4"
        '
        'tabSummary
        '
        Me.tabSummary.Controls.Add(Me.webChartSummary)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(1117, 638)
        '
        'webChartSummary
        '
        Me.webChartSummary.Location = New System.Drawing.Point(12, 12)
        Me.webChartSummary.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webChartSummary.Name = "webChartSummary"
        Me.webChartSummary.Size = New System.Drawing.Size(755, 561)
        Me.webChartSummary.TabIndex = 116
        '
        'CD1
        '
        Me.CD1.FileName = "CD1"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl5, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 40)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1315, 725)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Controls.Add(Me.rtfEdit)
        Me.XtraScrollableControl5.Controls.Add(Me.tabMeas)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(3, 14)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(1309, 708)
        Me.XtraScrollableControl5.TabIndex = 1
        '
        'rtfEdit
        '
        Me.rtfEdit.Location = New System.Drawing.Point(360, 660)
        Me.rtfEdit.MenuManager = Me.barTools
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Size = New System.Drawing.Size(176, 45)
        Me.rtfEdit.TabIndex = 373
        Me.rtfEdit.Visible = False
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.BarDockControl1)
        Me.barTools.DockControls.Add(Me.BarDockControl2)
        Me.barTools.DockControls.Add(Me.BarDockControl3)
        Me.barTools.DockControls.Add(Me.BarDockControl4)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnReport, Me.btnDone, Me.btnHome, Me.btnOpen, Me.btnSave, Me.btnDelete, Me.btnNew, Me.btnPrint, Me.btnHelp, Me.lblScreen})
        Me.barTools.MaxItemId = 21
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHome, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Charts"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnHome
        '
        Me.btnHome.Caption = "Home"
        Me.btnHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHome.Id = 6
        Me.btnHome.ImageOptions.Image = CType(resources.GetObject("btnHome.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHome.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Tag = ""
        '
        'btnNew
        '
        Me.btnNew.Caption = "New"
        Me.btnNew.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnNew.Id = 10
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Tag = ""
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnOpen.Id = 7
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Tag = ""
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 8
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = ""
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDelete.Id = 9
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = ""
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPrint.Id = 12
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Tag = ""
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 2
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.barTools
        Me.BarDockControl1.Size = New System.Drawing.Size(1315, 40)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 765)
        Me.BarDockControl2.Manager = Me.barTools
        Me.BarDockControl2.Size = New System.Drawing.Size(1315, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 40)
        Me.BarDockControl3.Manager = Me.barTools
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 725)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1315, 40)
        Me.BarDockControl4.Manager = Me.barTools
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 725)
        '
        'btnReport
        '
        Me.btnReport.Caption = "Report"
        Me.btnReport.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnReport.Id = 0
        Me.btnReport.ImageOptions.Image = CType(resources.GetObject("btnReport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReport.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Tag = ""
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.rtfEdit
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'frmMeasure
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1315, 765)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.IconOptions.Icon = CType(resources.GetObject("frmMeasure.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmMeasure"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Measurement Charts"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.optGender0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optGender1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstCharts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.tabMeas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMeas.ResumeLayout(False)
        Me.tabMeasurements.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.PerformLayout()
        CType(Me.cmbBodyLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBodyCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNeckCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFLegCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLegSpan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBLegCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSummary.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtChartName As FocusedTextBox.FocusedTextBox
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabMeas As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabMeasurements As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lstCharts As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents webMeasures As System.Windows.Forms.WebBrowser
    Friend WithEvents webChartSummary As System.Windows.Forms.WebBrowser
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents txtDate As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtWeight As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents cmbBodyLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBodyCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbNeckCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbFLegCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbLegSpan As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbBLegCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnOpen0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtNotes As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optGender0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optGender1 As DevExpress.XtraEditors.CheckEdit
End Class
