<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmReprint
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
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.lblInfo = New DevExpress.XtraEditors.LabelControl()
        Me.lstReprintFiles = New System.Windows.Forms.ListBox()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(20, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(400, 20)
        Me.lblTitle.Text = "Reprint Patterns"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(20, 44)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(480, 20)
        Me.lblInfo.Text = ""
        '
        'lstReprintFiles
        '
        Me.lstReprintFiles.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lstReprintFiles.Location = New System.Drawing.Point(20, 74)
        Me.lstReprintFiles.Name = "lstReprintFiles"
        Me.lstReprintFiles.Size = New System.Drawing.Size(480, 300)
        Me.lstReprintFiles.TabIndex = 0
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(20, 390)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(110, 30)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "Print"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(140, 390)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(110, 30)
        Me.btnHelp.TabIndex = 2
        Me.btnHelp.Text = "Help"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(390, 390)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 30)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'frmReprint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 440)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lstReprintFiles)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmReprint"
        Me.Text = "Reprint Patterns"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lstReprintFiles As System.Windows.Forms.ListBox
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class
