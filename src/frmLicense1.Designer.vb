<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLicense1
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
        Me.lblName = New DevExpress.XtraEditors.LabelControl()
        Me.txtName = New DevExpress.XtraEditors.TextEdit()
        Me.lblTelephone = New DevExpress.XtraEditors.LabelControl()
        Me.txtTelephone = New DevExpress.XtraEditors.TextEdit()
        Me.lblEmail = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.lblProductKey = New DevExpress.XtraEditors.LabelControl()
        Me.txtProductKey = New DevExpress.XtraEditors.TextEdit()
        Me.lblActivationCode = New DevExpress.XtraEditors.LabelControl()
        Me.txtActivationCode = New DevExpress.XtraEditors.TextEdit()
        Me.lblComputerID = New DevExpress.XtraEditors.LabelControl()
        Me.lblComputerIDValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblStatus = New DevExpress.XtraEditors.LabelControl()
        Me.btnActivate = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEmail = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTelephone = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEvaluate = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(20, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(300, 20)
        Me.lblTitle.Text = "Product Activation"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(20, 60)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(150, 20)
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(180, 60)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(300, 22)
        Me.txtName.TabIndex = 0
        '
        'lblTelephone
        '
        Me.lblTelephone.Location = New System.Drawing.Point(20, 94)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(150, 20)
        Me.lblTelephone.Text = "Telephone"
        '
        'txtTelephone
        '
        Me.txtTelephone.Location = New System.Drawing.Point(180, 94)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(300, 22)
        Me.txtTelephone.TabIndex = 1
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(20, 128)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(150, 20)
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(180, 128)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(300, 22)
        Me.txtEmail.TabIndex = 2
        '
        'lblProductKey
        '
        Me.lblProductKey.Location = New System.Drawing.Point(20, 162)
        Me.lblProductKey.Name = "lblProductKey"
        Me.lblProductKey.Size = New System.Drawing.Size(150, 20)
        Me.lblProductKey.Text = "Product Key"
        '
        'txtProductKey
        '
        Me.txtProductKey.Location = New System.Drawing.Point(180, 162)
        Me.txtProductKey.Name = "txtProductKey"
        Me.txtProductKey.Size = New System.Drawing.Size(300, 22)
        Me.txtProductKey.TabIndex = 3
        '
        'lblActivationCode
        '
        Me.lblActivationCode.Location = New System.Drawing.Point(20, 196)
        Me.lblActivationCode.Name = "lblActivationCode"
        Me.lblActivationCode.Size = New System.Drawing.Size(150, 20)
        Me.lblActivationCode.Text = "Activation Code"
        '
        'txtActivationCode
        '
        Me.txtActivationCode.Location = New System.Drawing.Point(180, 196)
        Me.txtActivationCode.Name = "txtActivationCode"
        Me.txtActivationCode.Size = New System.Drawing.Size(300, 22)
        Me.txtActivationCode.TabIndex = 4
        '
        'lblComputerID
        '
        Me.lblComputerID.Location = New System.Drawing.Point(20, 230)
        Me.lblComputerID.Name = "lblComputerID"
        Me.lblComputerID.Size = New System.Drawing.Size(150, 20)
        Me.lblComputerID.Text = "Computer ID"
        '
        'lblComputerIDValue
        '
        Me.lblComputerIDValue.Location = New System.Drawing.Point(180, 230)
        Me.lblComputerIDValue.Name = "lblComputerIDValue"
        Me.lblComputerIDValue.Size = New System.Drawing.Size(300, 20)
        Me.lblComputerIDValue.Text = ""
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(20, 264)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(460, 20)
        Me.lblStatus.Text = ""
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(20, 304)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(110, 30)
        Me.btnActivate.TabIndex = 5
        Me.btnActivate.Text = "Activate"
        '
        'btnEmail
        '
        Me.btnEmail.Location = New System.Drawing.Point(140, 304)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(110, 30)
        Me.btnEmail.TabIndex = 6
        Me.btnEmail.Text = "Email"
        '
        'btnTelephone
        '
        Me.btnTelephone.Location = New System.Drawing.Point(260, 304)
        Me.btnTelephone.Name = "btnTelephone"
        Me.btnTelephone.Size = New System.Drawing.Size(110, 30)
        Me.btnTelephone.TabIndex = 7
        Me.btnTelephone.Text = "Telephone"
        '
        'btnEvaluate
        '
        Me.btnEvaluate.Location = New System.Drawing.Point(380, 304)
        Me.btnEvaluate.Name = "btnEvaluate"
        Me.btnEvaluate.Size = New System.Drawing.Size(110, 30)
        Me.btnEvaluate.TabIndex = 8
        Me.btnEvaluate.Text = "Evaluate"
        '
        'frmLicense1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 364)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblTelephone)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblProductKey)
        Me.Controls.Add(Me.txtProductKey)
        Me.Controls.Add(Me.lblActivationCode)
        Me.Controls.Add(Me.txtActivationCode)
        Me.Controls.Add(Me.lblComputerID)
        Me.Controls.Add(Me.lblComputerIDValue)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.btnTelephone)
        Me.Controls.Add(Me.btnEvaluate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmLicense1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Activation"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTelephone As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTelephone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblEmail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProductKey As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProductKey As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblActivationCode As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtActivationCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblComputerID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblComputerIDValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnActivate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEmail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTelephone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEvaluate As DevExpress.XtraEditors.SimpleButton
End Class
