''' <summary>
''' Shows a topmost dialog using the global skin and title. Any of its four buttons stores its
''' integer Tag in intMsgReturn, then hides and disposes the form, so callers read intMsgReturn
''' after it closes.
''' </summary>
Public Class frmDialog

    Private Sub frmDialog_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        Me.Text = udtGlobal.ProgramTitle
        Me.TopMost = True

    End Sub

    Private Sub btn_Click(sender As Object, e As EventArgs) Handles btn0.Click, btn1.Click, btn2.Click, btn3.Click
        Me.Hide()
        Dim Index As Integer = CInt(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag)
        intMsgReturn = Index
        Me.Dispose()
    End Sub

End Class
