' Loads and saves the program's stored preferences through a SQL Server Compact Settings table.
' Values move between that table and the shared structures udtGlobal, udtText, udtPrint and
' udtMeas. LoadSettings first sets defaults, then overwrites each field that has a non-null column
' in the first row, works out the unit conversion fields and opens the measurement chart.
' UpdateSettings copies the main form's current geometry into udtGlobal and writes everything back
' in one UPDATE. Both report failures through GeneralError instead of throwing, so callers carry
' on with whatever state was already set.
Imports System.Data.SqlServerCe
Imports CADEngineCameo.NET


Friend Module Settings

    ''' <summary>
    ''' Defaults are set before the query, so a null column, a missing row or an empty connection
    ''' string still leaves a usable value; any stored non-null value replaces the default.
    ''' </summary>
    Friend Sub LoadSettings()

        Dim oConn As SqlCeConnection = New SqlCeConnection(gsChartsData)
        Dim strSQL As String = ""
        Dim dt As New DataTable
        Dim rw As DataRow = Nothing
        Dim iUnits As Integer = 0

        ' An empty path or a bare drive root falls back to the Patterns folder under gsSystemPath;
        ' only the exact forms "C:\" and "c:\" are matched.
        If udtGlobal.LastOpenPath = "" Or udtGlobal.LastOpenPath = "C:\" Or udtGlobal.LastOpenPath = "c:\" Then udtGlobal.LastOpenPath = gsSystemPath & "\Patterns"
        If udtGlobal.LastSavePath = "" Or udtGlobal.LastSavePath = "C:\" Or udtGlobal.LastSavePath = "c:\" Then udtGlobal.LastSavePath = gsSystemPath & "\Patterns"
        ' A zero line width is treated as unset and raised to 1 before the database can supply a
        ' value.
        If udtPrint.LineWidth = 0 Then udtPrint.LineWidth = 1
        ' The screen size is captured on every load whether or not the database read succeeds.
        GetScreenResolution()

        Try

            If gsChartsData <> "" Then

                strSQL = "SELECT * FROM Settings"
                Dim oAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(strSQL, oConn)
                ' Fill opens and closes the still-closed connection itself, so no explicit Open is
                ' needed here.
                oAdapter.Fill(dt)

                If dt.Rows.Count <> 0 Then

                    ' Only the first row is read; any further rows are ignored.
                    rw = dt.Rows.Item(0)

                    ' Each column is tested for DBNull separately, so a null in one column leaves
                    ' that field at its earlier value instead of failing the CType conversion.
                    If Not DBNull.Value.Equals(rw("Name")) Then udtGlobal.Name = CType(rw("Name"), String)
                    If Not DBNull.Value.Equals(rw("Email")) Then udtGlobal.Email = CType(rw("Email"), String)
                    If Not DBNull.Value.Equals(rw("Telephone")) Then udtGlobal.Telephone = CType(rw("Telephone"), String)
                    If Not DBNull.Value.Equals(rw("Units")) Then udtGlobal.iUnits = CType(rw("Units"), Integer)
                    If Not DBNull.Value.Equals(rw("LastSavePath")) Then udtGlobal.LastSavePath = CType(rw("LastSavePath"), String)
                    If Not DBNull.Value.Equals(rw("LastOpenPath")) Then udtGlobal.LastOpenPath = CType(rw("LastOpenPath"), String)
                    If Not DBNull.Value.Equals(rw("WindowState")) Then udtGlobal.WindowState = CType(rw("WindowState"), Integer)
                    If Not DBNull.Value.Equals(rw("ChartName")) Then udtMeas.PetName = CType(rw("ChartName"), String)
                    If Not DBNull.Value.Equals(rw("FontName")) Then udtText.FontName = CType(rw("FontName"), String)
                    If Not DBNull.Value.Equals(rw("TextHeight")) Then udtText.TextHeight = CType(rw("TextHeight"), Double)
                    If Not DBNull.Value.Equals(rw("AllToBlack")) Then udtPrint.AllToBlack = CType(rw("AllToBlack"), Boolean)
                    If Not DBNull.Value.Equals(rw("PrintMarks")) Then udtPrint.PrintMarks = CType(rw("PrintMarks"), Boolean)
                    If Not DBNull.Value.Equals(rw("PrintMarkStyle")) Then udtPrint.PrintMarkStyle = CType(rw("PrintMarkStyle"), Short)
                    If Not DBNull.Value.Equals(rw("LineWidth")) Then udtPrint.LineWidth = CType(rw("LineWidth"), Integer)

                    If Not DBNull.Value.Equals(rw("formDockerX")) Then udtGlobal.formDockerPt.X = CType(rw("formDockerX"), Integer)
                    If Not DBNull.Value.Equals(rw("formDockerY")) Then udtGlobal.formDockerPt.Y = CType(rw("formDockerY"), Integer)
                    If Not DBNull.Value.Equals(rw("formMainX")) Then udtGlobal.formMainPt.X = CType(rw("formMainX"), Integer)
                    If Not DBNull.Value.Equals(rw("formMainY")) Then udtGlobal.formMainPt.Y = CType(rw("formMainY"), Integer)
                    If Not DBNull.Value.Equals(rw("formMainWidth")) Then udtGlobal.formMainSize.Width = CType(rw("formMainWidth"), Integer)
                    If Not DBNull.Value.Equals(rw("formMainHeight")) Then udtGlobal.formMainSize.Height = CType(rw("formMainHeight"), Integer)
                    If Not DBNull.Value.Equals(rw("formHelpX")) Then udtGlobal.formHelpPt.X = CType(rw("formHelpX"), Integer)
                    If Not DBNull.Value.Equals(rw("formHelpY")) Then udtGlobal.formHelpPt.Y = CType(rw("formHelpY"), Integer)
                    If Not DBNull.Value.Equals(rw("formHelpWidth")) Then udtGlobal.formHelpSize.Width = CType(rw("formHelpWidth"), Integer)
                    If Not DBNull.Value.Equals(rw("formHelpHeight")) Then udtGlobal.formHelpSize.Height = CType(rw("formHelpHeight"), Integer)

                End If

            End If

            ' The skin name is fixed here on every load and is neither read from nor written to
            ' the table.
            udtGlobal.SkinName = "Metropolis"

            ' Any unit code other than modConstants.unCM selects inches, including 0 when the
            ' Units column was null. With centimeters dUnits is 2.54 and RoundUnits 1; with inches
            ' dUnits is 1 and RoundUnits 3.
            If udtGlobal.iUnits = modConstants.unCM Then
                udtGlobal.dUnits = 2.54
                udtGlobal.RoundUnits = 1
                udtGlobal.sUnits = "Centimeters"
                udtGlobal.sUnitsAbr = "cm"
            Else
                udtGlobal.dUnits = 1
                udtGlobal.RoundUnits = 3
                udtGlobal.sUnits = "Inches"
                udtGlobal.sUnitsAbr = "in"
            End If

            ' VB's Or evaluates both sides, so CheckForMeasurementRecord runs even when the name
            ' is empty. An empty name, or one with no matching record, falls back to
            ' "Sample_Chart" before the chart is loaded.
            If udtMeas.PetName = "" Or CheckForMeasurementRecord() = False Then udtMeas.PetName = "Sample_Chart"
            LoadMeasurementChart()

        Catch ex As Exception
            ' The current method's name is passed to GeneralError so the report shows where the
            ' failure happened.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Runs on success and on failure, releasing both the table and the connection.
            dt.Dispose() : oConn.Dispose()
        End Try

    End Sub

    Friend Sub UpdateSettings()

        Dim oConn As New SqlCeConnection(gsChartsData)
        Dim oCmd As New SqlCeCommand
        Dim strSql As String = Nothing

        ' The main form's state, size and location are copied before the Try, so they reach
        ' udtGlobal even if the database write later fails.
        udtGlobal.WindowState = frmMain.WindowState
        udtGlobal.formMainSize.Width = frmMain.Width
        udtGlobal.formMainSize.Height = frmMain.Height
        udtGlobal.formMainPt.X = frmMain.Location.X
        udtGlobal.formMainPt.Y = frmMain.Location.Y

        Try

            oCmd.Connection = oConn
            oConn.Open()

            ' Only the row with ID 0 is changed; if no such row exists the command affects nothing
            ' and no error is raised.
            strSql = "UPDATE Settings SET Name = @Name, Email = @Email, Telephone = @Telephone" &
                                        ", LastUpdate = @LastUpdate, SessionCode = @SessionCode, LastSavePath = @LastSavePath" &
                                        ", LastOpenPath = @LastOpenPath, ChartName = @ChartName, WindowState = " &
                                        "@WindowState, Units = @Units, FontName = @FontName, TextHeight = " &
                                        "@TextHeight, AllToBlack = @AllToBlack, LineWidth = @LineWidth" &
                                         ", PrintMarks = @PrintMarks, PrintMarkStyle = @PrintMarkStyle" &
                                        ", formMainX = @formMainX, formMainY = @formMainY" &
                                        ", formMainWidth = @formMainWidth, formMainHeight = @formMainHeight" &
                                        ", formHelpX = @formHelpX, formHelpY = @formHelpY" &
                                        ", formHelpWidth = @formHelpWidth, formHelpHeight = @formHelpHeight" &
                                        ", formDockerX = @formDockerX, formDockerY = @formDockerY WHERE ID = 0"

            oCmd.CommandText = strSql
            ' If(x, "") turns a Nothing string into an empty string, so every text column receives
            ' an empty value rather than Nothing.
            oCmd.Parameters.AddWithValue("@Name", If(udtGlobal.Name, ""))
            oCmd.Parameters.AddWithValue("@Email", If(udtGlobal.Email, ""))
            oCmd.Parameters.AddWithValue("@Telephone", If(udtGlobal.Telephone, ""))
            oCmd.Parameters.AddWithValue("@LastUpdate", If(udtGlobal.LastUpdate, ""))
            oCmd.Parameters.AddWithValue("@SessionCode", If(udtGlobal.SessionCode, ""))
            oCmd.Parameters.AddWithValue("@LastSavePath", If(udtGlobal.LastSavePath, ""))
            oCmd.Parameters.AddWithValue("@LastOpenPath", If(udtGlobal.LastOpenPath, ""))
            oCmd.Parameters.AddWithValue("@ChartName", If(udtMeas.PetName, ""))
            oCmd.Parameters.AddWithValue("@WindowState", udtGlobal.WindowState)
            oCmd.Parameters.AddWithValue("@Units", udtGlobal.iUnits)
            oCmd.Parameters.AddWithValue("@FontName", If(udtText.FontName, ""))
            oCmd.Parameters.AddWithValue("@TextHeight", udtText.TextHeight)
            ' Booleans are sent as their string form "True" or "False"; LoadSettings converts them
            ' back with CType to Boolean.
            oCmd.Parameters.AddWithValue("@AllToBlack", CStr(udtPrint.AllToBlack))
            oCmd.Parameters.AddWithValue("@LineWidth", udtPrint.LineWidth)
            oCmd.Parameters.AddWithValue("@PrintMarks", CStr(udtPrint.PrintMarks))
            ' PrintMarkStyle is held as a Short and widened to Integer for the parameter.
            oCmd.Parameters.AddWithValue("@PrintMarkStyle", CInt(udtPrint.PrintMarkStyle))
            oCmd.Parameters.AddWithValue("@formMainX", udtGlobal.formMainPt.X)
            oCmd.Parameters.AddWithValue("@formMainY", udtGlobal.formMainPt.Y)
            oCmd.Parameters.AddWithValue("@formMainWidth", udtGlobal.formMainSize.Width)
            oCmd.Parameters.AddWithValue("@formMainHeight", udtGlobal.formMainSize.Height)
            oCmd.Parameters.AddWithValue("@formHelpX", udtGlobal.formHelpPt.X)
            oCmd.Parameters.AddWithValue("@formHelpY", udtGlobal.formHelpPt.Y)
            oCmd.Parameters.AddWithValue("@formHelpWidth", udtGlobal.formHelpSize.Width)
            oCmd.Parameters.AddWithValue("@formHelpHeight", udtGlobal.formHelpSize.Height)
            oCmd.Parameters.AddWithValue("@formDockerX", udtGlobal.formDockerPt.X)
            oCmd.Parameters.AddWithValue("@formDockerY", udtGlobal.formDockerPt.Y)
            ' The number of affected rows is not checked.
            oCmd.ExecuteNonQuery()


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            oCmd.Dispose()
            ' Closing in Finally releases the connection even when the update throws.
            oConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Stores the full bounds of the primary screen, taskbar area included, in udtDisplay; other
    ''' monitors are not considered.
    ''' </summary>
    Friend Sub GetScreenResolution()

        udtDisplay.Width = Screen.PrimaryScreen.Bounds.Width
        udtDisplay.Height = Screen.PrimaryScreen.Bounds.Height

    End Sub

End Module
