''' <summary>
''' Layout Setup: fabric width, goal length, top and bottom selvage and the spread (flat or folded).
''' Values are entered in the display units and kept in udtLayout in inches. Apply draws the fabric
''' rectangle, enables the placement tools and shows width and spread on the status bar.
''' </summary>
Public Class frmYCSetup

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0

    ''' <summary>
    ''' Values a first setup starts with, in inches: 45 inch fabric and one yard.
    ''' </summary>
    Private Const dDefaultWidth As Double = 45.0#
    Private Const dDefaultLength As Double = 36.0#

    Private Sub frmYCSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Each value box shows the display unit name beside it.
            lblWidthUnits.Text = udtGlobal.sUnits
            lblLengthUnits.Text = udtGlobal.sUnits
            lblTopUnits.Text = udtGlobal.sUnits
            lblBottomUnits.Text = udtGlobal.sUnits

            ' A layout set up before shows its values again; a new one starts from the defaults.
            If udtLayout.FWidth > 0 Then
                ' udtLayout keeps inches, so each stored value is multiplied by dUnits and rounded
                ' to RoundUnits places for display. btnApply_Click divides by dUnits again.
                txtWidth.Text = CStr(Math.Round(udtLayout.FWidth * udtGlobal.dUnits, udtGlobal.RoundUnits))
            Else
                txtWidth.Text = CStr(Math.Round(dDefaultWidth * udtGlobal.dUnits, udtGlobal.RoundUnits))
            End If
            If udtLayout.FLength > 0 Then
                txtLength.Text = CStr(Math.Round(udtLayout.FLength * udtGlobal.dUnits, udtGlobal.RoundUnits))
            Else
                txtLength.Text = CStr(Math.Round(dDefaultLength * udtGlobal.dUnits, udtGlobal.RoundUnits))
            End If
            ' Selvages have no default and show whatever udtLayout holds.
            txtTopSelvage.Text = CStr(Math.Round(udtLayout.TopSelvage * udtGlobal.dUnits, udtGlobal.RoundUnits))
            txtBottomSelvage.Text = CStr(Math.Round(udtLayout.BottomSelvage * udtGlobal.dUnits, udtGlobal.RoundUnits))

            ' Any spread type other than folded selects Flat, so exactly one option is checked.
            optFolded.Checked = (udtLayout.SpreadType = modConstants.spreadFolded)
            optFlat.Checked = Not optFolded.Checked
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim dWidth As Double = 0
        Dim dLength As Double = 0
        Dim dTop As Double = 0
        Dim dBottom As Double = 0
        Dim sYards As String = ""

        Try
            ' The checks run in order and stop at the first failure, so only one message is shown.
            ' OrElse keeps CDbl from running on non-numeric text. For example, width 45 with top 2
            ' and bottom 1 passes because 3 < 45, while top 30 and bottom 15 fails because 45 >=
            ' 45.
            If Not IsNumeric(txtWidth.Text) OrElse CDbl(txtWidth.Text) <= 0 Then
                sMsg = "Please enter the fabric width."
            ElseIf Not IsNumeric(txtLength.Text) OrElse CDbl(txtLength.Text) <= 0 Then
                sMsg = "A goal length greater than 0 must be entered."
            ElseIf Not IsNumeric(txtTopSelvage.Text) OrElse CDbl(txtTopSelvage.Text) < 0 OrElse
                   Not IsNumeric(txtBottomSelvage.Text) OrElse CDbl(txtBottomSelvage.Text) < 0 Then
                sMsg = "Please enter the top and bottom selvage widths, or 0."
            ElseIf CDbl(txtTopSelvage.Text) + CDbl(txtBottomSelvage.Text) >= CDbl(txtWidth.Text) Then
                sMsg = "The selvages must be narrower than the fabric width."
            Else
                sMsg = ""
            End If
            If sMsg <> "" Then
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            ' These values are read only after validation and are still in display units.
            dWidth = CDbl(txtWidth.Text)
            dLength = CDbl(txtLength.Text)
            dTop = CDbl(txtTopSelvage.Text)
            dBottom = CDbl(txtBottomSelvage.Text)

            ' Both forms are kept: the Display fields hold the typed values and the others hold
            ' inches. For example, with a dUnits of 2.54, a typed width of 114.3 stores FWidth 45.
            udtLayout.DisplayWidth = dWidth
            udtLayout.DisplayLength = dLength
            udtLayout.DisplayTopSelvage = dTop
            udtLayout.DisplayBottomSelvage = dBottom
            udtLayout.FWidth = dWidth / udtGlobal.dUnits
            udtLayout.FLength = dLength / udtGlobal.dUnits
            udtLayout.TopSelvage = dTop / udtGlobal.dUnits
            udtLayout.BottomSelvage = dBottom / udtGlobal.dUnits
            ' sSpread is the word shown on the status bar below.
            If optFolded.Checked Then
                udtLayout.SpreadType = modConstants.spreadFolded
                udtLayout.sSpread = "Folded"
            Else
                udtLayout.SpreadType = modConstants.spreadFlat
                udtLayout.sSpread = "Flat"
            End If

            ' A second setup replaces the rectangle drawn by the first.
            EraseWalls()
            ' The rectangle is drawn from the udtLayout values just stored, so storing must come
            ' first. The spread label is added after it.
            DrawYardageRectangle()
            AddSpreadText()

            ' gbLayoutSet turns on the placement tools and the yardage screen's Calculate button.
            gbLayoutSet = True
            EnableToolbox(gbLayoutSet)
            frmYardage.btnCalculate.Enabled = gbLayoutSet

            ' The length in yards is worked out for the status bar. In inches it is FLength over
            ' 36, so 54 inches gives 1.5. In centimetres it is the display length times 0.01, so
            ' 91.44 gives 0.91. Any other unit leaves sYards empty.
            Select Case udtGlobal.iUnits
                Case modConstants.unInch
                    sYards = CStr(Math.Round((udtLayout.FLength / 36.0), 2)) & " " & udtGlobal.sYdUnits
                Case modConstants.unCM
                    sYards = CStr(Math.Round((udtLayout.FLength * udtGlobal.dUnits * 0.01), 2)) & " " & udtGlobal.sYdUnits
            End Select
            ' The status bar shows the typed values rounded to two places. The three items are
            ' then set to be always visible.
            frmYardage.lblCurrLengthIns.Caption = "Current Length: " & CStr(Math.Round(dLength, 2)) & " " & udtGlobal.sUnits & " / " & sYards
            frmYardage.lblCurrWidth.Caption = "Current Width: " & CStr(Math.Round(dWidth, 2)) & " " & udtGlobal.sUnits
            frmYardage.lblSpreadType.Caption = "Spread Type: " & udtLayout.sSpread
            frmYardage.lblCurrLengthIns.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            frmYardage.lblCurrWidth.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            frmYardage.lblSpreadType.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

            ' The redraw shows the new rectangle before the form closes.
            gActiveCAD.RedrawTool()
            Me.Dispose()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel leaves udtLayout and the drawing unchanged.
        Me.Dispose()
    End Sub

End Class
