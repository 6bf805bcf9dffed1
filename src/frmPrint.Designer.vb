Imports DevExpress.Utils
Imports FocusedTextBox
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTab
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Preview
Imports DevExpress.XtraRichEdit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint))
        Me.CADAll = New CADEngine.NET.CADControl()
        Me.CADPocket = New CADEngine.NET.CADControl()
        Me.CADLower = New CADEngine.NET.CADControl()
        Me.CADCollar = New CADEngine.NET.CADControl()
        Me.CADSleeve = New CADEngine.NET.CADControl()
        Me.CADFacing = New CADEngine.NET.CADControl()
        Me.CADTorso = New CADEngine.NET.CADControl()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabPatterns = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barTop = New DevExpress.XtraBars.Bar()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.tbBack = New DevExpress.XtraBars.BarButtonItem()
        Me.tbOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSave = New DevExpress.XtraBars.BarButtonItem()
        Me.tbPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSummary = New DevExpress.XtraBars.BarButtonItem()
        Me.tbLayout = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFolder = New DevExpress.XtraBars.BarButtonItem()
        Me.tbHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.tbExit = New DevExpress.XtraBars.BarButtonItem()
        Me.barSide = New DevExpress.XtraBars.Bar()
        Me.tbZA = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZW = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFH = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFV = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCO = New DevExpress.XtraBars.BarButtonItem()
        Me.tbRO = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSZ = New DevExpress.XtraBars.BarButtonItem()
        Me.tbGP = New DevExpress.XtraBars.BarButtonItem()
        Me.tbGX = New DevExpress.XtraBars.BarButtonItem()
        Me.tbEsc = New DevExpress.XtraBars.BarButtonItem()
        Me.chkSE = New DevExpress.XtraBars.BarCheckItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.tbZI = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZO = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZP = New DevExpress.XtraBars.BarButtonItem()
        Me.tbColor = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSpace = New DevExpress.XtraBars.BarButtonItem()
        Me.tbErase = New DevExpress.XtraBars.BarButtonItem()
        Me.tbEnter = New DevExpress.XtraBars.BarButtonItem()
        Me.tbNumbers = New DevExpress.XtraBars.BarButtonItem()
        Me.chkPan = New DevExpress.XtraBars.BarCheckItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.picStylePicBack = New System.Windows.Forms.PictureBox()
        Me.picBack = New System.Windows.Forms.PictureBox()
        Me.picStylePicFront = New System.Windows.Forms.PictureBox()
        Me.picYardage = New System.Windows.Forms.PictureBox()
        Me.picPatterns = New System.Windows.Forms.PictureBox()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.picSwatch = New System.Windows.Forms.PictureBox()
        Me.GroupControl51 = New DevExpress.XtraEditors.GroupControl()
        Me.webSummary = New System.Windows.Forms.WebBrowser()
        Me.btnAlign = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDone = New DevExpress.XtraEditors.SimpleButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabPatterns.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picYardage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPatterns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl51, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl51.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CADAll
        '
        Me.CADAll.BackColor = System.Drawing.Color.White
        Me.CADAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADAll.Location = New System.Drawing.Point(2, 2)
        Me.CADAll.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CADAll.Name = "CADAll"
        Me.CADAll.Size = New System.Drawing.Size(743, 723)
        Me.CADAll.TabIndex = 0
        '
        'CADPocket
        '
        Me.CADPocket.BackColor = System.Drawing.Color.White
        Me.CADPocket.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADPocket.Location = New System.Drawing.Point(760, 204)
        Me.CADPocket.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CADPocket.Name = "CADPocket"
        Me.CADPocket.Size = New System.Drawing.Size(55, 48)
        Me.CADPocket.TabIndex = 1
        Me.CADPocket.Visible = False
        '
        'CADLower
        '
        Me.CADLower.BackColor = System.Drawing.Color.White
        Me.CADLower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADLower.Location = New System.Drawing.Point(886, 204)
        Me.CADLower.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CADLower.Name = "CADLower"
        Me.CADLower.Size = New System.Drawing.Size(55, 48)
        Me.CADLower.TabIndex = 2
        Me.CADLower.Visible = False
        '
        'CADCollar
        '
        Me.CADCollar.BackColor = System.Drawing.Color.White
        Me.CADCollar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADCollar.Location = New System.Drawing.Point(822, 204)
        Me.CADCollar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CADCollar.Name = "CADCollar"
        Me.CADCollar.Size = New System.Drawing.Size(55, 48)
        Me.CADCollar.TabIndex = 3
        Me.CADCollar.Visible = False
        '
        'CADSleeve
        '
        Me.CADSleeve.BackColor = System.Drawing.Color.White
        Me.CADSleeve.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADSleeve.Location = New System.Drawing.Point(886, 258)
        Me.CADSleeve.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CADSleeve.Name = "CADSleeve"
        Me.CADSleeve.Size = New System.Drawing.Size(55, 48)
        Me.CADSleeve.TabIndex = 4
        Me.CADSleeve.Visible = False
        '
        'CADFacing
        '
        Me.CADFacing.BackColor = System.Drawing.Color.White
        Me.CADFacing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADFacing.Location = New System.Drawing.Point(760, 258)
        Me.CADFacing.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CADFacing.Name = "CADFacing"
        Me.CADFacing.Size = New System.Drawing.Size(55, 48)
        Me.CADFacing.TabIndex = 13
        Me.CADFacing.Visible = False
        '
        'CADTorso
        '
        Me.CADTorso.BackColor = System.Drawing.Color.White
        Me.CADTorso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADTorso.Location = New System.Drawing.Point(822, 258)
        Me.CADTorso.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CADTorso.Name = "CADTorso"
        Me.CADTorso.Size = New System.Drawing.Size(55, 48)
        Me.CADTorso.TabIndex = 12
        Me.CADTorso.Visible = False
        '
        'tabAll
        '
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Location = New System.Drawing.Point(12, 19)
        Me.tabAll.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabPatterns
        Me.tabAll.Size = New System.Drawing.Size(1121, 748)
        Me.tabAll.TabIndex = 21
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPatterns, Me.tabSummary})
        '
        'tabPatterns
        '
        Me.tabPatterns.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabPatterns.Appearance.Header.Options.UseFont = True
        Me.tabPatterns.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.Appearance.HeaderActive.Options.UseFont = True
        Me.tabPatterns.Appearance.PageClient.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabPatterns.Appearance.PageClient.Options.UseFont = True
        Me.tabPatterns.Controls.Add(Me.PanelControl1)
        Me.tabPatterns.Controls.Add(Me.PanelControl2)
        Me.tabPatterns.ImageOptions.Image = CType(resources.GetObject("tabPatterns.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPatterns.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabPatterns.Name = "tabPatterns"
        Me.tabPatterns.Size = New System.Drawing.Size(1119, 704)
        Me.tabPatterns.Text = "Patterns"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.CAD2)
        Me.PanelControl1.Location = New System.Drawing.Point(769, 14)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(280, 339)
        Me.PanelControl1.TabIndex = 26
        '
        'CAD2
        '
        Me.CAD2.BackColor = System.Drawing.Color.White
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD2.Location = New System.Drawing.Point(2, 2)
        Me.CAD2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(276, 335)
        Me.CAD2.TabIndex = 14
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.CADAll)
        Me.PanelControl2.Location = New System.Drawing.Point(14, 14)
        Me.PanelControl2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(747, 727)
        Me.PanelControl2.TabIndex = 1
        '
        'tabSummary
        '
        Me.tabSummary.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSummary.Appearance.Header.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSummary.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSummary.Appearance.PageClient.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSummary.Appearance.PageClient.Options.UseFont = True
        Me.tabSummary.Controls.Add(Me.rtfEdit)
        Me.tabSummary.Controls.Add(Me.picStylePicBack)
        Me.tabSummary.Controls.Add(Me.CADFacing)
        Me.tabSummary.Controls.Add(Me.picBack)
        Me.tabSummary.Controls.Add(Me.CADTorso)
        Me.tabSummary.Controls.Add(Me.picStylePicFront)
        Me.tabSummary.Controls.Add(Me.CADSleeve)
        Me.tabSummary.Controls.Add(Me.picYardage)
        Me.tabSummary.Controls.Add(Me.CADCollar)
        Me.tabSummary.Controls.Add(Me.picPatterns)
        Me.tabSummary.Controls.Add(Me.CADLower)
        Me.tabSummary.Controls.Add(Me.CADPocket)
        Me.tabSummary.Controls.Add(Me.picFront)
        Me.tabSummary.Controls.Add(Me.picSwatch)
        Me.tabSummary.Controls.Add(Me.GroupControl51)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(1130, 721)
        Me.tabSummary.Text = "Summary"
        '
        'rtfEdit
        '
        Me.rtfEdit.Location = New System.Drawing.Point(786, 417)
        Me.rtfEdit.MenuManager = Me.barTools
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Size = New System.Drawing.Size(155, 96)
        Me.rtfEdit.TabIndex = 375
        Me.rtfEdit.Visible = False
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barTop, Me.barSide})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("View", New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")), New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbZA, Me.tbZW, Me.tbZI, Me.tbZO, Me.tbZP, Me.tbBack, Me.tbSave, Me.tbPrint, Me.tbSummary, Me.tbCO, Me.tbRO, Me.tbFH, Me.tbHelp, Me.tbFV, Me.tbSZ, Me.tbGP, Me.tbGX, Me.tbLayout, Me.tbFolder, Me.tbOpen, Me.tbExit, Me.tbEsc, Me.tbColor, Me.tbSpace, Me.tbErase, Me.tbEnter, Me.tbNumbers, Me.BarStaticItem1, Me.chkSE, Me.chkPan, Me.BarButtonItem1})
        Me.barTools.MaxItemId = 38
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'barTop
        '
        Me.barTop.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barTop.BarAppearance.Normal.Options.UseFont = True
        Me.barTop.BarName = "barTools"
        Me.barTop.DockCol = 0
        Me.barTop.DockRow = 0
        Me.barTop.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barTop.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarStaticItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.KeyTip), DevExpress.XtraBars.BarLinkUserDefines), Me.tbBack, "", False, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu, "", ""), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSummary, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbLayout, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFolder, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbExit, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.barTop.OptionsBar.AllowQuickCustomization = False
        Me.barTop.OptionsBar.DisableClose = True
        Me.barTop.OptionsBar.DisableCustomization = True
        Me.barTop.OptionsBar.DrawDragBorder = False
        Me.barTop.OptionsBar.UseWholeRow = True
        Me.barTop.Text = "Tools"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Finish Patterns"
        Me.BarStaticItem1.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.BarStaticItem1.Id = 34
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'tbBack
        '
        Me.tbBack.Caption = "Back"
        Me.tbBack.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbBack.Hint = "Back"
        Me.tbBack.Id = 6
        Me.tbBack.ImageOptions.Image = CType(resources.GetObject("tbBack.ImageOptions.Image"), System.Drawing.Image)
        Me.tbBack.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBack.ItemAppearance.Normal.Options.UseFont = True
        Me.tbBack.Name = "tbBack"
        Me.tbBack.Tag = "Back"
        '
        'tbOpen
        '
        Me.tbOpen.Caption = "Open"
        Me.tbOpen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbOpen.Hint = "Open File"
        Me.tbOpen.Id = 22
        Me.tbOpen.ImageOptions.Image = CType(resources.GetObject("tbOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.tbOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.tbOpen.Name = "tbOpen"
        Me.tbOpen.Tag = "FO"
        '
        'tbSave
        '
        Me.tbSave.Caption = "Save"
        Me.tbSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSave.Hint = "Save"
        Me.tbSave.Id = 7
        Me.tbSave.ImageOptions.Image = CType(resources.GetObject("tbSave.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSave.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Tag = "Save"
        '
        'tbPrint
        '
        Me.tbPrint.Caption = "Print"
        Me.tbPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbPrint.Hint = "Print"
        Me.tbPrint.Id = 8
        Me.tbPrint.ImageOptions.Image = CType(resources.GetObject("tbPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.tbPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Tag = "Print"
        '
        'tbSummary
        '
        Me.tbSummary.Caption = "Summary"
        Me.tbSummary.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSummary.Hint = "Summary"
        Me.tbSummary.Id = 9
        Me.tbSummary.ImageOptions.Image = CType(resources.GetObject("tbSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSummary.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSummary.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSummary.Name = "tbSummary"
        Me.tbSummary.Tag = "Summary"
        '
        'tbLayout
        '
        Me.tbLayout.Caption = "Yardage"
        Me.tbLayout.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbLayout.Hint = "Layout"
        Me.tbLayout.Id = 20
        Me.tbLayout.ImageOptions.Image = CType(resources.GetObject("tbLayout.ImageOptions.Image"), System.Drawing.Image)
        Me.tbLayout.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbLayout.ItemAppearance.Normal.Options.UseFont = True
        Me.tbLayout.Name = "tbLayout"
        Me.tbLayout.Tag = "Layout"
        '
        'tbFolder
        '
        Me.tbFolder.Caption = "Folder"
        Me.tbFolder.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbFolder.Hint = "Open Program Folder"
        Me.tbFolder.Id = 21
        Me.tbFolder.ImageOptions.Image = CType(resources.GetObject("tbFolder.ImageOptions.Image"), System.Drawing.Image)
        Me.tbFolder.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFolder.ItemAppearance.Normal.Options.UseFont = True
        Me.tbFolder.Name = "tbFolder"
        Me.tbFolder.Tag = "Folder"
        '
        'tbHelp
        '
        Me.tbHelp.Caption = "Help"
        Me.tbHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbHelp.Hint = "Program Help"
        Me.tbHelp.Id = 13
        Me.tbHelp.ImageOptions.Image = CType(resources.GetObject("tbHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.Tag = "Help"
        '
        'tbExit
        '
        Me.tbExit.Caption = "Exit"
        Me.tbExit.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbExit.Hint = "Exit"
        Me.tbExit.Id = 23
        Me.tbExit.ImageOptions.Image = CType(resources.GetObject("tbExit.ImageOptions.Image"), System.Drawing.Image)
        Me.tbExit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbExit.ItemAppearance.Normal.Options.UseFont = True
        Me.tbExit.Name = "tbExit"
        Me.tbExit.Tag = "Exit"
        '
        'barSide
        '
        Me.barSide.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barSide.BarAppearance.Normal.Options.UseFont = True
        Me.barSide.BarName = "barSide"
        Me.barSide.DockCol = 0
        Me.barSide.DockRow = 0
        Me.barSide.DockStyle = DevExpress.XtraBars.BarDockStyle.Left
        Me.barSide.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZA, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZW, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFH, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFV, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCO, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbRO, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSZ, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGP, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGX, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbEsc, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkSE, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.barSide.OptionsBar.AllowQuickCustomization = False
        Me.barSide.OptionsBar.DisableClose = True
        Me.barSide.OptionsBar.DisableCustomization = True
        Me.barSide.OptionsBar.DrawDragBorder = False
        Me.barSide.OptionsBar.RotateWhenVertical = False
        Me.barSide.OptionsBar.UseWholeRow = True
        Me.barSide.Text = "SideBar"
        '
        'tbZA
        '
        Me.tbZA.Caption = "ZA"
        Me.tbZA.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZA.Hint = "Zoom All"
        Me.tbZA.Id = 0
        Me.tbZA.ImageOptions.Image = CType(resources.GetObject("tbZA.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZA.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZA.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZA.Name = "tbZA"
        Me.tbZA.Tag = "ZA"
        '
        'tbZW
        '
        Me.tbZW.Caption = "ZW"
        Me.tbZW.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZW.Hint = "Zoom Window"
        Me.tbZW.Id = 1
        Me.tbZW.ImageOptions.Image = CType(resources.GetObject("tbZW.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZW.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZW.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZW.Name = "tbZW"
        Me.tbZW.Tag = "ZW"
        '
        'tbFH
        '
        Me.tbFH.Caption = "FH"
        Me.tbFH.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbFH.Hint = "Flip Horizontal"
        Me.tbFH.Id = 12
        Me.tbFH.ImageOptions.Image = CType(resources.GetObject("tbFH.ImageOptions.Image"), System.Drawing.Image)
        Me.tbFH.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFH.ItemAppearance.Normal.Options.UseFont = True
        Me.tbFH.Name = "tbFH"
        Me.tbFH.Tag = "FH"
        '
        'tbFV
        '
        Me.tbFV.Caption = "FV"
        Me.tbFV.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbFV.Hint = "Flip Vertical"
        Me.tbFV.Id = 16
        Me.tbFV.ImageOptions.Image = CType(resources.GetObject("tbFV.ImageOptions.Image"), System.Drawing.Image)
        Me.tbFV.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFV.ItemAppearance.Normal.Options.UseFont = True
        Me.tbFV.Name = "tbFV"
        Me.tbFV.Tag = "FV"
        '
        'tbCO
        '
        Me.tbCO.Caption = "CO"
        Me.tbCO.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCO.Hint = "Copy"
        Me.tbCO.Id = 10
        Me.tbCO.ImageOptions.Image = CType(resources.GetObject("tbCO.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCO.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCO.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCO.Name = "tbCO"
        Me.tbCO.Tag = "CO"
        '
        'tbRO
        '
        Me.tbRO.Caption = "RO"
        Me.tbRO.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbRO.Hint = "Rotate"
        Me.tbRO.Id = 11
        Me.tbRO.ImageOptions.Image = CType(resources.GetObject("tbRO.ImageOptions.Image"), System.Drawing.Image)
        Me.tbRO.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbRO.ItemAppearance.Normal.Options.UseFont = True
        Me.tbRO.Name = "tbRO"
        Me.tbRO.Tag = "RO"
        '
        'tbSZ
        '
        Me.tbSZ.Caption = "SZ"
        Me.tbSZ.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSZ.Hint = "Scale Objects"
        Me.tbSZ.Id = 17
        Me.tbSZ.ImageOptions.Image = CType(resources.GetObject("tbSZ.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSZ.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSZ.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSZ.Name = "tbSZ"
        Me.tbSZ.Tag = "SZ"
        '
        'tbGP
        '
        Me.tbGP.Caption = "GP"
        Me.tbGP.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbGP.Hint = "Group Objects"
        Me.tbGP.Id = 18
        Me.tbGP.ImageOptions.Image = CType(resources.GetObject("tbGP.ImageOptions.Image"), System.Drawing.Image)
        Me.tbGP.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGP.ItemAppearance.Normal.Options.UseFont = True
        Me.tbGP.Name = "tbGP"
        Me.tbGP.Tag = "GP"
        '
        'tbGX
        '
        Me.tbGX.Caption = "GX"
        Me.tbGX.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbGX.Hint = "Ungroup Objects"
        Me.tbGX.Id = 19
        Me.tbGX.ImageOptions.Image = CType(resources.GetObject("tbGX.ImageOptions.Image"), System.Drawing.Image)
        Me.tbGX.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGX.ItemAppearance.Normal.Options.UseFont = True
        Me.tbGX.Name = "tbGX"
        Me.tbGX.Tag = "GX"
        '
        'tbEsc
        '
        Me.tbEsc.Caption = "ESC"
        Me.tbEsc.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbEsc.Hint = "Escape"
        Me.tbEsc.Id = 24
        Me.tbEsc.ImageOptions.Image = CType(resources.GetObject("tbEsc.ImageOptions.Image"), System.Drawing.Image)
        Me.tbEsc.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEsc.ItemAppearance.Normal.Options.UseFont = True
        Me.tbEsc.Name = "tbEsc"
        Me.tbEsc.Tag = "ESC"
        '
        'chkSE
        '
        Me.chkSE.Caption = "SE"
        Me.chkSE.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.chkSE.Id = 35
        Me.chkSE.ImageOptions.Image = CType(resources.GetObject("chkSE.ImageOptions.Image"), System.Drawing.Image)
        Me.chkSE.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSE.ItemAppearance.Hovered.Options.UseFont = True
        Me.chkSE.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSE.ItemAppearance.Normal.Options.UseFont = True
        Me.chkSE.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSE.ItemAppearance.Pressed.Options.UseFont = True
        Me.chkSE.Name = "chkSE"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1222, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 819)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1222, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(85, 770)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1222, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 770)
        '
        'tbZI
        '
        Me.tbZI.Caption = "ZI"
        Me.tbZI.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZI.Hint = "Zoom In"
        Me.tbZI.Id = 2
        Me.tbZI.ImageOptions.Image = CType(resources.GetObject("tbZI.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZI.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZI.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZI.Name = "tbZI"
        Me.tbZI.Tag = "ZI"
        '
        'tbZO
        '
        Me.tbZO.Caption = "ZO"
        Me.tbZO.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZO.Hint = "Zoom Out"
        Me.tbZO.Id = 3
        Me.tbZO.ImageOptions.Image = CType(resources.GetObject("tbZO.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZO.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZO.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZO.Name = "tbZO"
        Me.tbZO.Tag = "ZO"
        '
        'tbZP
        '
        Me.tbZP.Caption = "ZP"
        Me.tbZP.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZP.Hint = "Zoom Previous"
        Me.tbZP.Id = 4
        Me.tbZP.ImageOptions.Image = CType(resources.GetObject("tbZP.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZP.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZP.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZP.Name = "tbZP"
        Me.tbZP.Tag = "ZP"
        '
        'tbColor
        '
        Me.tbColor.Caption = "CS"
        Me.tbColor.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbColor.Hint = "Select by Color"
        Me.tbColor.Id = 26
        Me.tbColor.ImageOptions.Image = CType(resources.GetObject("tbColor.ImageOptions.Image"), System.Drawing.Image)
        Me.tbColor.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbColor.ItemAppearance.Normal.Options.UseFont = True
        Me.tbColor.Name = "tbColor"
        Me.tbColor.Tag = "Color"
        '
        'tbSpace
        '
        Me.tbSpace.Caption = "SPC"
        Me.tbSpace.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSpace.Hint = "Space Bar"
        Me.tbSpace.Id = 28
        Me.tbSpace.ImageOptions.Image = CType(resources.GetObject("tbSpace.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSpace.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSpace.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSpace.Name = "tbSpace"
        Me.tbSpace.Tag = "Space"
        '
        'tbErase
        '
        Me.tbErase.Caption = "DEL"
        Me.tbErase.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbErase.Hint = "Erase Objects"
        Me.tbErase.Id = 29
        Me.tbErase.ImageOptions.Image = CType(resources.GetObject("tbErase.ImageOptions.Image"), System.Drawing.Image)
        Me.tbErase.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbErase.ItemAppearance.Normal.Options.UseFont = True
        Me.tbErase.Name = "tbErase"
        Me.tbErase.Tag = "Erase"
        '
        'tbEnter
        '
        Me.tbEnter.Caption = "Enter"
        Me.tbEnter.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbEnter.Hint = "Enter Key"
        Me.tbEnter.Id = 30
        Me.tbEnter.ImageOptions.Image = CType(resources.GetObject("tbEnter.ImageOptions.Image"), System.Drawing.Image)
        Me.tbEnter.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEnter.ItemAppearance.Normal.Options.UseFont = True
        Me.tbEnter.Name = "tbEnter"
        Me.tbEnter.Tag = "Enter"
        '
        'tbNumbers
        '
        Me.tbNumbers.Caption = "Num"
        Me.tbNumbers.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbNumbers.Hint = "Number Keys"
        Me.tbNumbers.Id = 31
        Me.tbNumbers.ImageOptions.Image = CType(resources.GetObject("tbNumbers.ImageOptions.Image"), System.Drawing.Image)
        Me.tbNumbers.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbNumbers.ItemAppearance.Normal.Options.UseFont = True
        Me.tbNumbers.Name = "tbNumbers"
        Me.tbNumbers.Tag = "Nums"
        '
        'chkPan
        '
        Me.chkPan.Caption = "Pan"
        Me.chkPan.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.chkPan.Id = 36
        Me.chkPan.ImageOptions.Image = CType(resources.GetObject("chkPan.ImageOptions.Image"), System.Drawing.Image)
        Me.chkPan.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkPan.ItemAppearance.Hovered.Options.UseFont = True
        Me.chkPan.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPan.ItemAppearance.Normal.Options.UseFont = True
        Me.chkPan.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkPan.ItemAppearance.Pressed.Options.UseFont = True
        Me.chkPan.Name = "chkPan"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "CO"
        Me.BarButtonItem1.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.BarButtonItem1.Id = 37
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        Me.BarButtonItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'picStylePicBack
        '
        Me.picStylePicBack.Location = New System.Drawing.Point(955, 218)
        Me.picStylePicBack.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(80, 44)
        Me.picStylePicBack.TabIndex = 86
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        '
        'picBack
        '
        Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picBack.Location = New System.Drawing.Point(742, 333)
        Me.picBack.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(171, 40)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBack.TabIndex = 115
        Me.picBack.TabStop = False
        Me.picBack.Visible = False
        '
        'picStylePicFront
        '
        Me.picStylePicFront.Location = New System.Drawing.Point(955, 164)
        Me.picStylePicFront.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(80, 48)
        Me.picStylePicFront.TabIndex = 85
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        '
        'picYardage
        '
        Me.picYardage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picYardage.Location = New System.Drawing.Point(955, 99)
        Me.picYardage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picYardage.Name = "picYardage"
        Me.picYardage.Size = New System.Drawing.Size(80, 59)
        Me.picYardage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picYardage.TabIndex = 114
        Me.picYardage.TabStop = False
        Me.picYardage.Visible = False
        '
        'picPatterns
        '
        Me.picPatterns.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPatterns.Location = New System.Drawing.Point(955, 28)
        Me.picPatterns.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picPatterns.Name = "picPatterns"
        Me.picPatterns.Size = New System.Drawing.Size(80, 65)
        Me.picPatterns.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPatterns.TabIndex = 114
        Me.picPatterns.TabStop = False
        Me.picPatterns.Visible = False
        '
        'picFront
        '
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(955, 268)
        Me.picFront.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(80, 40)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 114
        Me.picFront.TabStop = False
        Me.picFront.Visible = False
        '
        'picSwatch
        '
        Me.picSwatch.BackColor = System.Drawing.Color.White
        Me.picSwatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSwatch.Location = New System.Drawing.Point(752, 149)
        Me.picSwatch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSwatch.Name = "picSwatch"
        Me.picSwatch.Size = New System.Drawing.Size(106, 45)
        Me.picSwatch.TabIndex = 113
        Me.picSwatch.TabStop = False
        Me.picSwatch.Visible = False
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
        Me.GroupControl51.Location = New System.Drawing.Point(15, 12)
        Me.GroupControl51.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl51.Name = "GroupControl51"
        Me.GroupControl51.Size = New System.Drawing.Size(700, 729)
        Me.GroupControl51.TabIndex = 13
        '
        'webSummary
        '
        Me.webSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webSummary.IsWebBrowserContextMenuEnabled = False
        Me.webSummary.Location = New System.Drawing.Point(2, 22)
        Me.webSummary.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.webSummary.MinimumSize = New System.Drawing.Size(24, 20)
        Me.webSummary.Name = "webSummary"
        Me.webSummary.Size = New System.Drawing.Size(696, 705)
        Me.webSummary.TabIndex = 1
        '
        'btnAlign
        '
        Me.btnAlign.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnAlign.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlign.Appearance.Options.UseBackColor = True
        Me.btnAlign.Appearance.Options.UseFont = True
        Me.btnAlign.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnAlign.ImageOptions.Image = CType(resources.GetObject("btnAlign.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAlign.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnAlign.Location = New System.Drawing.Point(316, 15)
        Me.btnAlign.Name = "btnAlign"
        Me.btnAlign.Size = New System.Drawing.Size(56, 48)
        Me.btnAlign.TabIndex = 346
        Me.btnAlign.Text = "Print"
        Me.btnAlign.ToolTip = "Align"
        '
        'btnDone
        '
        Me.btnDone.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDone.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.Appearance.Options.UseBackColor = True
        Me.btnDone.Appearance.Options.UseFont = True
        Me.btnDone.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnDone.Location = New System.Drawing.Point(1008, 15)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(56, 48)
        Me.btnDone.TabIndex = 129
        Me.btnDone.Text = "Exit"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.7773852!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 99.22262!))
        Me.TableLayoutPanel1.Controls.Add(Me.tabAll, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(85, 49)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1137, 770)
        Me.TableLayoutPanel1.TabIndex = 159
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
        'frmPrint
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1222, 819)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Icon = CType(resources.GetObject("frmPrint.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmPrint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Finish Patterns"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabPatterns.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picYardage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPatterns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl51, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl51.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CADAll As CADEngine.NET.CADControl
    Friend WithEvents CADPocket As CADEngine.NET.CADControl
    Friend WithEvents CADLower As CADEngine.NET.CADControl
    Friend WithEvents CADCollar As CADEngine.NET.CADControl
    Friend WithEvents CADSleeve As CADEngine.NET.CADControl
    Friend WithEvents CADFacing As CADEngine.NET.CADControl
    Friend WithEvents CADTorso As CADEngine.NET.CADControl
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabPatterns As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl51 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents picStylePicBack As System.Windows.Forms.PictureBox
    Friend WithEvents picStylePicFront As System.Windows.Forms.PictureBox
    Friend WithEvents webSummary As System.Windows.Forms.WebBrowser
    Friend WithEvents picSwatch As System.Windows.Forms.PictureBox
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents picPatterns As System.Windows.Forms.PictureBox
    Friend WithEvents picYardage As System.Windows.Forms.PictureBox
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnAlign As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents barTop As DevExpress.XtraBars.Bar
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tbBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSummary As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbRO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSZ As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbGP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbGX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbLayout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFolder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barSide As DevExpress.XtraBars.Bar
    Friend WithEvents tbZA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZW As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbNumbers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbEsc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkSE As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbColor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkPan As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbSpace As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbErase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbEnter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
End Class
