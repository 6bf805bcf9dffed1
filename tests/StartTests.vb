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

End Class
