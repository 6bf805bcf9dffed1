Imports ZennoNo
Imports ZennoNo.My

Public Class StartTests

    <Fact>
    Public Sub StartWithoutLicenceShowsActivationAndLoadsSettings()
        Dim main = StartProgram()

        Assert.True(main.IsMdiContainer)
        Assert.Contains(main.MdiChildren, Function(f) TypeOf f Is frmLicense1 AndAlso f.Visible)
        Assert.False(gbRetailMode)
        ' The Settings row: its chart and the units it stores (0 = inches).
        Assert.Equal("Sample_Chart", modStructures.udtMeas.PetName)
        Assert.Equal("Inches", udtGlobal.sUnits)
        Assert.Equal("Metropolis", udtGlobal.SkinName)
        Assert.Equal("ObveBex", main.Text)
    End Sub

    <Fact>
    Public Sub ActivationIsRefusedAndEvaluationOpensHome()
        Dim main = StartProgram()
        Dim frmLicense = main.MdiChildren.OfType(Of frmLicense1).First
        frmLicense.txtName.Text = "Ann Smith"
        frmLicense.txtTelephone.Text = "555 0100"
        frmLicense.txtEmail.Text = "ann@example.com"
        frmLicense.txtProductKey.Text = "1234-ABCDEF"

        AnswerMessages(0)
        frmLicense.btnActivate.PerformClick()
        Pump()
        Assert.False(gbRetailMode)
        Assert.Contains(Messages, Function(m) m.Contains("refused"))

        frmLicense.btnEvaluate.PerformClick()
        Pump()
        Assert.False(gbRetailMode)
        Assert.Contains(main.MdiChildren, Function(f) TypeOf f Is frmWelcome AndAlso f.Visible)
    End Sub

End Class
