<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesigner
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
    Dim SlideFadeTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesigner))
    Dim SlideFadeTransition2 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.tabStyles = New DevExpress.XtraTab.XtraTabControl()
    Me.tabStyleSelect = New DevExpress.XtraTab.XtraTabPage()
    Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
    Me.galleryStyle = New DevExpress.XtraBars.Ribbon.GalleryControl()
    Me.GalleryControlClient1 = New DevExpress.XtraBars.Ribbon.GalleryControlClient()
    Me.tabPockets = New DevExpress.XtraTab.XtraTabPage()
    Me.galleryPockets = New DevExpress.XtraBars.Ribbon.GalleryControl()
    Me.GalleryControlClient2 = New DevExpress.XtraBars.Ribbon.GalleryControlClient()
    Me.tabSettings = New DevExpress.XtraTab.XtraTabPage()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.cmbLegLength = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.cmbPktHeight = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.chkFlap = New DevExpress.XtraEditors.CheckEdit()
    Me.Label23 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.cmbCollarWidth = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.Label21 = New System.Windows.Forms.Label()
    Me.cmbPktWidth = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.cmbLength = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.cmbWidth = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.cmbHeight = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.cmbDepth = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.cmbCircum = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
    Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
    Me.tabPatterns = New DevExpress.XtraTab.XtraTabPage()
    Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
    Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
    Me.CAD1 = New CADEngine.NET.CADControl()
    Me.CAD3 = New CADEngine.NET.CADControl()
    Me.CAD2 = New CADEngine.NET.CADControl()
    Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
    Me.GroupControl51 = New DevExpress.XtraEditors.GroupControl()
    Me.webSummary = New System.Windows.Forms.WebBrowser()
    Me.picStylePicBack = New System.Windows.Forms.PictureBox()
    Me.picStylePicFront = New System.Windows.Forms.PictureBox()
    Me.scrollHeader = New DevExpress.XtraEditors.XtraScrollableControl()
    Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
    Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
    Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
    Me.Bar1 = New DevExpress.XtraBars.Bar()
    Me.mnuAccessories = New DevExpress.XtraBars.BarSubItem()
    Me.btnClothing = New DevExpress.XtraBars.BarButtonItem()
    Me.btnAccessories = New DevExpress.XtraBars.BarButtonItem()
    Me.btnHats = New DevExpress.XtraBars.BarButtonItem()
    Me.btnApplique = New DevExpress.XtraBars.BarButtonItem()
    Me.tbHome = New DevExpress.XtraBars.BarButtonItem()
    Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
    Me.tbZoomAll = New DevExpress.XtraBars.BarButtonItem()
    Me.tbZoomWin = New DevExpress.XtraBars.BarButtonItem()
    Me.tbFullScreen = New DevExpress.XtraBars.BarButtonItem()
    Me.tbGuideSheet = New DevExpress.XtraBars.BarButtonItem()
    Me.tbNext = New DevExpress.XtraBars.BarButtonItem()
    Me.tbHelp = New DevExpress.XtraBars.BarButtonItem()
    Me.tbExit = New DevExpress.XtraBars.BarButtonItem()
    Me.chkSort = New DevExpress.XtraBars.BarCheckItem()
    Me.lblSave = New DevExpress.XtraBars.BarStaticItem()
    Me.txtChartName = New DevExpress.XtraBars.BarStaticItem()
    Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
    Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
    Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
    Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
    Me.sbSpacer = New DevExpress.XtraBars.BarStaticItem()
    Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
    Me.CD1 = New System.Windows.Forms.OpenFileDialog()
    Me.TableLayoutPanel1.SuspendLayout()
    CType(Me.tabStyles, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tabStyles.SuspendLayout()
    Me.tabStyleSelect.SuspendLayout()
    Me.XtraScrollableControl1.SuspendLayout()
    CType(Me.galleryStyle, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.galleryStyle.SuspendLayout()
    Me.tabPockets.SuspendLayout()
    CType(Me.galleryPockets, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.galleryPockets.SuspendLayout()
    Me.tabSettings.SuspendLayout()
    CType(Me.cmbLegLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbPktHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkFlap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbCollarWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbPktWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbCircum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.XtraScrollableControl2.SuspendLayout()
    CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tabAll.SuspendLayout()
    Me.tabPatterns.SuspendLayout()
    Me.XtraScrollableControl4.SuspendLayout()
    Me.TableLayoutPanel2.SuspendLayout()
    Me.tabSummary.SuspendLayout()
    CType(Me.GroupControl51, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupControl51.SuspendLayout()
    CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.scrollHeader.SuspendLayout()
    CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 3
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.61624!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.38376!))
    Me.TableLayoutPanel1.Controls.Add(Me.tabStyles, 1, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl2, 2, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.scrollHeader, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl3, 0, 1)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 50)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 2
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(1607, 947)
    Me.TableLayoutPanel1.TabIndex = 5
    '
    'tabStyles
    '
    Me.tabStyles.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tabStyles.Appearance.Options.UseFont = True
    Me.tabStyles.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tabStyles.AppearancePage.Header.Options.UseFont = True
    Me.tabStyles.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tabStyles.Location = New System.Drawing.Point(15, 23)
    Me.tabStyles.Name = "tabStyles"
    Me.tabStyles.SelectedTabPage = Me.tabStyleSelect
    Me.tabStyles.Size = New System.Drawing.Size(865, 921)
    Me.tabStyles.TabIndex = 187
    Me.tabStyles.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyleSelect, Me.tabPockets, Me.tabSettings})
    Me.tabStyles.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
    Me.tabStyles.Transition.TransitionType = SlideFadeTransition1
    '
    'tabStyleSelect
    '
    Me.tabStyleSelect.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabStyleSelect.Appearance.Header.Options.UseFont = True
    Me.tabStyleSelect.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabStyleSelect.Appearance.HeaderActive.Options.UseFont = True
    Me.tabStyleSelect.Appearance.HeaderDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabStyleSelect.Appearance.HeaderDisabled.Options.UseFont = True
    Me.tabStyleSelect.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabStyleSelect.Appearance.HeaderHotTracked.Options.UseFont = True
    Me.tabStyleSelect.Controls.Add(Me.XtraScrollableControl1)
    Me.tabStyleSelect.ImageOptions.Image = CType(resources.GetObject("tabStyleSelect.ImageOptions.Image"), System.Drawing.Image)
    Me.tabStyleSelect.Name = "tabStyleSelect"
    Me.tabStyleSelect.Size = New System.Drawing.Size(863, 877)
    Me.tabStyleSelect.Tag = "1"
    Me.tabStyleSelect.Text = "Style"
    '
    'XtraScrollableControl1
    '
    Me.XtraScrollableControl1.Controls.Add(Me.galleryStyle)
    Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
    Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
    Me.XtraScrollableControl1.Size = New System.Drawing.Size(863, 877)
    Me.XtraScrollableControl1.TabIndex = 124
    '
    'galleryStyle
    '
    Me.galleryStyle.Controls.Add(Me.GalleryControlClient1)
    Me.galleryStyle.Dock = System.Windows.Forms.DockStyle.Fill
    Me.galleryStyle.Gallery.Appearance.FilterPanelCaption.ForeColor = System.Drawing.Color.White
    Me.galleryStyle.Gallery.Appearance.FilterPanelCaption.Options.UseForeColor = True
    Me.galleryStyle.Gallery.Appearance.GroupCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.galleryStyle.Gallery.Appearance.GroupCaption.Options.UseFont = True
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Disabled.Options.UseFont = True
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Hovered.ForeColor = System.Drawing.Color.White
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseFont = True
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseForeColor = True
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Normal.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Normal.ForeColor = System.Drawing.Color.Black
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseForeColor = True
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Pressed.ForeColor = System.Drawing.Color.White
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseFont = True
    Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseForeColor = True
    Me.galleryStyle.Location = New System.Drawing.Point(0, 0)
    Me.galleryStyle.Margin = New System.Windows.Forms.Padding(2)
    Me.galleryStyle.Name = "galleryStyle"
    Me.galleryStyle.Size = New System.Drawing.Size(863, 877)
    Me.galleryStyle.TabIndex = 183
    Me.galleryStyle.Text = "GalleryControl1"
    '
    'GalleryControlClient1
    '
    Me.GalleryControlClient1.GalleryControl = Me.galleryStyle
    Me.GalleryControlClient1.Location = New System.Drawing.Point(2, 2)
    Me.GalleryControlClient1.Margin = New System.Windows.Forms.Padding(2)
    Me.GalleryControlClient1.Size = New System.Drawing.Size(842, 873)
    '
    'tabPockets
    '
    Me.tabPockets.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabPockets.Appearance.Header.Options.UseFont = True
    Me.tabPockets.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tabPockets.Appearance.HeaderActive.Options.UseFont = True
    Me.tabPockets.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabPockets.Appearance.HeaderHotTracked.Options.UseFont = True
    Me.tabPockets.Controls.Add(Me.galleryPockets)
    Me.tabPockets.ImageOptions.Image = CType(resources.GetObject("tabPockets.ImageOptions.Image"), System.Drawing.Image)
    Me.tabPockets.Name = "tabPockets"
    Me.tabPockets.Size = New System.Drawing.Size(863, 877)
    Me.tabPockets.Text = "Pockets"
    '
    'galleryPockets
    '
    Me.galleryPockets.Controls.Add(Me.GalleryControlClient2)
    Me.galleryPockets.Dock = System.Windows.Forms.DockStyle.Fill
    Me.galleryPockets.Gallery.Appearance.FilterPanelCaption.ForeColor = System.Drawing.Color.White
    Me.galleryPockets.Gallery.Appearance.FilterPanelCaption.Options.UseForeColor = True
    Me.galleryPockets.Gallery.Appearance.GroupCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.galleryPockets.Gallery.Appearance.GroupCaption.Options.UseFont = True
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Disabled.Options.UseFont = True
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Hovered.ForeColor = System.Drawing.Color.White
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseFont = True
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseForeColor = True
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Normal.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Normal.ForeColor = System.Drawing.Color.Black
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseForeColor = True
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Pressed.ForeColor = System.Drawing.Color.White
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseFont = True
    Me.galleryPockets.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseForeColor = True
    Me.galleryPockets.Location = New System.Drawing.Point(0, 0)
    Me.galleryPockets.Margin = New System.Windows.Forms.Padding(2)
    Me.galleryPockets.Name = "galleryPockets"
    Me.galleryPockets.Size = New System.Drawing.Size(863, 877)
    Me.galleryPockets.TabIndex = 184
    Me.galleryPockets.Text = "GalleryControl1"
    '
    'GalleryControlClient2
    '
    Me.GalleryControlClient2.GalleryControl = Me.galleryPockets
    Me.GalleryControlClient2.Location = New System.Drawing.Point(2, 2)
    Me.GalleryControlClient2.Margin = New System.Windows.Forms.Padding(2)
    Me.GalleryControlClient2.Size = New System.Drawing.Size(842, 873)
    '
    'tabSettings
    '
    Me.tabSettings.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabSettings.Appearance.Header.Options.UseFont = True
    Me.tabSettings.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabSettings.Appearance.HeaderActive.Options.UseFont = True
    Me.tabSettings.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabSettings.Appearance.HeaderHotTracked.Options.UseFont = True
    Me.tabSettings.Controls.Add(Me.Label8)
    Me.tabSettings.Controls.Add(Me.cmbLegLength)
    Me.tabSettings.Controls.Add(Me.cmbPktHeight)
    Me.tabSettings.Controls.Add(Me.chkFlap)
    Me.tabSettings.Controls.Add(Me.Label23)
    Me.tabSettings.Controls.Add(Me.Label2)
    Me.tabSettings.Controls.Add(Me.cmbCollarWidth)
    Me.tabSettings.Controls.Add(Me.Label21)
    Me.tabSettings.Controls.Add(Me.cmbPktWidth)
    Me.tabSettings.Controls.Add(Me.cmbSeams)
    Me.tabSettings.Controls.Add(Me.Label1)
    Me.tabSettings.Controls.Add(Me.Label4)
    Me.tabSettings.Controls.Add(Me.cmbLength)
    Me.tabSettings.Controls.Add(Me.cmbWidth)
    Me.tabSettings.Controls.Add(Me.Label3)
    Me.tabSettings.Controls.Add(Me.cmbHeight)
    Me.tabSettings.Controls.Add(Me.cmbDepth)
    Me.tabSettings.Controls.Add(Me.Label6)
    Me.tabSettings.Controls.Add(Me.Label5)
    Me.tabSettings.Controls.Add(Me.cmbCircum)
    Me.tabSettings.Controls.Add(Me.Label11)
    Me.tabSettings.Controls.Add(Me.Label10)
    Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
    Me.tabSettings.Name = "tabSettings"
    Me.tabSettings.Size = New System.Drawing.Size(863, 877)
    Me.tabSettings.Text = "Settings"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.Location = New System.Drawing.Point(49, 308)
    Me.Label8.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(96, 18)
    Me.Label8.TabIndex = 54
    Me.Label8.Text = "Leg Length:"
    '
    'cmbLegLength
    '
    Me.cmbLegLength.Location = New System.Drawing.Point(216, 305)
    Me.cmbLegLength.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
    Me.cmbLegLength.Name = "cmbLegLength"
    Me.cmbLegLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbLegLength.Properties.Appearance.Options.UseFont = True
    Me.cmbLegLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbLegLength.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbLegLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbLegLength.Size = New System.Drawing.Size(75, 24)
    Me.cmbLegLength.TabIndex = 53
    '
    'cmbPktHeight
    '
    Me.cmbPktHeight.Enabled = False
    Me.cmbPktHeight.Location = New System.Drawing.Point(216, 408)
    Me.cmbPktHeight.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
    Me.cmbPktHeight.Name = "cmbPktHeight"
    Me.cmbPktHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbPktHeight.Properties.Appearance.Options.UseFont = True
    Me.cmbPktHeight.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbPktHeight.Properties.AppearanceDisabled.Options.UseFont = True
    Me.cmbPktHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbPktHeight.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbPktHeight.Properties.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbPktHeight.Properties.AppearanceFocused.Options.UseFont = True
    Me.cmbPktHeight.Properties.AppearanceItemDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbPktHeight.Properties.AppearanceItemDisabled.Options.UseFont = True
    Me.cmbPktHeight.Properties.AppearanceItemSelected.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbPktHeight.Properties.AppearanceItemSelected.Options.UseFont = True
    Me.cmbPktHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbPktHeight.Size = New System.Drawing.Size(75, 24)
    Me.cmbPktHeight.TabIndex = 24
    '
    'chkFlap
    '
    Me.chkFlap.Location = New System.Drawing.Point(52, 370)
    Me.chkFlap.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
    Me.chkFlap.Name = "chkFlap"
    Me.chkFlap.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkFlap.Properties.Appearance.Options.UseFont = True
    Me.chkFlap.Properties.Caption = "Pocket Flap"
    Me.chkFlap.Size = New System.Drawing.Size(132, 22)
    Me.chkFlap.TabIndex = 23
    '
    'Label23
    '
    Me.Label23.AutoSize = True
    Me.Label23.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label23.Location = New System.Drawing.Point(49, 272)
    Me.Label23.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(141, 18)
    Me.Label23.TabIndex = 52
    Me.Label23.Text = "Collar/Cuff Width:"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(48, 450)
    Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(113, 18)
    Me.Label2.TabIndex = 26
    Me.Label2.Text = "Pocket Width:"
    '
    'cmbCollarWidth
    '
    Me.cmbCollarWidth.Enabled = False
    Me.cmbCollarWidth.Location = New System.Drawing.Point(216, 269)
    Me.cmbCollarWidth.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
    Me.cmbCollarWidth.Name = "cmbCollarWidth"
    Me.cmbCollarWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbCollarWidth.Properties.Appearance.Options.UseFont = True
    Me.cmbCollarWidth.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbCollarWidth.Properties.AppearanceDisabled.Options.UseFont = True
    Me.cmbCollarWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbCollarWidth.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbCollarWidth.Properties.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbCollarWidth.Properties.AppearanceFocused.Options.UseFont = True
    Me.cmbCollarWidth.Properties.AppearanceItemDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbCollarWidth.Properties.AppearanceItemDisabled.Options.UseFont = True
    Me.cmbCollarWidth.Properties.AppearanceItemSelected.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbCollarWidth.Properties.AppearanceItemSelected.Options.UseFont = True
    Me.cmbCollarWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbCollarWidth.Size = New System.Drawing.Size(75, 24)
    Me.cmbCollarWidth.TabIndex = 51
    '
    'Label21
    '
    Me.Label21.AutoSize = True
    Me.Label21.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label21.Location = New System.Drawing.Point(49, 49)
    Me.Label21.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(137, 18)
    Me.Label21.TabIndex = 50
    Me.Label21.Text = "Seam Allowance:"
    '
    'cmbPktWidth
    '
    Me.cmbPktWidth.Enabled = False
    Me.cmbPktWidth.Location = New System.Drawing.Point(216, 447)
    Me.cmbPktWidth.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
    Me.cmbPktWidth.Name = "cmbPktWidth"
    Me.cmbPktWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbPktWidth.Properties.Appearance.Options.UseFont = True
    Me.cmbPktWidth.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbPktWidth.Properties.AppearanceDisabled.Options.UseFont = True
    Me.cmbPktWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbPktWidth.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbPktWidth.Properties.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbPktWidth.Properties.AppearanceFocused.Options.UseFont = True
    Me.cmbPktWidth.Properties.AppearanceItemDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbPktWidth.Properties.AppearanceItemDisabled.Options.UseFont = True
    Me.cmbPktWidth.Properties.AppearanceItemSelected.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbPktWidth.Properties.AppearanceItemSelected.Options.UseFont = True
    Me.cmbPktWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbPktWidth.Size = New System.Drawing.Size(75, 24)
    Me.cmbPktWidth.TabIndex = 24
    '
    'cmbSeams
    '
    Me.cmbSeams.Location = New System.Drawing.Point(216, 46)
    Me.cmbSeams.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
    Me.cmbSeams.Name = "cmbSeams"
    Me.cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbSeams.Properties.Appearance.Options.UseFont = True
    Me.cmbSeams.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbSeams.Properties.AppearanceDisabled.Options.UseFont = True
    Me.cmbSeams.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbSeams.Properties.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbSeams.Properties.AppearanceFocused.Options.UseFont = True
    Me.cmbSeams.Properties.AppearanceItemDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbSeams.Properties.AppearanceItemDisabled.Options.UseFont = True
    Me.cmbSeams.Properties.AppearanceItemSelected.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbSeams.Properties.AppearanceItemSelected.Options.UseFont = True
    Me.cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbSeams.Size = New System.Drawing.Size(75, 24)
    Me.cmbSeams.TabIndex = 49
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(48, 411)
    Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(118, 18)
    Me.Label1.TabIndex = 25
    Me.Label1.Text = "Pocket Height:"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(48, 92)
    Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(65, 18)
    Me.Label4.TabIndex = 29
    Me.Label4.Text = "Length:"
    '
    'cmbLength
    '
    Me.cmbLength.Enabled = False
    Me.cmbLength.Location = New System.Drawing.Point(216, 89)
    Me.cmbLength.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
    Me.cmbLength.Name = "cmbLength"
    Me.cmbLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbLength.Properties.Appearance.Options.UseFont = True
    Me.cmbLength.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbLength.Properties.AppearanceDisabled.Options.UseFont = True
    Me.cmbLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbLength.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbLength.Properties.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbLength.Properties.AppearanceFocused.Options.UseFont = True
    Me.cmbLength.Properties.AppearanceItemDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbLength.Properties.AppearanceItemDisabled.Options.UseFont = True
    Me.cmbLength.Properties.AppearanceItemSelected.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbLength.Properties.AppearanceItemSelected.Options.UseFont = True
    Me.cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbLength.Size = New System.Drawing.Size(75, 24)
    Me.cmbLength.TabIndex = 28
    '
    'cmbWidth
    '
    Me.cmbWidth.Enabled = False
    Me.cmbWidth.Location = New System.Drawing.Point(216, 125)
    Me.cmbWidth.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
    Me.cmbWidth.Name = "cmbWidth"
    Me.cmbWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbWidth.Properties.Appearance.Options.UseFont = True
    Me.cmbWidth.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbWidth.Properties.AppearanceDisabled.Options.UseFont = True
    Me.cmbWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbWidth.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbWidth.Properties.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbWidth.Properties.AppearanceFocused.Options.UseFont = True
    Me.cmbWidth.Properties.AppearanceItemDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbWidth.Properties.AppearanceItemDisabled.Options.UseFont = True
    Me.cmbWidth.Properties.AppearanceItemSelected.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbWidth.Properties.AppearanceItemSelected.Options.UseFont = True
    Me.cmbWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbWidth.Size = New System.Drawing.Size(75, 24)
    Me.cmbWidth.TabIndex = 27
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(48, 128)
    Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(57, 18)
    Me.Label3.TabIndex = 30
    Me.Label3.Text = "Width:"
    '
    'cmbHeight
    '
    Me.cmbHeight.Location = New System.Drawing.Point(216, 161)
    Me.cmbHeight.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
    Me.cmbHeight.Name = "cmbHeight"
    Me.cmbHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbHeight.Properties.Appearance.Options.UseFont = True
    Me.cmbHeight.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbHeight.Properties.AppearanceDisabled.Options.UseFont = True
    Me.cmbHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbHeight.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbHeight.Properties.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbHeight.Properties.AppearanceFocused.Options.UseFont = True
    Me.cmbHeight.Properties.AppearanceItemDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbHeight.Properties.AppearanceItemDisabled.Options.UseFont = True
    Me.cmbHeight.Properties.AppearanceItemSelected.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbHeight.Properties.AppearanceItemSelected.Options.UseFont = True
    Me.cmbHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbHeight.Size = New System.Drawing.Size(75, 24)
    Me.cmbHeight.TabIndex = 32
    '
    'cmbDepth
    '
    Me.cmbDepth.Location = New System.Drawing.Point(216, 197)
    Me.cmbDepth.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
    Me.cmbDepth.Name = "cmbDepth"
    Me.cmbDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbDepth.Properties.Appearance.Options.UseFont = True
    Me.cmbDepth.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbDepth.Properties.AppearanceDisabled.Options.UseFont = True
    Me.cmbDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbDepth.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbDepth.Properties.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbDepth.Properties.AppearanceFocused.Options.UseFont = True
    Me.cmbDepth.Properties.AppearanceItemDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbDepth.Properties.AppearanceItemDisabled.Options.UseFont = True
    Me.cmbDepth.Properties.AppearanceItemSelected.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbDepth.Properties.AppearanceItemSelected.Options.UseFont = True
    Me.cmbDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbDepth.Size = New System.Drawing.Size(75, 24)
    Me.cmbDepth.TabIndex = 31
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(48, 164)
    Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(62, 18)
    Me.Label6.TabIndex = 33
    Me.Label6.Text = "Height:"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(48, 200)
    Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(59, 18)
    Me.Label5.TabIndex = 34
    Me.Label5.Text = "Depth:"
    '
    'cmbCircum
    '
    Me.cmbCircum.Location = New System.Drawing.Point(216, 233)
    Me.cmbCircum.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
    Me.cmbCircum.Name = "cmbCircum"
    Me.cmbCircum.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbCircum.Properties.Appearance.Options.UseFont = True
    Me.cmbCircum.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbCircum.Properties.AppearanceDisabled.Options.UseFont = True
    Me.cmbCircum.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbCircum.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbCircum.Properties.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbCircum.Properties.AppearanceFocused.Options.UseFont = True
    Me.cmbCircum.Properties.AppearanceItemDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbCircum.Properties.AppearanceItemDisabled.Options.UseFont = True
    Me.cmbCircum.Properties.AppearanceItemSelected.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.cmbCircum.Properties.AppearanceItemSelected.Options.UseFont = True
    Me.cmbCircum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbCircum.Size = New System.Drawing.Size(75, 24)
    Me.cmbCircum.TabIndex = 36
    '
    'Label11
    '
    Me.Label11.BackColor = System.Drawing.Color.Gainsboro
    Me.Label11.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.Location = New System.Drawing.Point(82, 352)
    Me.Label11.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(200, 2)
    Me.Label11.TabIndex = 21
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.Location = New System.Drawing.Point(48, 236)
    Me.Label10.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(122, 18)
    Me.Label10.TabIndex = 37
    Me.Label10.Text = "Circumference:"
    '
    'XtraScrollableControl2
    '
    Me.XtraScrollableControl2.Controls.Add(Me.tabAll)
    Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl2.Location = New System.Drawing.Point(886, 23)
    Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
    Me.XtraScrollableControl2.Size = New System.Drawing.Size(718, 921)
    Me.XtraScrollableControl2.TabIndex = 184
    '
    'tabAll
    '
    Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tabAll.Appearance.Options.UseFont = True
    Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tabAll.AppearancePage.Header.Options.UseFont = True
    Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tabAll.Location = New System.Drawing.Point(0, 0)
    Me.tabAll.Name = "tabAll"
    Me.tabAll.SelectedTabPage = Me.tabPatterns
    Me.tabAll.Size = New System.Drawing.Size(718, 921)
    Me.tabAll.TabIndex = 17
    Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPatterns, Me.tabSummary})
    Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
    Me.tabAll.Transition.TransitionType = SlideFadeTransition2
    '
    'tabPatterns
    '
    Me.tabPatterns.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabPatterns.Appearance.Header.Options.UseFont = True
    Me.tabPatterns.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabPatterns.Appearance.HeaderActive.Options.UseFont = True
    Me.tabPatterns.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabPatterns.Appearance.HeaderHotTracked.Options.UseFont = True
    Me.tabPatterns.Controls.Add(Me.XtraScrollableControl4)
    Me.tabPatterns.ImageOptions.Image = CType(resources.GetObject("tabPatterns.ImageOptions.Image"), System.Drawing.Image)
    Me.tabPatterns.Name = "tabPatterns"
    Me.tabPatterns.Size = New System.Drawing.Size(716, 877)
    Me.tabPatterns.Tag = "1"
    Me.tabPatterns.Text = "Patterns"
    '
    'XtraScrollableControl4
    '
    Me.XtraScrollableControl4.Controls.Add(Me.TableLayoutPanel2)
    Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl4.Location = New System.Drawing.Point(0, 0)
    Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
    Me.XtraScrollableControl4.Size = New System.Drawing.Size(716, 877)
    Me.XtraScrollableControl4.TabIndex = 124
    '
    'TableLayoutPanel2
    '
    Me.TableLayoutPanel2.ColumnCount = 2
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel2.Controls.Add(Me.CAD1, 0, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.CAD3, 1, 1)
    Me.TableLayoutPanel2.Controls.Add(Me.CAD2, 0, 1)
    Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
    Me.TableLayoutPanel2.RowCount = 2
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.62767!))
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 39.37233!))
    Me.TableLayoutPanel2.Size = New System.Drawing.Size(716, 877)
    Me.TableLayoutPanel2.TabIndex = 1
    '
    'CAD1
    '
    Me.CAD1.BackColor = System.Drawing.Color.White
    Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TableLayoutPanel2.SetColumnSpan(Me.CAD1, 2)
    Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.CAD1.Location = New System.Drawing.Point(6, 6)
    Me.CAD1.Margin = New System.Windows.Forms.Padding(6)
    Me.CAD1.Name = "CAD1"
    Me.CAD1.Size = New System.Drawing.Size(704, 519)
    Me.CAD1.TabIndex = 0
    '
    'CAD3
    '
    Me.CAD3.BackColor = System.Drawing.Color.White
    Me.CAD3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.CAD3.Location = New System.Drawing.Point(364, 537)
    Me.CAD3.Margin = New System.Windows.Forms.Padding(6)
    Me.CAD3.Name = "CAD3"
    Me.CAD3.Size = New System.Drawing.Size(346, 334)
    Me.CAD3.TabIndex = 0
    '
    'CAD2
    '
    Me.CAD2.BackColor = System.Drawing.Color.White
    Me.CAD2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.CAD2.Location = New System.Drawing.Point(6, 537)
    Me.CAD2.Margin = New System.Windows.Forms.Padding(6)
    Me.CAD2.Name = "CAD2"
    Me.CAD2.Size = New System.Drawing.Size(346, 334)
    Me.CAD2.TabIndex = 0
    '
    'tabSummary
    '
    Me.tabSummary.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabSummary.Appearance.Header.Options.UseFont = True
    Me.tabSummary.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabSummary.Appearance.HeaderActive.Options.UseFont = True
    Me.tabSummary.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tabSummary.Appearance.HeaderHotTracked.Options.UseFont = True
    Me.tabSummary.Controls.Add(Me.GroupControl51)
    Me.tabSummary.Controls.Add(Me.picStylePicBack)
    Me.tabSummary.Controls.Add(Me.picStylePicFront)
    Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
    Me.tabSummary.Name = "tabSummary"
    Me.tabSummary.Size = New System.Drawing.Size(716, 876)
    Me.tabSummary.Tag = "2"
    Me.tabSummary.Text = "Style Summary"
    '
    'GroupControl51
    '
    Me.GroupControl51.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl51.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupControl51.Appearance.Options.UseBackColor = True
    Me.GroupControl51.Appearance.Options.UseFont = True
    Me.GroupControl51.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupControl51.AppearanceCaption.Options.UseFont = True
    Me.GroupControl51.Controls.Add(Me.webSummary)
    Me.GroupControl51.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GroupControl51.Location = New System.Drawing.Point(0, 0)
    Me.GroupControl51.Name = "GroupControl51"
    Me.GroupControl51.Size = New System.Drawing.Size(716, 876)
    Me.GroupControl51.TabIndex = 118
    '
    'webSummary
    '
    Me.webSummary.Dock = System.Windows.Forms.DockStyle.Fill
    Me.webSummary.IsWebBrowserContextMenuEnabled = False
    Me.webSummary.Location = New System.Drawing.Point(2, 22)
    Me.webSummary.MinimumSize = New System.Drawing.Size(23, 20)
    Me.webSummary.Name = "webSummary"
    Me.webSummary.Size = New System.Drawing.Size(712, 852)
    Me.webSummary.TabIndex = 1
    '
    'picStylePicBack
    '
    Me.picStylePicBack.Location = New System.Drawing.Point(481, 677)
    Me.picStylePicBack.Name = "picStylePicBack"
    Me.picStylePicBack.Size = New System.Drawing.Size(53, 21)
    Me.picStylePicBack.TabIndex = 88
    Me.picStylePicBack.TabStop = False
    Me.picStylePicBack.Visible = False
    '
    'picStylePicFront
    '
    Me.picStylePicFront.Location = New System.Drawing.Point(412, 677)
    Me.picStylePicFront.Name = "picStylePicFront"
    Me.picStylePicFront.Size = New System.Drawing.Size(63, 21)
    Me.picStylePicFront.TabIndex = 87
    Me.picStylePicFront.TabStop = False
    Me.picStylePicFront.Visible = False
    '
    'scrollHeader
    '
    Me.TableLayoutPanel1.SetColumnSpan(Me.scrollHeader, 3)
    Me.scrollHeader.Controls.Add(Me.lblSepHorz)
    Me.scrollHeader.Dock = System.Windows.Forms.DockStyle.Fill
    Me.scrollHeader.Location = New System.Drawing.Point(2, 2)
    Me.scrollHeader.Margin = New System.Windows.Forms.Padding(2)
    Me.scrollHeader.Name = "scrollHeader"
    Me.scrollHeader.Size = New System.Drawing.Size(1603, 16)
    Me.scrollHeader.TabIndex = 185
    '
    'lblSepHorz
    '
    Me.lblSepHorz.Appearance.BackColor = System.Drawing.Color.Gainsboro
    Me.lblSepHorz.Appearance.Options.UseBackColor = True
    Me.lblSepHorz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblSepHorz.Dock = System.Windows.Forms.DockStyle.Top
    Me.lblSepHorz.Location = New System.Drawing.Point(0, 0)
    Me.lblSepHorz.Margin = New System.Windows.Forms.Padding(2)
    Me.lblSepHorz.Name = "lblSepHorz"
    Me.lblSepHorz.Size = New System.Drawing.Size(1603, 2)
    Me.lblSepHorz.TabIndex = 183
    '
    'XtraScrollableControl3
    '
    Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 22)
    Me.XtraScrollableControl3.Margin = New System.Windows.Forms.Padding(2)
    Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
    Me.XtraScrollableControl3.Size = New System.Drawing.Size(8, 923)
    Me.XtraScrollableControl3.TabIndex = 186
    '
    'barTools
    '
    Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
    Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")), New DevExpress.XtraBars.BarManagerCategory("Accessories", New System.Guid("42f1447c-ca47-423d-aa51-19581759212d"))})
    Me.barTools.DockControls.Add(Me.barDockControlTop)
    Me.barTools.DockControls.Add(Me.barDockControlBottom)
    Me.barTools.DockControls.Add(Me.barDockControlLeft)
    Me.barTools.DockControls.Add(Me.barDockControlRight)
    Me.barTools.Form = Me
    Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbHome, Me.tbHelp, Me.mnuAccessories, Me.btnClothing, Me.btnHats, Me.btnAccessories, Me.tbNext, Me.chkSort, Me.sbSpacer, Me.BarSubItem1, Me.tbZoomAll, Me.tbZoomWin, Me.tbFullScreen, Me.tbExit, Me.btnApplique, Me.lblSave, Me.txtChartName, Me.tbGuideSheet})
    Me.barTools.MaxItemId = 51
    Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
    '
    'Bar1
    '
    Me.Bar1.BarName = "barTools"
    Me.Bar1.DockCol = 0
    Me.Bar1.DockRow = 0
    Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
    Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuAccessories, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHome, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGuideSheet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbNext, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbExit, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkSort, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.lblSave), New DevExpress.XtraBars.LinkPersistInfo(Me.txtChartName)})
    Me.Bar1.OptionsBar.AllowQuickCustomization = False
    Me.Bar1.OptionsBar.DisableClose = True
    Me.Bar1.OptionsBar.DisableCustomization = True
    Me.Bar1.OptionsBar.DrawDragBorder = False
    Me.Bar1.OptionsBar.UseWholeRow = True
    Me.Bar1.Text = "Tools"
    '
    'mnuAccessories
    '
    Me.mnuAccessories.Caption = "Styles"
    Me.mnuAccessories.CategoryGuid = New System.Guid("42f1447c-ca47-423d-aa51-19581759212d")
    Me.mnuAccessories.Id = 18
    Me.mnuAccessories.ImageOptions.Image = CType(resources.GetObject("mnuAccessories.ImageOptions.Image"), System.Drawing.Image)
    Me.mnuAccessories.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.mnuAccessories.ItemAppearance.Hovered.Options.UseFont = True
    Me.mnuAccessories.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mnuAccessories.ItemAppearance.Normal.Options.UseFont = True
    Me.mnuAccessories.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.mnuAccessories.ItemAppearance.Pressed.Options.UseFont = True
    Me.mnuAccessories.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnClothing), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAccessories), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHats), New DevExpress.XtraBars.LinkPersistInfo(Me.btnApplique)})
    Me.mnuAccessories.Name = "mnuAccessories"
    '
    'btnClothing
    '
    Me.btnClothing.Caption = "Clothing"
    Me.btnClothing.CategoryGuid = New System.Guid("42f1447c-ca47-423d-aa51-19581759212d")
    Me.btnClothing.Id = 19
    Me.btnClothing.ImageOptions.Image = CType(resources.GetObject("btnClothing.ImageOptions.Image"), System.Drawing.Image)
    Me.btnClothing.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnClothing.ItemAppearance.Hovered.Options.UseFont = True
    Me.btnClothing.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnClothing.ItemAppearance.Normal.Options.UseFont = True
    Me.btnClothing.Name = "btnClothing"
    Me.btnClothing.Tag = "1"
    '
    'btnAccessories
    '
    Me.btnAccessories.Caption = "Accessories"
    Me.btnAccessories.CategoryGuid = New System.Guid("42f1447c-ca47-423d-aa51-19581759212d")
    Me.btnAccessories.Id = 27
    Me.btnAccessories.ImageOptions.Image = CType(resources.GetObject("btnAccessories.ImageOptions.Image"), System.Drawing.Image)
    Me.btnAccessories.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnAccessories.ItemAppearance.Hovered.Options.UseFont = True
    Me.btnAccessories.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnAccessories.ItemAppearance.Normal.Options.UseFont = True
    Me.btnAccessories.Name = "btnAccessories"
    Me.btnAccessories.Tag = "2"
    '
    'btnHats
    '
    Me.btnHats.Caption = "Hats"
    Me.btnHats.CategoryGuid = New System.Guid("42f1447c-ca47-423d-aa51-19581759212d")
    Me.btnHats.Id = 26
    Me.btnHats.ImageOptions.Image = CType(resources.GetObject("btnHats.ImageOptions.Image"), System.Drawing.Image)
    Me.btnHats.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnHats.ItemAppearance.Hovered.Options.UseFont = True
    Me.btnHats.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnHats.ItemAppearance.Normal.Options.UseFont = True
    Me.btnHats.Name = "btnHats"
    Me.btnHats.Tag = "3"
    '
    'btnApplique
    '
    Me.btnApplique.Caption = "Applique"
    Me.btnApplique.CategoryGuid = New System.Guid("42f1447c-ca47-423d-aa51-19581759212d")
    Me.btnApplique.Id = 47
    Me.btnApplique.ImageOptions.Image = CType(resources.GetObject("btnApplique.ImageOptions.Image"), System.Drawing.Image)
    Me.btnApplique.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnApplique.ItemAppearance.Hovered.Options.UseFont = True
    Me.btnApplique.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnApplique.ItemAppearance.Normal.Options.UseFont = True
    Me.btnApplique.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnApplique.ItemAppearance.Pressed.Options.UseFont = True
    Me.btnApplique.Name = "btnApplique"
    Me.btnApplique.Tag = "4"
    '
    'tbHome
    '
    Me.tbHome.Caption = "Home"
    Me.tbHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.tbHome.Id = 6
    Me.tbHome.ImageOptions.Image = CType(resources.GetObject("tbHome.ImageOptions.Image"), System.Drawing.Image)
    Me.tbHome.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbHome.ItemAppearance.Hovered.Options.UseFont = True
    Me.tbHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbHome.ItemAppearance.Normal.Options.UseFont = True
    Me.tbHome.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbHome.ItemAppearance.Pressed.Options.UseFont = True
    Me.tbHome.Name = "tbHome"
    Me.tbHome.Tag = "tbHome"
    '
    'BarSubItem1
    '
    Me.BarSubItem1.Caption = "View"
    Me.BarSubItem1.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.BarSubItem1.Id = 42
    Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
    Me.BarSubItem1.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.BarSubItem1.ItemAppearance.Hovered.Options.UseFont = True
    Me.BarSubItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.BarSubItem1.ItemAppearance.Normal.Options.UseFont = True
    Me.BarSubItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.BarSubItem1.ItemAppearance.Pressed.Options.UseFont = True
    Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbZoomAll), New DevExpress.XtraBars.LinkPersistInfo(Me.tbZoomWin), New DevExpress.XtraBars.LinkPersistInfo(Me.tbFullScreen)})
    Me.BarSubItem1.Name = "BarSubItem1"
    Me.BarSubItem1.Tag = "mnuView"
    '
    'tbZoomAll
    '
    Me.tbZoomAll.Caption = "Zoom All"
    Me.tbZoomAll.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.tbZoomAll.Id = 43
    Me.tbZoomAll.ImageOptions.Image = CType(resources.GetObject("tbZoomAll.ImageOptions.Image"), System.Drawing.Image)
    Me.tbZoomAll.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbZoomAll.ItemAppearance.Hovered.Options.UseFont = True
    Me.tbZoomAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbZoomAll.ItemAppearance.Normal.Options.UseFont = True
    Me.tbZoomAll.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbZoomAll.ItemAppearance.Pressed.Options.UseFont = True
    Me.tbZoomAll.Name = "tbZoomAll"
    Me.tbZoomAll.Tag = "tbZoomAll"
    '
    'tbZoomWin
    '
    Me.tbZoomWin.Caption = "Zoom Window"
    Me.tbZoomWin.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.tbZoomWin.Id = 44
    Me.tbZoomWin.ImageOptions.Image = CType(resources.GetObject("tbZoomWin.ImageOptions.Image"), System.Drawing.Image)
    Me.tbZoomWin.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbZoomWin.ItemAppearance.Hovered.Options.UseFont = True
    Me.tbZoomWin.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbZoomWin.ItemAppearance.Normal.Options.UseFont = True
    Me.tbZoomWin.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbZoomWin.ItemAppearance.Pressed.Options.UseFont = True
    Me.tbZoomWin.Name = "tbZoomWin"
    Me.tbZoomWin.Tag = "tbZoomWin"
    '
    'tbFullScreen
    '
    Me.tbFullScreen.Caption = "Full Screen"
    Me.tbFullScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.tbFullScreen.Id = 45
    Me.tbFullScreen.ImageOptions.Image = CType(resources.GetObject("tbFullScreen.ImageOptions.Image"), System.Drawing.Image)
    Me.tbFullScreen.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbFullScreen.ItemAppearance.Hovered.Options.UseFont = True
    Me.tbFullScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbFullScreen.ItemAppearance.Normal.Options.UseFont = True
    Me.tbFullScreen.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbFullScreen.ItemAppearance.Pressed.Options.UseFont = True
    Me.tbFullScreen.Name = "tbFullScreen"
    Me.tbFullScreen.Tag = "tbFullScreen"
    '
    'tbGuideSheet
    '
    Me.tbGuideSheet.Caption = "Guide Sheet"
    Me.tbGuideSheet.Id = 50
    Me.tbGuideSheet.ImageOptions.Image = CType(resources.GetObject("tbGuideSheet.ImageOptions.Image"), System.Drawing.Image)
    Me.tbGuideSheet.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbGuideSheet.ItemAppearance.Hovered.Options.UseFont = True
    Me.tbGuideSheet.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbGuideSheet.ItemAppearance.Normal.Options.UseFont = True
    Me.tbGuideSheet.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbGuideSheet.ItemAppearance.Pressed.Options.UseFont = True
    Me.tbGuideSheet.Name = "tbGuideSheet"
    Me.tbGuideSheet.Tag = "tbGuideSheet"
    '
    'tbNext
    '
    Me.tbNext.Caption = "Next"
    Me.tbNext.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.tbNext.Id = 33
    Me.tbNext.ImageOptions.Image = CType(resources.GetObject("tbNext.ImageOptions.Image"), System.Drawing.Image)
    Me.tbNext.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbNext.ItemAppearance.Hovered.Options.UseFont = True
    Me.tbNext.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbNext.ItemAppearance.Normal.Options.UseFont = True
    Me.tbNext.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbNext.ItemAppearance.Pressed.Options.UseFont = True
    Me.tbNext.Name = "tbNext"
    Me.tbNext.Tag = "tbNext"
    '
    'tbHelp
    '
    Me.tbHelp.Caption = "Help"
    Me.tbHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.tbHelp.Id = 13
    Me.tbHelp.ImageOptions.Image = CType(resources.GetObject("tbHelp.ImageOptions.Image"), System.Drawing.Image)
    Me.tbHelp.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbHelp.ItemAppearance.Hovered.Options.UseFont = True
    Me.tbHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbHelp.ItemAppearance.Normal.Options.UseFont = True
    Me.tbHelp.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbHelp.ItemAppearance.Pressed.Options.UseFont = True
    Me.tbHelp.Name = "tbHelp"
    Me.tbHelp.Tag = "tbHelp"
    '
    'tbExit
    '
    Me.tbExit.Caption = "Exit"
    Me.tbExit.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.tbExit.Id = 46
    Me.tbExit.ImageOptions.Image = CType(resources.GetObject("tbExit.ImageOptions.Image"), System.Drawing.Image)
    Me.tbExit.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbExit.ItemAppearance.Hovered.Options.UseFont = True
    Me.tbExit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbExit.ItemAppearance.Normal.Options.UseFont = True
    Me.tbExit.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.tbExit.ItemAppearance.Pressed.Options.UseFont = True
    Me.tbExit.Name = "tbExit"
    Me.tbExit.Tag = "tbExit"
    '
    'chkSort
    '
    Me.chkSort.Caption = "Sort"
    Me.chkSort.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.chkSort.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
    Me.chkSort.Id = 35
    Me.chkSort.ImageOptions.Image = CType(resources.GetObject("chkSort.ImageOptions.Image"), System.Drawing.Image)
    Me.chkSort.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.chkSort.ItemAppearance.Hovered.Options.UseFont = True
    Me.chkSort.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkSort.ItemAppearance.Normal.Options.UseFont = True
    Me.chkSort.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.chkSort.ItemAppearance.Pressed.Options.UseFont = True
    Me.chkSort.Name = "chkSort"
    Me.chkSort.Tag = "chkSort"
    Me.chkSort.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
    '
    'lblSave
    '
    Me.lblSave.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
    Me.lblSave.Caption = "           "
    Me.lblSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.lblSave.Id = 48
    Me.lblSave.Name = "lblSave"
    '
    'txtChartName
    '
    Me.txtChartName.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
    Me.txtChartName.Caption = "Chart Name:"
    Me.txtChartName.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.txtChartName.Id = 49
    Me.txtChartName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtChartName.ItemAppearance.Normal.Options.UseFont = True
    Me.txtChartName.Name = "txtChartName"
    '
    'barDockControlTop
    '
    Me.barDockControlTop.CausesValidation = False
    Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
    Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
    Me.barDockControlTop.Manager = Me.barTools
    Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(2)
    Me.barDockControlTop.Size = New System.Drawing.Size(1607, 50)
    '
    'barDockControlBottom
    '
    Me.barDockControlBottom.CausesValidation = False
    Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.barDockControlBottom.Location = New System.Drawing.Point(0, 997)
    Me.barDockControlBottom.Manager = Me.barTools
    Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(2)
    Me.barDockControlBottom.Size = New System.Drawing.Size(1607, 0)
    '
    'barDockControlLeft
    '
    Me.barDockControlLeft.CausesValidation = False
    Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
    Me.barDockControlLeft.Location = New System.Drawing.Point(0, 50)
    Me.barDockControlLeft.Manager = Me.barTools
    Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(2)
    Me.barDockControlLeft.Size = New System.Drawing.Size(0, 947)
    '
    'barDockControlRight
    '
    Me.barDockControlRight.CausesValidation = False
    Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
    Me.barDockControlRight.Location = New System.Drawing.Point(1607, 50)
    Me.barDockControlRight.Manager = Me.barTools
    Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(2)
    Me.barDockControlRight.Size = New System.Drawing.Size(0, 947)
    '
    'sbSpacer
    '
    Me.sbSpacer.Caption = "     "
    Me.sbSpacer.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.sbSpacer.Id = 36
    Me.sbSpacer.Name = "sbSpacer"
    '
    'RepositoryItemCalcEdit1
    '
    Me.RepositoryItemCalcEdit1.AutoHeight = False
    Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
    '
    'CD1
    '
    Me.CD1.FileName = "CD1"
    '
    'frmDesigner
    '
    Me.Appearance.Options.UseFont = True
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.ClientSize = New System.Drawing.Size(1607, 997)
    Me.ControlBox = False
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Controls.Add(Me.barDockControlLeft)
    Me.Controls.Add(Me.barDockControlRight)
    Me.Controls.Add(Me.barDockControlBottom)
    Me.Controls.Add(Me.barDockControlTop)
    Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.IconOptions.ShowIcon = False
    Me.MaximizeBox = False
    Me.Name = "frmDesigner"
    Me.ShowInTaskbar = False
    Me.Text = "Designer"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    Me.TableLayoutPanel1.ResumeLayout(False)
    CType(Me.tabStyles, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabStyles.ResumeLayout(False)
    Me.tabStyleSelect.ResumeLayout(False)
    Me.XtraScrollableControl1.ResumeLayout(False)
    CType(Me.galleryStyle, System.ComponentModel.ISupportInitialize).EndInit()
    Me.galleryStyle.ResumeLayout(False)
    Me.tabPockets.ResumeLayout(False)
    CType(Me.galleryPockets, System.ComponentModel.ISupportInitialize).EndInit()
    Me.galleryPockets.ResumeLayout(False)
    Me.tabSettings.ResumeLayout(False)
    Me.tabSettings.PerformLayout()
    CType(Me.cmbLegLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbPktHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkFlap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbCollarWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbPktWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbCircum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.XtraScrollableControl2.ResumeLayout(False)
    CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabAll.ResumeLayout(False)
    Me.tabPatterns.ResumeLayout(False)
    Me.XtraScrollableControl4.ResumeLayout(False)
    Me.TableLayoutPanel2.ResumeLayout(False)
    Me.tabSummary.ResumeLayout(False)
    CType(Me.GroupControl51, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupControl51.ResumeLayout(False)
    CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).EndInit()
    Me.scrollHeader.ResumeLayout(False)
    CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
  Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
  Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
  Friend WithEvents tabPatterns As DevExpress.XtraTab.XtraTabPage
  Friend WithEvents CAD3 As CADEngine.NET.CADControl
  Friend WithEvents CAD2 As CADEngine.NET.CADControl
  Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
  Friend WithEvents GroupControl51 As DevExpress.XtraEditors.GroupControl
  Friend WithEvents webSummary As WebBrowser
  Friend WithEvents picStylePicBack As PictureBox
  Friend WithEvents picStylePicFront As PictureBox
  Friend WithEvents galleryStyle As DevExpress.XtraBars.Ribbon.GalleryControl
  Friend WithEvents GalleryControlClient1 As DevExpress.XtraBars.Ribbon.GalleryControlClient
  Friend WithEvents barTools As DevExpress.XtraBars.BarManager
  Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
  Friend WithEvents mnuAccessories As DevExpress.XtraBars.BarSubItem
  Friend WithEvents btnHats As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents btnAccessories As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents btnClothing As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tbHome As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
  Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
  Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
  Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
  Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
  Friend WithEvents CAD1 As CADEngine.NET.CADControl
  Friend WithEvents scrollHeader As DevExpress.XtraEditors.XtraScrollableControl
  Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
  Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
  Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
  Friend WithEvents tbNext As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents chkSort As DevExpress.XtraBars.BarCheckItem
  Friend WithEvents sbSpacer As DevExpress.XtraBars.BarStaticItem
  Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
  Friend WithEvents tabStyles As DevExpress.XtraTab.XtraTabControl
  Friend WithEvents tabStyleSelect As DevExpress.XtraTab.XtraTabPage
  Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
  Friend WithEvents tabSettings As DevExpress.XtraTab.XtraTabPage
  Friend WithEvents Label23 As Label
  Friend WithEvents cmbCollarWidth As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents Label21 As Label
  Friend WithEvents cmbSeams As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents Label10 As Label
  Friend WithEvents cmbCircum As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents Label5 As Label
  Friend WithEvents Label6 As Label
  Friend WithEvents cmbDepth As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents cmbHeight As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents Label3 As Label
  Friend WithEvents Label4 As Label
  Friend WithEvents cmbWidth As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents cmbLength As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
  Friend WithEvents tbZoomAll As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tbZoomWin As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tbFullScreen As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tbExit As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents cmbPktHeight As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents Label2 As Label
  Friend WithEvents cmbPktWidth As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents Label1 As Label
  Friend WithEvents chkFlap As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents tabPockets As DevExpress.XtraTab.XtraTabPage
  Friend WithEvents galleryPockets As DevExpress.XtraBars.Ribbon.GalleryControl
  Friend WithEvents GalleryControlClient2 As DevExpress.XtraBars.Ribbon.GalleryControlClient
  Friend WithEvents btnApplique As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents Label11 As Label
  Friend WithEvents lblSave As DevExpress.XtraBars.BarStaticItem
  Friend WithEvents Label8 As Label
  Friend WithEvents cmbLegLength As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents CD1 As OpenFileDialog
  Friend WithEvents txtChartName As DevExpress.XtraBars.BarStaticItem
  Friend WithEvents tbGuideSheet As DevExpress.XtraBars.BarButtonItem
End Class
