<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmYCSetup
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblWidth = New DevExpress.XtraEditors.LabelControl()
        Me.txtWidth = New DevExpress.XtraEditors.TextEdit()
        Me.lblWidthUnits = New DevExpress.XtraEditors.LabelControl()
        Me.lblLength = New DevExpress.XtraEditors.LabelControl()
        Me.txtLength = New DevExpress.XtraEditors.TextEdit()
        Me.lblLengthUnits = New DevExpress.XtraEditors.LabelControl()
        Me.lblTopSelvage = New DevExpress.XtraEditors.LabelControl()
        Me.txtTopSelvage = New DevExpress.XtraEditors.TextEdit()
        Me.lblTopUnits = New DevExpress.XtraEditors.LabelControl()
        Me.lblBottomSelvage = New DevExpress.XtraEditors.LabelControl()
        Me.txtBottomSelvage = New DevExpress.XtraEditors.TextEdit()
        Me.lblBottomUnits = New DevExpress.XtraEditors.LabelControl()
        Me.grpSpread = New System.Windows.Forms.GroupBox()
        Me.optFlat = New System.Windows.Forms.RadioButton()
        Me.optFolded = New System.Windows.Forms.RadioButton()
        Me.btnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.grpSpread.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWidth
        '
        Me.lblWidth.Location = New System.Drawing.Point(20, 20)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(140, 20)
        Me.lblWidth.Text = "Fabric Width"
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(170, 20)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(100, 22)
        Me.txtWidth.TabIndex = 0
        '
        'lblWidthUnits
        '
        Me.lblWidthUnits.Location = New System.Drawing.Point(280, 20)
        Me.lblWidthUnits.Name = "lblWidthUnits"
        Me.lblWidthUnits.Size = New System.Drawing.Size(40, 20)
        Me.lblWidthUnits.Text = "in"
        '
        'lblLength
        '
        Me.lblLength.Location = New System.Drawing.Point(20, 54)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Size = New System.Drawing.Size(140, 20)
        Me.lblLength.Text = "Goal Length"
        '
        'txtLength
        '
        Me.txtLength.Location = New System.Drawing.Point(170, 54)
        Me.txtLength.Name = "txtLength"
        Me.txtLength.Size = New System.Drawing.Size(100, 22)
        Me.txtLength.TabIndex = 1
        '
        'lblLengthUnits
        '
        Me.lblLengthUnits.Location = New System.Drawing.Point(280, 54)
        Me.lblLengthUnits.Name = "lblLengthUnits"
        Me.lblLengthUnits.Size = New System.Drawing.Size(40, 20)
        Me.lblLengthUnits.Text = "in"
        '
        'lblTopSelvage
        '
        Me.lblTopSelvage.Location = New System.Drawing.Point(20, 88)
        Me.lblTopSelvage.Name = "lblTopSelvage"
        Me.lblTopSelvage.Size = New System.Drawing.Size(140, 20)
        Me.lblTopSelvage.Text = "Top Selvage"
        '
        'txtTopSelvage
        '
        Me.txtTopSelvage.Location = New System.Drawing.Point(170, 88)
        Me.txtTopSelvage.Name = "txtTopSelvage"
        Me.txtTopSelvage.Size = New System.Drawing.Size(100, 22)
        Me.txtTopSelvage.TabIndex = 2
        '
        'lblTopUnits
        '
        Me.lblTopUnits.Location = New System.Drawing.Point(280, 88)
        Me.lblTopUnits.Name = "lblTopUnits"
        Me.lblTopUnits.Size = New System.Drawing.Size(40, 20)
        Me.lblTopUnits.Text = "in"
        '
        'lblBottomSelvage
        '
        Me.lblBottomSelvage.Location = New System.Drawing.Point(20, 122)
        Me.lblBottomSelvage.Name = "lblBottomSelvage"
        Me.lblBottomSelvage.Size = New System.Drawing.Size(140, 20)
        Me.lblBottomSelvage.Text = "Bottom Selvage"
        '
        'txtBottomSelvage
        '
        Me.txtBottomSelvage.Location = New System.Drawing.Point(170, 122)
        Me.txtBottomSelvage.Name = "txtBottomSelvage"
        Me.txtBottomSelvage.Size = New System.Drawing.Size(100, 22)
        Me.txtBottomSelvage.TabIndex = 3
        '
        'lblBottomUnits
        '
        Me.lblBottomUnits.Location = New System.Drawing.Point(280, 122)
        Me.lblBottomUnits.Name = "lblBottomUnits"
        Me.lblBottomUnits.Size = New System.Drawing.Size(40, 20)
        Me.lblBottomUnits.Text = "in"
        '
        'grpSpread
        '
        Me.grpSpread.Controls.Add(Me.optFlat)
        Me.grpSpread.Controls.Add(Me.optFolded)
        Me.grpSpread.Location = New System.Drawing.Point(20, 158)
        Me.grpSpread.Name = "grpSpread"
        Me.grpSpread.Size = New System.Drawing.Size(300, 56)
        Me.grpSpread.TabIndex = 4
        Me.grpSpread.TabStop = False
        Me.grpSpread.Text = "Spread"
        '
        'optFlat
        '
        Me.optFlat.Checked = True
        Me.optFlat.Location = New System.Drawing.Point(16, 22)
        Me.optFlat.Name = "optFlat"
        Me.optFlat.Size = New System.Drawing.Size(120, 24)
        Me.optFlat.TabIndex = 0
        Me.optFlat.TabStop = True
        Me.optFlat.Text = "Flat (open)"
        '
        'optFolded
        '
        Me.optFolded.Location = New System.Drawing.Point(150, 22)
        Me.optFolded.Name = "optFolded"
        Me.optFolded.Size = New System.Drawing.Size(120, 24)
        Me.optFolded.TabIndex = 1
        Me.optFolded.Text = "Folded"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(90, 230)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(110, 30)
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "Apply"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(210, 230)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 30)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'frmYCSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 276)
        Me.Controls.Add(Me.lblWidth)
        Me.Controls.Add(Me.txtWidth)
        Me.Controls.Add(Me.lblWidthUnits)
        Me.Controls.Add(Me.lblLength)
        Me.Controls.Add(Me.txtLength)
        Me.Controls.Add(Me.lblLengthUnits)
        Me.Controls.Add(Me.lblTopSelvage)
        Me.Controls.Add(Me.txtTopSelvage)
        Me.Controls.Add(Me.lblTopUnits)
        Me.Controls.Add(Me.lblBottomSelvage)
        Me.Controls.Add(Me.txtBottomSelvage)
        Me.Controls.Add(Me.lblBottomUnits)
        Me.Controls.Add(Me.grpSpread)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmYCSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Layout Setup"
        Me.grpSpread.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtWidth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblWidthUnits As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLength As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblLengthUnits As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTopSelvage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTopSelvage As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTopUnits As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBottomSelvage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBottomSelvage As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblBottomUnits As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpSpread As System.Windows.Forms.GroupBox
    Friend WithEvents optFlat As System.Windows.Forms.RadioButton
    Friend WithEvents optFolded As System.Windows.Forms.RadioButton
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
