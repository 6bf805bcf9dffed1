<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocker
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocker))
        Me.fraSZ = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl26 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmdSZApply = New DevExpress.XtraEditors.SimpleButton()
        Me.optScale2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optScale1 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdSZDown1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSZUp1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSZDown0 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSZUp0 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkSZ = New DevExpress.XtraEditors.CheckEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSZ0 = New FocusedTextBox.FocusedTextBox()
        Me.txtSZ1 = New FocusedTextBox.FocusedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.fraSZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSZ.SuspendLayout()
        Me.XtraScrollableControl26.SuspendLayout()
        CType(Me.optScale2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optScale1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSZ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraSZ
        '
        Me.fraSZ.Appearance.BackColor = System.Drawing.Color.White
        Me.fraSZ.Appearance.Options.UseBackColor = True
        Me.fraSZ.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSZ.AppearanceCaption.Options.UseFont = True
        Me.fraSZ.Controls.Add(Me.XtraScrollableControl26)
        Me.fraSZ.Location = New System.Drawing.Point(12, 12)
        Me.fraSZ.Name = "fraSZ"
        Me.fraSZ.Size = New System.Drawing.Size(196, 388)
        Me.fraSZ.TabIndex = 160
        Me.fraSZ.Text = "Scale Objects"
        Me.fraSZ.Visible = False
        '
        'XtraScrollableControl26
        '
        Me.XtraScrollableControl26.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl26.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl26.Controls.Add(Me.cmdSZApply)
        Me.XtraScrollableControl26.Controls.Add(Me.optScale2)
        Me.XtraScrollableControl26.Controls.Add(Me.optScale1)
        Me.XtraScrollableControl26.Controls.Add(Me.cmdSZDown1)
        Me.XtraScrollableControl26.Controls.Add(Me.cmdSZUp1)
        Me.XtraScrollableControl26.Controls.Add(Me.cmdSZDown0)
        Me.XtraScrollableControl26.Controls.Add(Me.cmdSZUp0)
        Me.XtraScrollableControl26.Controls.Add(Me.chkSZ)
        Me.XtraScrollableControl26.Controls.Add(Me.Label6)
        Me.XtraScrollableControl26.Controls.Add(Me.Label1)
        Me.XtraScrollableControl26.Controls.Add(Me.txtSZ0)
        Me.XtraScrollableControl26.Controls.Add(Me.txtSZ1)
        Me.XtraScrollableControl26.Controls.Add(Me.Label5)
        Me.XtraScrollableControl26.Controls.Add(Me.Label2)
        Me.XtraScrollableControl26.Controls.Add(Me.LabelControl46)
        Me.XtraScrollableControl26.Controls.Add(Me.LabelControl45)
        Me.XtraScrollableControl26.Controls.Add(Me.LabelControl29)
        Me.XtraScrollableControl26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl26.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl26.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl26.Name = "XtraScrollableControl26"
        Me.XtraScrollableControl26.Size = New System.Drawing.Size(192, 361)
        Me.XtraScrollableControl26.TabIndex = 0
        '
        'cmdSZApply
        '
        Me.cmdSZApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSZApply.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSZApply.Appearance.Options.UseBackColor = True
        Me.cmdSZApply.Appearance.Options.UseFont = True
        Me.cmdSZApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdSZApply.ImageOptions.Image = CType(resources.GetObject("cmdSZApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSZApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdSZApply.Location = New System.Drawing.Point(38, 285)
        Me.cmdSZApply.Name = "cmdSZApply"
        Me.cmdSZApply.Size = New System.Drawing.Size(102, 40)
        Me.cmdSZApply.TabIndex = 396
        Me.cmdSZApply.Text = "Apply"
        '
        'optScale2
        '
        Me.optScale2.Location = New System.Drawing.Point(102, 15)
        Me.optScale2.Name = "optScale2"
        Me.optScale2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optScale2.Properties.Appearance.Options.UseFont = True
        Me.optScale2.Properties.Caption = "Grow"
        Me.optScale2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optScale2.Properties.RadioGroupIndex = 1
        Me.optScale2.Size = New System.Drawing.Size(66, 20)
        Me.optScale2.TabIndex = 122
        Me.optScale2.TabStop = False
        Me.optScale2.Tag = "2"
        '
        'optScale1
        '
        Me.optScale1.EditValue = True
        Me.optScale1.Location = New System.Drawing.Point(11, 15)
        Me.optScale1.Name = "optScale1"
        Me.optScale1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optScale1.Properties.Appearance.Options.UseFont = True
        Me.optScale1.Properties.Caption = "Shrink"
        Me.optScale1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optScale1.Properties.RadioGroupIndex = 1
        Me.optScale1.Size = New System.Drawing.Size(85, 20)
        Me.optScale1.TabIndex = 122
        Me.optScale1.Tag = "1"
        '
        'cmdSZDown1
        '
        Me.cmdSZDown1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSZDown1.Appearance.Options.UseFont = True
        Me.cmdSZDown1.ImageOptions.Image = CType(resources.GetObject("cmdSZDown1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSZDown1.Location = New System.Drawing.Point(119, 224)
        Me.cmdSZDown1.Name = "cmdSZDown1"
        Me.cmdSZDown1.Size = New System.Drawing.Size(32, 32)
        Me.cmdSZDown1.TabIndex = 121
        '
        'cmdSZUp1
        '
        Me.cmdSZUp1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSZUp1.Appearance.Options.UseFont = True
        Me.cmdSZUp1.ImageOptions.Image = CType(resources.GetObject("cmdSZUp1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSZUp1.Location = New System.Drawing.Point(119, 189)
        Me.cmdSZUp1.Name = "cmdSZUp1"
        Me.cmdSZUp1.Size = New System.Drawing.Size(32, 32)
        Me.cmdSZUp1.TabIndex = 120
        '
        'cmdSZDown0
        '
        Me.cmdSZDown0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSZDown0.Appearance.Options.UseFont = True
        Me.cmdSZDown0.ImageOptions.Image = CType(resources.GetObject("cmdSZDown0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSZDown0.Location = New System.Drawing.Point(119, 142)
        Me.cmdSZDown0.Name = "cmdSZDown0"
        Me.cmdSZDown0.Size = New System.Drawing.Size(32, 32)
        Me.cmdSZDown0.TabIndex = 119
        '
        'cmdSZUp0
        '
        Me.cmdSZUp0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSZUp0.Appearance.Options.UseFont = True
        Me.cmdSZUp0.ImageOptions.Image = CType(resources.GetObject("cmdSZUp0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSZUp0.Location = New System.Drawing.Point(119, 106)
        Me.cmdSZUp0.Name = "cmdSZUp0"
        Me.cmdSZUp0.Size = New System.Drawing.Size(32, 32)
        Me.cmdSZUp0.TabIndex = 118
        '
        'chkSZ
        '
        Me.chkSZ.EditValue = True
        Me.chkSZ.Location = New System.Drawing.Point(20, 58)
        Me.chkSZ.Name = "chkSZ"
        Me.chkSZ.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSZ.Properties.Appearance.Options.UseFont = True
        Me.chkSZ.Properties.Caption = "Proportional"
        Me.chkSZ.Size = New System.Drawing.Size(120, 20)
        Me.chkSZ.TabIndex = 117
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(73, 213)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 16)
        Me.Label6.TabIndex = 116
        Me.Label6.Text = "%"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(75, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 16)
        Me.Label1.TabIndex = 115
        Me.Label1.Text = "%"
        '
        'txtSZ0
        '
        Me.txtSZ0.CharacterOnly = False
        Me.txtSZ0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSZ0.EnterKey = False
        Me.txtSZ0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSZ0.Location = New System.Drawing.Point(25, 135)
        Me.txtSZ0.Mandatory = False
        Me.txtSZ0.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSZ0.Name = "txtSZ0"
        Me.txtSZ0.NumericOnly = True
        Me.txtSZ0.ReplaceApostrophe = False
        Me.txtSZ0.ReplaceChar = False
        Me.txtSZ0.Size = New System.Drawing.Size(45, 23)
        Me.txtSZ0.TabIndex = 114
        Me.txtSZ0.Text = "0"
        Me.txtSZ0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSZ1
        '
        Me.txtSZ1.CharacterOnly = False
        Me.txtSZ1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSZ1.EnterKey = False
        Me.txtSZ1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSZ1.Location = New System.Drawing.Point(25, 210)
        Me.txtSZ1.Mandatory = False
        Me.txtSZ1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSZ1.Name = "txtSZ1"
        Me.txtSZ1.NumericOnly = True
        Me.txtSZ1.ReplaceApostrophe = False
        Me.txtSZ1.ReplaceChar = False
        Me.txtSZ1.Size = New System.Drawing.Size(45, 23)
        Me.txtSZ1.TabIndex = 113
        Me.txtSZ1.Text = "0"
        Me.txtSZ1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(16, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 16)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "Horizontal"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(21, 189)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 16)
        Me.Label2.TabIndex = 112
        Me.Label2.Text = "Vertical"
        '
        'LabelControl46
        '
        Me.LabelControl46.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl46.Appearance.Options.UseBackColor = True
        Me.LabelControl46.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl46.Location = New System.Drawing.Point(24, 275)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl46.TabIndex = 110
        '
        'LabelControl45
        '
        Me.LabelControl45.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl45.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl45.Appearance.Options.UseBackColor = True
        Me.LabelControl45.Appearance.Options.UseFont = True
        Me.LabelControl45.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl45.Location = New System.Drawing.Point(21, 46)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl45.TabIndex = 110
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseBackColor = True
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl29.Location = New System.Drawing.Point(21, 89)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl29.TabIndex = 110
        '
        'frmDocker
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(242, 419)
        Me.Controls.Add(Me.fraSZ)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDocker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.fraSZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSZ.ResumeLayout(False)
        Me.XtraScrollableControl26.ResumeLayout(False)
        Me.XtraScrollableControl26.PerformLayout()
        CType(Me.optScale2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optScale1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fraSZ As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl26 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdSZApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents optScale2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optScale1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdSZDown1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSZUp1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSZDown0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSZUp0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkSZ As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label6 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtSZ0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtSZ1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LabelControl46 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
End Class
