<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWelcome))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnApplique = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHats = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBags = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClothing = New DevExpress.XtraEditors.SimpleButton()
        Me.panelMain = New System.Windows.Forms.Panel()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnMeasurements = New DevExpress.XtraEditors.SimpleButton()
        Me.btnYC = New DevExpress.XtraEditors.SimpleButton()
        Me.btnReprint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        Me.panelMain.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        Me.XtraScrollableControl6.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(981, 123)
        Me.PanelControl1.TabIndex = 0
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.picIcon)
        Me.XtraScrollableControl1.Controls.Add(Me.btnExit)
        Me.XtraScrollableControl1.Controls.Add(Me.btnHelp)
        Me.XtraScrollableControl1.Controls.Add(Me.btnOpen)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(977, 119)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'picIcon
        '
        Me.picIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(34, 24)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(434, 79)
        Me.picIcon.TabIndex = 156
        Me.picIcon.TabStop = False
        '
        'btnExit
        '
        Me.btnExit.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnExit.Appearance.Options.UseBackColor = True
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.Appearance.Options.UseForeColor = True
        Me.btnExit.Appearance.Options.UseTextOptions = True
        Me.btnExit.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnExit.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnExit.AppearanceHovered.Options.UseFont = True
        Me.btnExit.AppearanceHovered.Options.UseForeColor = True
        Me.btnExit.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnExit.AppearancePressed.Options.UseFont = True
        Me.btnExit.AppearancePressed.Options.UseForeColor = True
        Me.btnExit.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnExit.Location = New System.Drawing.Point(842, 24)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(78, 78)
        Me.btnExit.TabIndex = 159
        Me.btnExit.Text = "Exit"
        '
        'btnHelp
        '
        Me.btnHelp.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnHelp.Appearance.Options.UseBackColor = True
        Me.btnHelp.Appearance.Options.UseFont = True
        Me.btnHelp.Appearance.Options.UseForeColor = True
        Me.btnHelp.Appearance.Options.UseTextOptions = True
        Me.btnHelp.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnHelp.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnHelp.AppearanceHovered.Options.UseFont = True
        Me.btnHelp.AppearanceHovered.Options.UseForeColor = True
        Me.btnHelp.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnHelp.AppearancePressed.Options.UseFont = True
        Me.btnHelp.AppearancePressed.Options.UseForeColor = True
        Me.btnHelp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnHelp.Location = New System.Drawing.Point(758, 25)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(78, 78)
        Me.btnHelp.TabIndex = 154
        Me.btnHelp.Text = "Help"
        '
        'btnOpen
        '
        Me.btnOpen.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnOpen.Appearance.Options.UseBackColor = True
        Me.btnOpen.Appearance.Options.UseFont = True
        Me.btnOpen.Appearance.Options.UseForeColor = True
        Me.btnOpen.Appearance.Options.UseTextOptions = True
        Me.btnOpen.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnOpen.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnOpen.AppearanceHovered.Options.UseFont = True
        Me.btnOpen.AppearanceHovered.Options.UseForeColor = True
        Me.btnOpen.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnOpen.AppearancePressed.Options.UseFont = True
        Me.btnOpen.AppearancePressed.Options.UseForeColor = True
        Me.btnOpen.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnOpen.Location = New System.Drawing.Point(661, 25)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(91, 78)
        Me.btnOpen.TabIndex = 157
        Me.btnOpen.Text = "Folder"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.XtraScrollableControl3)
        Me.PanelControl3.Location = New System.Drawing.Point(5, 132)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(979, 232)
        Me.PanelControl3.TabIndex = 2
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.btnApplique)
        Me.XtraScrollableControl3.Controls.Add(Me.btnHats)
        Me.XtraScrollableControl3.Controls.Add(Me.btnBags)
        Me.XtraScrollableControl3.Controls.Add(Me.btnClothing)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(975, 228)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'btnApplique
        '
        Me.btnApplique.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnApplique.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnApplique.Appearance.Options.UseBackColor = True
        Me.btnApplique.Appearance.Options.UseFont = True
        Me.btnApplique.Appearance.Options.UseTextOptions = True
        Me.btnApplique.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnApplique.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnApplique.AppearanceHovered.Options.UseFont = True
        Me.btnApplique.AppearanceHovered.Options.UseForeColor = True
        Me.btnApplique.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnApplique.AppearancePressed.Options.UseFont = True
        Me.btnApplique.AppearancePressed.Options.UseForeColor = True
        Me.btnApplique.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnApplique.ImageOptions.Image = CType(resources.GetObject("btnApplique.ImageOptions.Image"), System.Drawing.Image)
        Me.btnApplique.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnApplique.Location = New System.Drawing.Point(730, 41)
        Me.btnApplique.Name = "btnApplique"
        Me.btnApplique.Size = New System.Drawing.Size(136, 130)
        Me.btnApplique.TabIndex = 179
        Me.btnApplique.Tag = "4"
        Me.btnApplique.Text = "Applique"
        '
        'btnHats
        '
        Me.btnHats.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnHats.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnHats.Appearance.Options.UseBackColor = True
        Me.btnHats.Appearance.Options.UseFont = True
        Me.btnHats.Appearance.Options.UseTextOptions = True
        Me.btnHats.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnHats.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnHats.AppearanceHovered.Options.UseFont = True
        Me.btnHats.AppearanceHovered.Options.UseForeColor = True
        Me.btnHats.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnHats.AppearancePressed.Options.UseFont = True
        Me.btnHats.AppearancePressed.Options.UseForeColor = True
        Me.btnHats.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnHats.ImageOptions.Image = CType(resources.GetObject("btnHats.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHats.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnHats.Location = New System.Drawing.Point(533, 41)
        Me.btnHats.Name = "btnHats"
        Me.btnHats.Size = New System.Drawing.Size(136, 130)
        Me.btnHats.TabIndex = 173
        Me.btnHats.Tag = "3"
        Me.btnHats.Text = "Hats"
        '
        'btnBags
        '
        Me.btnBags.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBags.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnBags.Appearance.Options.UseBackColor = True
        Me.btnBags.Appearance.Options.UseFont = True
        Me.btnBags.Appearance.Options.UseTextOptions = True
        Me.btnBags.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnBags.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnBags.AppearanceHovered.Options.UseFont = True
        Me.btnBags.AppearanceHovered.Options.UseForeColor = True
        Me.btnBags.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnBags.AppearancePressed.Options.UseFont = True
        Me.btnBags.AppearancePressed.Options.UseForeColor = True
        Me.btnBags.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBags.ImageOptions.Image = CType(resources.GetObject("btnBags.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBags.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnBags.Location = New System.Drawing.Point(316, 41)
        Me.btnBags.Name = "btnBags"
        Me.btnBags.Size = New System.Drawing.Size(136, 130)
        Me.btnBags.TabIndex = 176
        Me.btnBags.Tag = "2"
        Me.btnBags.Text = "Accessories"
        '
        'btnClothing
        '
        Me.btnClothing.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClothing.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnClothing.Appearance.Options.UseBackColor = True
        Me.btnClothing.Appearance.Options.UseFont = True
        Me.btnClothing.Appearance.Options.UseTextOptions = True
        Me.btnClothing.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnClothing.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnClothing.AppearanceHovered.Options.UseFont = True
        Me.btnClothing.AppearanceHovered.Options.UseForeColor = True
        Me.btnClothing.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnClothing.AppearancePressed.Options.UseFont = True
        Me.btnClothing.AppearancePressed.Options.UseForeColor = True
        Me.btnClothing.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClothing.ImageOptions.Image = CType(resources.GetObject("btnClothing.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClothing.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnClothing.Location = New System.Drawing.Point(93, 41)
        Me.btnClothing.Name = "btnClothing"
        Me.btnClothing.Size = New System.Drawing.Size(136, 130)
        Me.btnClothing.TabIndex = 172
        Me.btnClothing.Tag = "1"
        Me.btnClothing.Text = "Clothing"
        '
        'panelMain
        '
        Me.panelMain.AutoScroll = True
        Me.panelMain.Controls.Add(Me.PanelControl2)
        Me.panelMain.Controls.Add(Me.PanelControl1)
        Me.panelMain.Controls.Add(Me.PanelControl3)
        Me.panelMain.Location = New System.Drawing.Point(3, 3)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(1004, 623)
        Me.panelMain.TabIndex = 5
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.XtraScrollableControl2)
        Me.PanelControl2.Location = New System.Drawing.Point(5, 370)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(979, 232)
        Me.PanelControl2.TabIndex = 6
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.btnMeasurements)
        Me.XtraScrollableControl2.Controls.Add(Me.btnYC)
        Me.XtraScrollableControl2.Controls.Add(Me.btnReprint)
        Me.XtraScrollableControl2.Controls.Add(Me.btnSettings)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(975, 228)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'btnMeasurements
        '
        Me.btnMeasurements.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMeasurements.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnMeasurements.Appearance.Options.UseBackColor = True
        Me.btnMeasurements.Appearance.Options.UseFont = True
        Me.btnMeasurements.Appearance.Options.UseTextOptions = True
        Me.btnMeasurements.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnMeasurements.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnMeasurements.AppearanceHovered.Options.UseFont = True
        Me.btnMeasurements.AppearanceHovered.Options.UseForeColor = True
        Me.btnMeasurements.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnMeasurements.AppearancePressed.Options.UseFont = True
        Me.btnMeasurements.AppearancePressed.Options.UseForeColor = True
        Me.btnMeasurements.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnMeasurements.ImageOptions.Image = CType(resources.GetObject("btnMeasurements.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMeasurements.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnMeasurements.Location = New System.Drawing.Point(93, 57)
        Me.btnMeasurements.Name = "btnMeasurements"
        Me.btnMeasurements.Size = New System.Drawing.Size(136, 130)
        Me.btnMeasurements.TabIndex = 185
        Me.btnMeasurements.Text = "Measurements"
        '
        'btnYC
        '
        Me.btnYC.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnYC.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnYC.Appearance.Options.UseBackColor = True
        Me.btnYC.Appearance.Options.UseFont = True
        Me.btnYC.Appearance.Options.UseTextOptions = True
        Me.btnYC.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnYC.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnYC.AppearanceHovered.Options.UseFont = True
        Me.btnYC.AppearanceHovered.Options.UseForeColor = True
        Me.btnYC.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnYC.AppearancePressed.Options.UseFont = True
        Me.btnYC.AppearancePressed.Options.UseForeColor = True
        Me.btnYC.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnYC.ImageOptions.Image = CType(resources.GetObject("btnYC.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYC.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnYC.Location = New System.Drawing.Point(730, 57)
        Me.btnYC.Name = "btnYC"
        Me.btnYC.Size = New System.Drawing.Size(136, 130)
        Me.btnYC.TabIndex = 184
        Me.btnYC.Text = "Yardage"
        '
        'btnReprint
        '
        Me.btnReprint.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnReprint.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnReprint.Appearance.Options.UseBackColor = True
        Me.btnReprint.Appearance.Options.UseFont = True
        Me.btnReprint.Appearance.Options.UseTextOptions = True
        Me.btnReprint.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnReprint.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnReprint.AppearanceHovered.Options.UseFont = True
        Me.btnReprint.AppearanceHovered.Options.UseForeColor = True
        Me.btnReprint.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnReprint.AppearancePressed.Options.UseFont = True
        Me.btnReprint.AppearancePressed.Options.UseForeColor = True
        Me.btnReprint.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnReprint.ImageOptions.Image = CType(resources.GetObject("btnReprint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReprint.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnReprint.Location = New System.Drawing.Point(518, 57)
        Me.btnReprint.Name = "btnReprint"
        Me.btnReprint.Size = New System.Drawing.Size(136, 130)
        Me.btnReprint.TabIndex = 181
        Me.btnReprint.Tag = "3"
        Me.btnReprint.Text = "Reprint"
        '
        'btnSettings
        '
        Me.btnSettings.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSettings.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnSettings.Appearance.Options.UseBackColor = True
        Me.btnSettings.Appearance.Options.UseFont = True
        Me.btnSettings.Appearance.Options.UseTextOptions = True
        Me.btnSettings.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSettings.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnSettings.AppearanceHovered.Options.UseFont = True
        Me.btnSettings.AppearanceHovered.Options.UseForeColor = True
        Me.btnSettings.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnSettings.AppearancePressed.Options.UseFont = True
        Me.btnSettings.AppearancePressed.Options.UseForeColor = True
        Me.btnSettings.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSettings.ImageOptions.Image = CType(resources.GetObject("btnSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSettings.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSettings.Location = New System.Drawing.Point(300, 57)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(136, 130)
        Me.btnSettings.TabIndex = 180
        Me.btnSettings.Tag = "1"
        Me.btnSettings.Text = "Settings"
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Controls.Add(Me.panelMain)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(1012, 643)
        Me.XtraScrollableControl6.TabIndex = 5
        '
        'frmWelcome
        '
        Me.Appearance.BackColor = System.Drawing.Color.LightGray
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1012, 643)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl6)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.ShowIcon = False
        Me.MinimizeBox = False
        Me.Name = "frmWelcome"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Home Screen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.panelMain.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents picIcon As PictureBox
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnHats As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClothing As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panelMain As Panel
    Friend WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnBags As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnApplique As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnYC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnReprint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMeasurements As DevExpress.XtraEditors.SimpleButton
End Class
