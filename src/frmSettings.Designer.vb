<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.GroupControl39 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl38 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optUnits0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optUnits1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.optMarks1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optMarks0 = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl83 = New DevExpress.XtraEditors.LabelControl()
        Me.chkSuppressPrint = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAllToBlack = New DevExpress.XtraEditors.CheckEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.optLineWidth3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLineWidth2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLineWidth1 = New DevExpress.XtraEditors.CheckEdit()
        Me.fraTEChange = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl29 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboFont = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblNull2 = New System.Windows.Forms.Label()
        Me.lblNull1 = New System.Windows.Forms.Label()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabSettings = New DevExpress.XtraTab.XtraTabPage()
        Me.tabUpdates = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.lblLastUpdate = New DevExpress.XtraEditors.LabelControl()
        Me.lnkUpdate = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lblUpdates = New DevExpress.XtraEditors.LabelControl()
        Me.tabBackUp = New DevExpress.XtraTab.XtraTabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tvFolders = New System.Windows.Forms.TreeView()
        Me.treeImage = New System.Windows.Forms.ImageList(Me.components)
        Me.tabActivation = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New FocusedTextBox.FocusedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDeactivate2 = New FocusedTextBox.FocusedTextBox()
        Me.lblDeactivate1 = New FocusedTextBox.FocusedTextBox()
        Me.imgList = New DevExpress.Utils.ImageCollection(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDownload = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBackUp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLock = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl39.SuspendLayout()
        Me.XtraScrollableControl38.SuspendLayout()
        CType(Me.optUnits0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnits1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        Me.XtraScrollableControl6.SuspendLayout()
        CType(Me.optMarks1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optMarks0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSuppressPrint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllToBlack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLineWidth3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLineWidth2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLineWidth1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraTEChange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTEChange.SuspendLayout()
        Me.XtraScrollableControl29.SuspendLayout()
        CType(Me.cboHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFont.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.tabUpdates.SuspendLayout()
        Me.tabBackUp.SuspendLayout()
        Me.tabActivation.SuspendLayout()
        CType(Me.imgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.XtraScrollableControl38)
        Me.GroupControl39.Location = New System.Drawing.Point(11, 25)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(309, 90)
        Me.GroupControl39.TabIndex = 133
        Me.GroupControl39.Text = "Display Units"
        '
        'XtraScrollableControl38
        '
        Me.XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl38.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl38.Controls.Add(Me.optUnits0)
        Me.XtraScrollableControl38.Controls.Add(Me.optUnits1)
        Me.XtraScrollableControl38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl38.Location = New System.Drawing.Point(2, 29)
        Me.XtraScrollableControl38.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl38.Name = "XtraScrollableControl38"
        Me.XtraScrollableControl38.Size = New System.Drawing.Size(305, 59)
        Me.XtraScrollableControl38.TabIndex = 0
        '
        'optUnits0
        '
        Me.optUnits0.EditValue = True
        Me.optUnits0.Location = New System.Drawing.Point(24, 20)
        Me.optUnits0.Name = "optUnits0"
        Me.optUnits0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits0.Properties.Appearance.Options.UseFont = True
        Me.optUnits0.Properties.Caption = "Inches"
        Me.optUnits0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optUnits0.Properties.RadioGroupIndex = 1
        Me.optUnits0.Size = New System.Drawing.Size(68, 21)
        Me.optUnits0.TabIndex = 11
        Me.optUnits0.Tag = "0"
        '
        'optUnits1
        '
        Me.optUnits1.Location = New System.Drawing.Point(162, 20)
        Me.optUnits1.Name = "optUnits1"
        Me.optUnits1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits1.Properties.Appearance.Options.UseFont = True
        Me.optUnits1.Properties.Caption = "Centimeters"
        Me.optUnits1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optUnits1.Properties.RadioGroupIndex = 1
        Me.optUnits1.Size = New System.Drawing.Size(103, 21)
        Me.optUnits1.TabIndex = 0
        Me.optUnits1.TabStop = False
        Me.optUnits1.Tag = "1"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(350, 25)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(338, 243)
        Me.GroupControl1.TabIndex = 139
        Me.GroupControl1.Text = "Print Settings"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.XtraScrollableControl6)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl83)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSuppressPrint)
        Me.XtraScrollableControl1.Controls.Add(Me.chkAllToBlack)
        Me.XtraScrollableControl1.Controls.Add(Me.Label8)
        Me.XtraScrollableControl1.Controls.Add(Me.optLineWidth3)
        Me.XtraScrollableControl1.Controls.Add(Me.optLineWidth2)
        Me.XtraScrollableControl1.Controls.Add(Me.optLineWidth1)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 29)
        Me.XtraScrollableControl1.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(334, 212)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl6.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl6.Controls.Add(Me.Label7)
        Me.XtraScrollableControl6.Controls.Add(Me.optMarks1)
        Me.XtraScrollableControl6.Controls.Add(Me.optMarks0)
        Me.XtraScrollableControl6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(128, 3)
        Me.XtraScrollableControl6.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(173, 109)
        Me.XtraScrollableControl6.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(153, 18)
        Me.Label7.TabIndex = 137
        Me.Label7.Text = "Registration Marks:"
        '
        'optMarks1
        '
        Me.optMarks1.EditValue = True
        Me.optMarks1.Location = New System.Drawing.Point(35, 46)
        Me.optMarks1.Name = "optMarks1"
        Me.optMarks1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMarks1.Properties.Appearance.Options.UseFont = True
        Me.optMarks1.Properties.Caption = "L-shape"
        Me.optMarks1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optMarks1.Properties.RadioGroupIndex = 1
        Me.optMarks1.Size = New System.Drawing.Size(97, 21)
        Me.optMarks1.TabIndex = 13
        Me.optMarks1.Tag = "1"
        '
        'optMarks0
        '
        Me.optMarks0.Location = New System.Drawing.Point(35, 72)
        Me.optMarks0.Name = "optMarks0"
        Me.optMarks0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMarks0.Properties.Appearance.Options.UseFont = True
        Me.optMarks0.Properties.Caption = "Pie-shape"
        Me.optMarks0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optMarks0.Properties.RadioGroupIndex = 1
        Me.optMarks0.Size = New System.Drawing.Size(97, 21)
        Me.optMarks0.TabIndex = 12
        Me.optMarks0.TabStop = False
        Me.optMarks0.Tag = "0"
        '
        'LabelControl83
        '
        Me.LabelControl83.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl83.Appearance.Options.UseBackColor = True
        Me.LabelControl83.Appearance.Options.UseFont = True
        Me.LabelControl83.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl83.Location = New System.Drawing.Point(22, 127)
        Me.LabelControl83.Name = "LabelControl83"
        Me.LabelControl83.Size = New System.Drawing.Size(200, 2)
        Me.LabelControl83.TabIndex = 141
        '
        'chkSuppressPrint
        '
        Me.chkSuppressPrint.Location = New System.Drawing.Point(15, 170)
        Me.chkSuppressPrint.Name = "chkSuppressPrint"
        Me.chkSuppressPrint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuppressPrint.Properties.Appearance.Options.UseFont = True
        Me.chkSuppressPrint.Properties.Caption = "Suppress print marks and numbering"
        Me.chkSuppressPrint.Size = New System.Drawing.Size(291, 21)
        Me.chkSuppressPrint.TabIndex = 140
        '
        'chkAllToBlack
        '
        Me.chkAllToBlack.Location = New System.Drawing.Point(15, 143)
        Me.chkAllToBlack.Name = "chkAllToBlack"
        Me.chkAllToBlack.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllToBlack.Properties.Appearance.Options.UseFont = True
        Me.chkAllToBlack.Properties.Caption = "Print All to Black"
        Me.chkAllToBlack.Size = New System.Drawing.Size(190, 21)
        Me.chkAllToBlack.TabIndex = 139
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 18)
        Me.Label8.TabIndex = 136
        Me.Label8.Text = "Line Width:"
        '
        'optLineWidth3
        '
        Me.optLineWidth3.Location = New System.Drawing.Point(14, 91)
        Me.optLineWidth3.Name = "optLineWidth3"
        Me.optLineWidth3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLineWidth3.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth3.Properties.Caption = "Bold"
        Me.optLineWidth3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLineWidth3.Properties.RadioGroupIndex = 1
        Me.optLineWidth3.Size = New System.Drawing.Size(63, 21)
        Me.optLineWidth3.TabIndex = 11
        Me.optLineWidth3.TabStop = False
        Me.optLineWidth3.Tag = "2"
        '
        'optLineWidth2
        '
        Me.optLineWidth2.Location = New System.Drawing.Point(14, 65)
        Me.optLineWidth2.Name = "optLineWidth2"
        Me.optLineWidth2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLineWidth2.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth2.Properties.Caption = "Medium"
        Me.optLineWidth2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLineWidth2.Properties.RadioGroupIndex = 1
        Me.optLineWidth2.Size = New System.Drawing.Size(75, 21)
        Me.optLineWidth2.TabIndex = 10
        Me.optLineWidth2.TabStop = False
        Me.optLineWidth2.Tag = "1"
        '
        'optLineWidth1
        '
        Me.optLineWidth1.EditValue = True
        Me.optLineWidth1.Location = New System.Drawing.Point(14, 41)
        Me.optLineWidth1.Name = "optLineWidth1"
        Me.optLineWidth1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLineWidth1.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth1.Properties.Caption = "Normal"
        Me.optLineWidth1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLineWidth1.Properties.RadioGroupIndex = 1
        Me.optLineWidth1.Size = New System.Drawing.Size(73, 21)
        Me.optLineWidth1.TabIndex = 9
        Me.optLineWidth1.Tag = "0"
        '
        'fraTEChange
        '
        Me.fraTEChange.Appearance.BackColor = System.Drawing.Color.White
        Me.fraTEChange.Appearance.Options.UseBackColor = True
        Me.fraTEChange.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraTEChange.AppearanceCaption.Options.UseFont = True
        Me.fraTEChange.Controls.Add(Me.XtraScrollableControl29)
        Me.fraTEChange.Location = New System.Drawing.Point(11, 125)
        Me.fraTEChange.Name = "fraTEChange"
        Me.fraTEChange.Size = New System.Drawing.Size(309, 98)
        Me.fraTEChange.TabIndex = 168
        Me.fraTEChange.Text = "Text Settings"
        '
        'XtraScrollableControl29
        '
        Me.XtraScrollableControl29.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl29.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl29.Controls.Add(Me.cboHeight)
        Me.XtraScrollableControl29.Controls.Add(Me.cboFont)
        Me.XtraScrollableControl29.Controls.Add(Me.lblNull2)
        Me.XtraScrollableControl29.Controls.Add(Me.lblNull1)
        Me.XtraScrollableControl29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl29.Location = New System.Drawing.Point(2, 29)
        Me.XtraScrollableControl29.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl29.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl29.Name = "XtraScrollableControl29"
        Me.XtraScrollableControl29.Size = New System.Drawing.Size(305, 67)
        Me.XtraScrollableControl29.TabIndex = 0
        '
        'cboHeight
        '
        Me.cboHeight.Location = New System.Drawing.Point(222, 34)
        Me.cboHeight.Name = "cboHeight"
        Me.cboHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHeight.Properties.Appearance.Options.UseFont = True
        Me.cboHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboHeight.Size = New System.Drawing.Size(73, 24)
        Me.cboHeight.TabIndex = 117
        '
        'cboFont
        '
        Me.cboFont.Location = New System.Drawing.Point(9, 34)
        Me.cboFont.Name = "cboFont"
        Me.cboFont.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFont.Properties.Appearance.Options.UseFont = True
        Me.cboFont.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFont.Size = New System.Drawing.Size(188, 24)
        Me.cboFont.TabIndex = 116
        '
        'lblNull2
        '
        Me.lblNull2.AutoSize = True
        Me.lblNull2.BackColor = System.Drawing.Color.Transparent
        Me.lblNull2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNull2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNull2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNull2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNull2.Location = New System.Drawing.Point(219, 7)
        Me.lblNull2.Name = "lblNull2"
        Me.lblNull2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNull2.Size = New System.Drawing.Size(85, 18)
        Me.lblNull2.TabIndex = 113
        Me.lblNull2.Text = "Font Size:"
        '
        'lblNull1
        '
        Me.lblNull1.AutoSize = True
        Me.lblNull1.BackColor = System.Drawing.Color.Transparent
        Me.lblNull1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNull1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNull1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNull1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNull1.Location = New System.Drawing.Point(6, 7)
        Me.lblNull1.Name = "lblNull1"
        Me.lblNull1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNull1.Size = New System.Drawing.Size(49, 18)
        Me.lblNull1.TabIndex = 112
        Me.lblNull1.Text = "Font:"
        '
        'tabAll
        '
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(12, 55)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabSettings
        Me.tabAll.Size = New System.Drawing.Size(732, 463)
        Me.tabAll.TabIndex = 170
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabSettings, Me.tabUpdates, Me.tabBackUp, Me.tabActivation})
        '
        'tabSettings
        '
        Me.tabSettings.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSettings.Appearance.Header.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSettings.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSettings.Controls.Add(Me.GroupControl39)
        Me.tabSettings.Controls.Add(Me.GroupControl1)
        Me.tabSettings.Controls.Add(Me.fraTEChange)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(730, 419)
        Me.tabSettings.Text = "Settings"
        '
        'tabUpdates
        '
        Me.tabUpdates.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabUpdates.Appearance.Header.Options.UseFont = True
        Me.tabUpdates.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabUpdates.Appearance.HeaderActive.Options.UseFont = True
        Me.tabUpdates.Controls.Add(Me.LabelControl23)
        Me.tabUpdates.Controls.Add(Me.lblLastUpdate)
        Me.tabUpdates.Controls.Add(Me.lnkUpdate)
        Me.tabUpdates.Controls.Add(Me.lblUpdates)
        Me.tabUpdates.ImageOptions.Image = CType(resources.GetObject("tabUpdates.ImageOptions.Image"), System.Drawing.Image)
        Me.tabUpdates.Name = "tabUpdates"
        Me.tabUpdates.Size = New System.Drawing.Size(730, 419)
        Me.tabUpdates.Text = "Updates"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(36, 33)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(177, 22)
        Me.LabelControl23.TabIndex = 188
        Me.LabelControl23.Text = "Program Updates"
        '
        'lblLastUpdate
        '
        Me.lblLastUpdate.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastUpdate.Appearance.Options.UseFont = True
        Me.lblLastUpdate.Appearance.Options.UseTextOptions = True
        Me.lblLastUpdate.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblLastUpdate.Location = New System.Drawing.Point(78, 67)
        Me.lblLastUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblLastUpdate.Name = "lblLastUpdate"
        Me.lblLastUpdate.Size = New System.Drawing.Size(302, 20)
        Me.lblLastUpdate.TabIndex = 187
        Me.lblLastUpdate.Text = "This program was last updated on:"
        '
        'lnkUpdate
        '
        Me.lnkUpdate.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkUpdate.Appearance.Options.UseFont = True
        Me.lnkUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkUpdate.Location = New System.Drawing.Point(78, 157)
        Me.lnkUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lnkUpdate.Name = "lnkUpdate"
        Me.lnkUpdate.Size = New System.Drawing.Size(199, 22)
        Me.lnkUpdate.TabIndex = 186
        Me.lnkUpdate.Text = "View Release Notes"
        '
        'lblUpdates
        '
        Me.lblUpdates.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdates.Appearance.Options.UseFont = True
        Me.lblUpdates.Appearance.Options.UseTextOptions = True
        Me.lblUpdates.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblUpdates.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.lblUpdates.Location = New System.Drawing.Point(78, 91)
        Me.lblUpdates.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblUpdates.Name = "lblUpdates"
        Me.lblUpdates.Size = New System.Drawing.Size(616, 55)
        Me.lblUpdates.TabIndex = 185
        Me.lblUpdates.Text = "There is an update available for this progam.  Click Download to access the updat" &
    "e.  Make sure to close this program before installing the updates"
        '
        'tabBackUp
        '
        Me.tabBackUp.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabBackUp.Appearance.Header.Options.UseFont = True
        Me.tabBackUp.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabBackUp.Appearance.HeaderActive.Options.UseFont = True
        Me.tabBackUp.Controls.Add(Me.Label5)
        Me.tabBackUp.Controls.Add(Me.tvFolders)
        Me.tabBackUp.ImageOptions.Image = CType(resources.GetObject("tabBackUp.ImageOptions.Image"), System.Drawing.Image)
        Me.tabBackUp.Name = "tabBackUp"
        Me.tabBackUp.Size = New System.Drawing.Size(730, 419)
        Me.tabBackUp.Text = "Back Up"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(252, 22)
        Me.Label5.TabIndex = 118
        Me.Label5.Text = "Select Back Up Destination"
        '
        'tvFolders
        '
        Me.tvFolders.ImageIndex = 0
        Me.tvFolders.ImageList = Me.treeImage
        Me.tvFolders.Location = New System.Drawing.Point(24, 50)
        Me.tvFolders.Name = "tvFolders"
        Me.tvFolders.SelectedImageIndex = 0
        Me.tvFolders.Size = New System.Drawing.Size(680, 348)
        Me.tvFolders.TabIndex = 117
        '
        'treeImage
        '
        Me.treeImage.ImageStream = CType(resources.GetObject("treeImage.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.treeImage.TransparentColor = System.Drawing.Color.Transparent
        Me.treeImage.Images.SetKeyName(0, "DesktopIcon.png")
        Me.treeImage.Images.SetKeyName(1, "ComputerIcon.png")
        Me.treeImage.Images.SetKeyName(2, "DocumentsIcon.png")
        Me.treeImage.Images.SetKeyName(3, "DiskDriveIcon.png")
        Me.treeImage.Images.SetKeyName(4, "")
        Me.treeImage.Images.SetKeyName(5, "Folder16.png")
        Me.treeImage.Images.SetKeyName(6, "Open_16x16.png")
        '
        'tabActivation
        '
        Me.tabActivation.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabActivation.Appearance.Header.Options.UseFont = True
        Me.tabActivation.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabActivation.Appearance.HeaderActive.Options.UseFont = True
        Me.tabActivation.Controls.Add(Me.LabelControl20)
        Me.tabActivation.Controls.Add(Me.LabelControl19)
        Me.tabActivation.Controls.Add(Me.LabelControl18)
        Me.tabActivation.Controls.Add(Me.txtEmail)
        Me.tabActivation.Controls.Add(Me.Label12)
        Me.tabActivation.Controls.Add(Me.txtName)
        Me.tabActivation.Controls.Add(Me.Label13)
        Me.tabActivation.Controls.Add(Me.Label9)
        Me.tabActivation.Controls.Add(Me.Label10)
        Me.tabActivation.Controls.Add(Me.lblDeactivate2)
        Me.tabActivation.Controls.Add(Me.lblDeactivate1)
        Me.tabActivation.ImageOptions.Image = CType(resources.GetObject("tabActivation.ImageOptions.Image"), System.Drawing.Image)
        Me.tabActivation.Name = "tabActivation"
        Me.tabActivation.Size = New System.Drawing.Size(730, 419)
        Me.tabActivation.Text = "De-Activation"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Appearance.Options.UseTextOptions = True
        Me.LabelControl20.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl20.Location = New System.Drawing.Point(91, 255)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(111, 20)
        Me.LabelControl20.TabIndex = 386
        Me.LabelControl20.Text = "Product Key:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Appearance.Options.UseTextOptions = True
        Me.LabelControl19.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl19.Location = New System.Drawing.Point(92, 175)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(56, 20)
        Me.LabelControl19.TabIndex = 385
        Me.LabelControl19.Text = "Email:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl18.Location = New System.Drawing.Point(92, 136)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(58, 20)
        Me.LabelControl18.TabIndex = 384
        Me.LabelControl18.Text = "Name:"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtEmail.CharacterOnly = False
        Me.txtEmail.Enabled = False
        Me.txtEmail.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtEmail.EnterKey = False
        Me.txtEmail.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(181, 172)
        Me.txtEmail.Mandatory = False
        Me.txtEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEmail.MaxLength = 55
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.NumericOnly = False
        Me.txtEmail.ReplaceApostrophe = False
        Me.txtEmail.ReplaceChar = False
        Me.txtEmail.Size = New System.Drawing.Size(339, 29)
        Me.txtEmail.TabIndex = 372
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(635, 33)
        Me.Label12.TabIndex = 373
        Me.Label12.Text = "To de-activate this program to move the program to a new computer, press the Lock" &
    " button."
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtName.CharacterOnly = False
        Me.txtName.Enabled = False
        Me.txtName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName.EnterKey = False
        Me.txtName.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtName.Location = New System.Drawing.Point(181, 132)
        Me.txtName.Mandatory = False
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.NumericOnly = False
        Me.txtName.ReplaceApostrophe = False
        Me.txtName.ReplaceChar = False
        Me.txtName.Size = New System.Drawing.Size(339, 29)
        Me.txtName.TabIndex = 371
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Gainsboro
        Me.Label13.Location = New System.Drawing.Point(52, 227)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(584, 2)
        Me.Label13.TabIndex = 376
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(329, 258)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 18)
        Me.Label9.TabIndex = 381
        Me.Label9.Text = "-"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(607, 37)
        Me.Label10.TabIndex = 375
        Me.Label10.Text = "PLEASE NOTE:  Once you have locked the software on this computer, you will not be" &
    " able to reactivate it without re-installing."
        '
        'lblDeactivate2
        '
        Me.lblDeactivate2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblDeactivate2.CharacterOnly = False
        Me.lblDeactivate2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblDeactivate2.EnterKey = False
        Me.lblDeactivate2.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblDeactivate2.Location = New System.Drawing.Point(357, 255)
        Me.lblDeactivate2.Mandatory = False
        Me.lblDeactivate2.MandatoryColor = System.Drawing.Color.Empty
        Me.lblDeactivate2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblDeactivate2.Name = "lblDeactivate2"
        Me.lblDeactivate2.NumericOnly = False
        Me.lblDeactivate2.ReplaceApostrophe = False
        Me.lblDeactivate2.ReplaceChar = True
        Me.lblDeactivate2.Size = New System.Drawing.Size(162, 29)
        Me.lblDeactivate2.TabIndex = 380
        Me.lblDeactivate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDeactivate1
        '
        Me.lblDeactivate1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblDeactivate1.CharacterOnly = False
        Me.lblDeactivate1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblDeactivate1.EnterKey = False
        Me.lblDeactivate1.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblDeactivate1.Location = New System.Drawing.Point(221, 255)
        Me.lblDeactivate1.Mandatory = False
        Me.lblDeactivate1.MandatoryColor = System.Drawing.Color.Empty
        Me.lblDeactivate1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblDeactivate1.Name = "lblDeactivate1"
        Me.lblDeactivate1.NumericOnly = False
        Me.lblDeactivate1.ReplaceApostrophe = False
        Me.lblDeactivate1.ReplaceChar = True
        Me.lblDeactivate1.Size = New System.Drawing.Size(97, 29)
        Me.lblDeactivate1.TabIndex = 379
        Me.lblDeactivate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imgList.Images.SetKeyName(0, "Color2.png")
        Me.imgList.Images.SetKeyName(1, "Color1.png")
        Me.imgList.Images.SetKeyName(2, "Color3.png")
        Me.imgList.Images.SetKeyName(3, "Color9.png")
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDownload, Me.btnBackUp, Me.btnLock, Me.btnSave, Me.btnHelp, Me.BarStaticItem1, Me.btnDone})
        Me.barTools.MaxItemId = 25
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarStaticItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDownload, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnBackUp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnLock, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "System Tools"
        Me.BarStaticItem1.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.BarStaticItem1.Id = 23
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 11
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = "btnSave"
        '
        'btnDownload
        '
        Me.btnDownload.Caption = "Download"
        Me.btnDownload.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDownload.Enabled = False
        Me.btnDownload.Id = 7
        Me.btnDownload.ImageOptions.Image = CType(resources.GetObject("btnDownload.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDownload.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownload.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Tag = "btnDownload"
        '
        'btnBackUp
        '
        Me.btnBackUp.Caption = "Back Up"
        Me.btnBackUp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnBackUp.Enabled = False
        Me.btnBackUp.Id = 8
        Me.btnBackUp.ImageOptions.Image = CType(resources.GetObject("btnBackUp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBackUp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBackUp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBackUp.Name = "btnBackUp"
        Me.btnBackUp.Tag = "btnBackUp"
        '
        'btnLock
        '
        Me.btnLock.Caption = "Lock"
        Me.btnLock.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnLock.Enabled = False
        Me.btnLock.Id = 9
        Me.btnLock.ImageOptions.Image = CType(resources.GetObject("btnLock.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLock.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnLock.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Tag = "btnLock"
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
        Me.btnHelp.Tag = "tbHelp"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 24
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlTop.Size = New System.Drawing.Size(811, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 542)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlBottom.Size = New System.Drawing.Size(811, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 53)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 489)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(811, 53)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 489)
        '
        'frmSettings
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(811, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabAll)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Tools"
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl39.ResumeLayout(False)
        Me.XtraScrollableControl38.ResumeLayout(False)
        CType(Me.optUnits0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnits1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        Me.XtraScrollableControl6.ResumeLayout(False)
        Me.XtraScrollableControl6.PerformLayout()
        CType(Me.optMarks1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optMarks0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSuppressPrint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllToBlack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLineWidth3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLineWidth2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLineWidth1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraTEChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTEChange.ResumeLayout(False)
        Me.XtraScrollableControl29.ResumeLayout(False)
        Me.XtraScrollableControl29.PerformLayout()
        CType(Me.cboHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabSettings.ResumeLayout(False)
        Me.tabUpdates.ResumeLayout(False)
        Me.tabUpdates.PerformLayout()
        Me.tabBackUp.ResumeLayout(False)
        Me.tabBackUp.PerformLayout()
        Me.tabActivation.ResumeLayout(False)
        Me.tabActivation.PerformLayout()
        CType(Me.imgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl39 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl38 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optUnits0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnits1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents optLineWidth3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLineWidth2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLineWidth1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSuppressPrint As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAllToBlack As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl83 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents optMarks1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optMarks0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents fraTEChange As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl29 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboFont As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents lblNull2 As System.Windows.Forms.Label
    Public WithEvents lblNull1 As System.Windows.Forms.Label
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabSettings As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabBackUp As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabUpdates As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tvFolders As System.Windows.Forms.TreeView
    Friend WithEvents tabActivation As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDownload As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBackUp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents treeImage As System.Windows.Forms.ImageList
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLastUpdate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lnkUpdate As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lblUpdates As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtName As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDeactivate2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblDeactivate1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents imgList As DevExpress.Utils.ImageCollection
End Class
