Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDialog))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn0 = New DevExpress.XtraEditors.SimpleButton()
        Me.lblInfo = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 296)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(450, 2)
        Me.Label1.TabIndex = 13
        '
        'btn3
        '
        Me.btn3.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3.Appearance.Options.UseFont = True
        Me.btn3.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.btn3.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn3.AppearanceHovered.Options.UseFont = True
        Me.btn3.AppearanceHovered.Options.UseForeColor = True
        Me.btn3.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.btn3.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn3.AppearancePressed.Options.UseFont = True
        Me.btn3.AppearancePressed.Options.UseForeColor = True
        Me.btn3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn3.ImageOptions.Image = CType(resources.GetObject("btn3.ImageOptions.Image"), System.Drawing.Image)
        Me.btn3.Location = New System.Drawing.Point(17, 320)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(111, 38)
        Me.btn3.TabIndex = 16
        Me.btn3.Tag = "3"
        Me.btn3.Text = "Cancel"
        '
        'btn2
        '
        Me.btn2.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2.Appearance.Options.UseFont = True
        Me.btn2.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.btn2.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn2.AppearanceHovered.Options.UseFont = True
        Me.btn2.AppearanceHovered.Options.UseForeColor = True
        Me.btn2.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.btn2.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn2.AppearancePressed.Options.UseFont = True
        Me.btn2.AppearancePressed.Options.UseForeColor = True
        Me.btn2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn2.ImageOptions.Image = CType(resources.GetObject("btn2.ImageOptions.Image"), System.Drawing.Image)
        Me.btn2.Location = New System.Drawing.Point(150, 320)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(85, 38)
        Me.btn2.TabIndex = 16
        Me.btn2.Tag = "2"
        Me.btn2.Text = "Yes"
        '
        'btn1
        '
        Me.btn1.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1.Appearance.Options.UseFont = True
        Me.btn1.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.btn1.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn1.AppearanceHovered.Options.UseFont = True
        Me.btn1.AppearanceHovered.Options.UseForeColor = True
        Me.btn1.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.btn1.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn1.AppearancePressed.Options.UseFont = True
        Me.btn1.AppearancePressed.Options.UseForeColor = True
        Me.btn1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn1.ImageOptions.Image = CType(resources.GetObject("btn1.ImageOptions.Image"), System.Drawing.Image)
        Me.btn1.Location = New System.Drawing.Point(249, 320)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(85, 38)
        Me.btn1.TabIndex = 16
        Me.btn1.Tag = "1"
        Me.btn1.Text = "No"
        '
        'btn0
        '
        Me.btn0.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn0.Appearance.Options.UseFont = True
        Me.btn0.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.btn0.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn0.AppearanceHovered.Options.UseFont = True
        Me.btn0.AppearanceHovered.Options.UseForeColor = True
        Me.btn0.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.btn0.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn0.AppearancePressed.Options.UseFont = True
        Me.btn0.AppearancePressed.Options.UseForeColor = True
        Me.btn0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn0.ImageOptions.Image = CType(resources.GetObject("btn0.ImageOptions.Image"), System.Drawing.Image)
        Me.btn0.Location = New System.Drawing.Point(352, 320)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(85, 38)
        Me.btn0.TabIndex = 16
        Me.btn0.Tag = "0"
        Me.btn0.Text = "OK"
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.White
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblInfo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(18, 10)
        Me.lblInfo.Multiline = True
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.ReadOnly = True
        Me.lblInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblInfo.Size = New System.Drawing.Size(425, 265)
        Me.lblInfo.TabIndex = 17
        '
        'frmDialog
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(474, 382)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btn0)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DorvoDor v7"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn3 As SimpleButton
    Friend WithEvents btn2 As SimpleButton
    Friend WithEvents btn1 As SimpleButton
    Friend WithEvents btn0 As SimpleButton
    Friend WithEvents lblInfo As System.Windows.Forms.TextBox
End Class
