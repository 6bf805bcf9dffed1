''' <summary>
''' Moves one pet's measurement chart between the shared udtMeas record, the form controls and the
''' Charts table of a SQL Server Compact database, and keeps the chart list in step. SetMeasurements
''' and GetMeasures convert lengths between the stored value and the display unit by the factor
''' udtGlobal.dUnits. OpenMeasurementChart resets udtMeas, loads the row whose Name matches
''' udtMeas.PetName, then shows it. Saving inserts a row holding only Name and Units, then
''' UpdateMeasurementChart writes the other columns and the photo. Each write ends by rebuilding the
''' chart list, and every error goes to GeneralError instead of reaching the caller.
''' </summary>
Module modMeasuresDB

#Region "Measurements Chart Load/Save/Update/Clear"

#Region "Measurements"
    Friend Sub SetMeasurements()
        Try
            txtPetName.Text = udtMeas.PetName
            txtDate.Text = udtMeas.DateEntered

            ' Stored lengths are multiplied by dUnits and rounded to a whole number by CInt; for
            ' example, a stored 10 with dUnits 2.54 shows as 25.
            cmbBodyLength.Text = CInt(udtMeas.BodyLength * udtGlobal.dUnits).ToString
            cmbBodyCir.Text = CInt(udtMeas.BodyCir * udtGlobal.dUnits).ToString
            cmbNeckCir.Text = CInt(udtMeas.NeckCir * udtGlobal.dUnits).ToString
            cmbFLegCir.Text = CInt(udtMeas.FLegCir * udtGlobal.dUnits).ToString
            cmbBLegCir.Text = CInt(udtMeas.BLegCir * udtGlobal.dUnits).ToString
            cmbLegSpan.Text = CInt(udtMeas.LegSpan * udtGlobal.dUnits).ToString
            ' Weight is not a length, so it shows as stored in either unit.
            txtWeight.Text = udtMeas.Weight.ToString

            ' A Gender of 0 selects the first button, and any other value selects the second.
            If udtMeas.Gender = 0 Then
                frmMeasure.optGender0.Checked = True
            Else
                frmMeasure.optGender1.Checked = True
            End If

            ' Empty notes empty the box, so a chart without notes does not keep the previous chart's.
            txtNotes.Text = udtMeas.Notes

        Catch ex As Exception
            Dim sFunctName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(gsFormFlag & " " & sFunctName, ex)
        End Try
    End Sub

    Friend Sub GetMeasures()
        Try
            ' Each box is parsed with CInt and divided by dUnits, so a shown 25 with dUnits 2.54
            ' is stored as about 9.84. Text that is not a number throws here, and the fields
            ' assigned before the failure keep their new values.
            udtMeas.BodyLength = CInt(cmbBodyLength.Text) / udtGlobal.dUnits
            udtMeas.BodyCir = CInt(cmbBodyCir.Text) / udtGlobal.dUnits
            udtMeas.NeckCir = CInt(cmbNeckCir.Text) / udtGlobal.dUnits
            udtMeas.FLegCir = CInt(cmbFLegCir.Text) / udtGlobal.dUnits
            udtMeas.BLegCir = CInt(cmbBLegCir.Text) / udtGlobal.dUnits
            udtMeas.LegSpan = CInt(cmbLegSpan.Text) / udtGlobal.dUnits
            udtMeas.Weight = CInt(txtWeight.Text)
            udtMeas.Notes = txtNotes.Text
            udtMeas.DateEntered = txtDate.Text
        Catch ex As Exception
            Dim sFunctName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(gsFormFlag & " " & sFunctName, ex)
        End Try
    End Sub

    Friend Sub OpenMeasurementChart()
        Try
            ' PetName is left alone because LoadMeasurementChart uses it as the lookup key. Fields
            ' reset here stay reset wherever the loaded row holds DBNull.
            udtMeas.DateEntered = ""
            udtMeas.Gender = Nothing
            udtMeas.BodyCir = Nothing
            udtMeas.BodyLength = Nothing
            udtMeas.NeckCir = Nothing
            udtMeas.FLegCir = Nothing
            udtMeas.BLegCir = Nothing
            udtMeas.LegSpan = Nothing
            udtSetting.LegLength = Nothing
            udtMeas.Weight = Nothing
            picMeasPhoto.Image = Nothing

            ' The order matters: the load fills udtMeas, and SetMeasurements then copies it to the
            ' controls.
            LoadMeasurementChart()
            SetMeasurements()

        Catch ex As Exception
            Dim sFunctName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(gsFormFlag & " " & sFunctName, ex)
        End Try
    End Sub

    Friend Sub ClearChart()
        Try
            udtMeas.PetName = ""
            udtMeas.DateEntered = ""
            udtMeas.Gender = Nothing
            udtMeas.BodyCir = Nothing
            udtMeas.BodyLength = Nothing
            udtMeas.NeckCir = Nothing
            udtMeas.FLegCir = Nothing
            udtMeas.BLegCir = Nothing
            udtMeas.LegSpan = Nothing
            udtMeas.Notes = ""
            udtMeas.Photo = Nothing

            ' The boxes get "0" rather than being left empty, so a later GetMeasures can parse
            ' every box without an exception.
            txtPetName.Text = ""
            txtDate.Text = Today.ToShortDateString
            ' The date is set to today so that a new chart starts with a date.
            GenderBtns(0).Checked = True

            cmbBodyLength.Text = "0"
            cmbBodyCir.Text = "0"
            cmbNeckCir.Text = "0"
            cmbFLegCir.Text = "0"
            cmbBLegCir.Text = "0"
            cmbLegSpan.Text = "0"
            txtWeight.Text = "0"
            txtNotes.Text = ""

            picMeasPhoto.Image = Nothing

        Catch ex As Exception
            Dim sFunctName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(gsFormFlag & " " & sFunctName, ex)
        End Try
    End Sub

    Friend Sub LoadChartListBox()
        Dim conChartsData As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim sSqlCmd As String = ""
        Dim dt As DataTable = New DataTable()
        Dim Dt1Row As DataRow
        Dim iCount As Integer = 0
        Try
            ' The data adapter opens and closes the connection itself during Fill, so no Open call
            ' is needed.
            sSqlCmd = "SELECT * FROM Charts ORDER BY Name"
            Dim mdaPetLookup As Data.SqlServerCe.SqlCeDataAdapter = New SqlServerCe.SqlCeDataAdapter(sSqlCmd, conChartsData)
            mdaPetLookup.Fill(dt)
            lstCharts.Items.Clear()

            For Each Dt1Row In dt.Rows
                ' iCount follows the loop position, so this picks out the same row that For Each
                ' has just given.
                Dt1Row = dt.Rows(iCount)

                ' A chart is listed when its Units value matches the current unit setting or
                ' equals 2; any other chart is left out of the list.
                If CInt(Dt1Row.Item("Units")) = udtGlobal.iUnits Or CInt(Dt1Row.Item("Units")) = 2 Then
                    lstCharts.Items.Add(CStr(Dt1Row.Item("Name")), 1)
                End If
                iCount = iCount + 1
            Next

        Catch ex As Exception
            Dim sFunctName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sFunctName, ex)
        Finally
            dt.Dispose()
            conChartsData.Dispose()
        End Try
    End Sub

    Friend Function CheckForMeasurementRecord() As Boolean
        Dim conChartsData As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim sSqlCmd As String = ""
        Dim dt As DataTable = New DataTable()
        ' The result starts as False, so the function reports no record when the query throws and
        ' GeneralError handles it.
        CheckForMeasurementRecord = False

        Try
            sSqlCmd = "SELECT * FROM Charts WHERE Name = @Name"
            Dim mdaPetLookup As Data.SqlServerCe.SqlCeDataAdapter = New SqlServerCe.SqlCeDataAdapter(sSqlCmd, conChartsData)
            mdaPetLookup.SelectCommand.Parameters.AddWithValue("@Name", If(udtMeas.PetName, ""))
            mdaPetLookup.Fill(dt)

            ' Any number of rows with this name counts as a match. The check only asks whether the
            ' name exists.
            If dt.Rows.Count = 0 Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            Dim sFunctName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sFunctName, ex)
        Finally
            dt.Dispose()
            conChartsData.Dispose()
        End Try
    End Function

    Friend Sub LoadMeasurementChart()
        Dim conChartsData As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim sSqlCmd As String = ""
        Dim dt As DataTable = New DataTable()
        Dim Dt1Row As DataRow
        Dim iCount As Integer = 0

        Try
            sSqlCmd = "SELECT * FROM Charts WHERE Name = @Name"
            Dim mdaPetLookup As Data.SqlServerCe.SqlCeDataAdapter = New SqlServerCe.SqlCeDataAdapter(sSqlCmd, conChartsData)
            mdaPetLookup.SelectCommand.Parameters.AddWithValue("@Name", If(udtMeas.PetName, ""))
            mdaPetLookup.Fill(dt)

            ' If no row matches, udtMeas keeps the values set by the caller, and gbChartLoadedFlag
            ' is not set. The Finally block still disposes the table and the connection.
            If dt.Rows.Count = 0 Then Exit Sub

            ' Only the first matching row is read, even if several share the name.
            Dt1Row = dt.Rows(iCount)

            ' A DBNull column is skipped, so that field keeps whatever value it held before.
            If Not DBNull.Value.Equals(Dt1Row.Item("BodyCir")) Then udtMeas.BodyCir = Dt1Row.Item("BodyCir")
            If Not DBNull.Value.Equals(Dt1Row.Item("BodyLength")) Then udtMeas.BodyLength = Dt1Row.Item("BodyLength")
            If Not DBNull.Value.Equals(Dt1Row.Item("NeckCir")) Then udtMeas.NeckCir = Dt1Row.Item("NeckCir")
            If Not DBNull.Value.Equals(Dt1Row.Item("FLegCir")) Then udtMeas.FLegCir = Dt1Row.Item("FLegCir")
            If Not DBNull.Value.Equals(Dt1Row.Item("BLegCir")) Then udtMeas.BLegCir = Dt1Row.Item("BLegCir")
            If Not DBNull.Value.Equals(Dt1Row.Item("LegSpan")) Then udtMeas.LegSpan = Dt1Row.Item("LegSpan")
            If Not DBNull.Value.Equals(Dt1Row.Item("Weight")) Then udtMeas.Weight = Dt1Row.Item("Weight")
            If Not DBNull.Value.Equals(Dt1Row.Item("Gender")) Then udtMeas.Gender = Dt1Row.Item("Gender")
            If Not DBNull.Value.Equals(Dt1Row.Item("DateEntered")) Then udtMeas.DateEntered = Dt1Row.Item("DateEntered").ToString
            If Not DBNull.Value.Equals(Dt1Row.Item("Notes")) Then udtMeas.Notes = Dt1Row.Item("Notes").ToString
            If Not DBNull.Value.Equals(Dt1Row.Item("Units")) Then udtMeas.Units = Dt1Row.Item("Units")
            If Not DBNull.Value.Equals(Dt1Row.Item("MeasPhoto")) Then udtMeas.Photo = Dt1Row.Item("MeasPhoto").ToString


            'Load photos if frmMeasure (only load if forms has been initialized)
            If gsFormFlag = "frmMeasure" And Not DBNull.Value.Equals(Dt1Row.Item("Image1Data")) Then
                Call LoadImageFromDB("Image1Data", 1)
            End If

            ' The flag is set only when a row was found and every read before it succeeded.
            gbChartLoadedFlag = True

        Catch ex As Exception
            Dim sFunctName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sFunctName, ex)
        Finally
            dt.Dispose()
            conChartsData.Dispose()
        End Try
    End Sub

    Friend Sub SaveMeasurementChart()
        Dim conChartsData As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim cmdInsertChart As New SqlServerCe.SqlCeCommand
        Dim sSqlCmd As String = Nothing

        Try
            cmdInsertChart.Connection = conChartsData
            conChartsData.Open()

            ' The new row holds only the name and units. UpdateMeasurementChart, called below,
            ' fills in the rest by matching on the same name.
            sSqlCmd = "INSERT INTO Charts(Name, Units) VALUES (@Name, " & udtMeas.Units & ")"

            cmdInsertChart.CommandText = sSqlCmd
            cmdInsertChart.Parameters.AddWithValue("@Name", If(udtMeas.PetName, ""))
            cmdInsertChart.ExecuteNonQuery()

        Catch ex As Exception
            Dim sFunctName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sFunctName, ex)
        Finally
            conChartsData.Close()
        End Try

        ' This call sits outside the Try, so the update runs even when the insert fails, for
        ' example when the name is already in the table.
        UpdateMeasurementChart()
    End Sub

    Friend Sub UpdateMeasurementChart()
        Dim conChartsData As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim cmdUpdateChart As New SqlServerCe.SqlCeCommand
        Dim sSqlCmd As String = Nothing

        Dim sFolderPath As String = gsSystemPath & "\Charts\Photos\"

        Try
            cmdUpdateChart.Connection = conChartsData
            conChartsData.Open()

            sSqlCmd = "UPDATE Charts SET BodyCir = " & udtMeas.BodyCir & _
                      ", BodyLength = " & udtMeas.BodyLength & _
                      ", NeckCir = " & udtMeas.NeckCir & _
                      ", FLegCir = " & udtMeas.FLegCir & _
                      ", BLegCir = " & udtMeas.BLegCir & _
                      ", LegSpan = " & udtMeas.LegSpan & _
                      ", Weight = " & udtMeas.Weight & _
                      ", Gender = " & udtMeas.Gender & _
                      ", Units = " & udtMeas.Units & _
                      ", Notes = @Notes" & _
                      ", MeasPhoto = @MeasPhoto" & _
                      ", DateEntered = @DateEntered" & _
                      " WHERE Name = @Name"

            cmdUpdateChart.CommandText = sSqlCmd
            ' A Nothing value in any of these fields is sent as an empty string, not as a database
            ' null.
            cmdUpdateChart.Parameters.AddWithValue("@Notes", If(udtMeas.Notes, ""))
            cmdUpdateChart.Parameters.AddWithValue("@MeasPhoto", If(udtMeas.Photo, ""))
            cmdUpdateChart.Parameters.AddWithValue("@DateEntered", If(udtMeas.DateEntered, ""))
            cmdUpdateChart.Parameters.AddWithValue("@Name", If(udtMeas.PetName, ""))
            cmdUpdateChart.ExecuteNonQuery()

            ' The photo is handled only when gbUpdateMeasPhoto is set. The flag is cleared
            ' afterwards even if the image was not written because Photo was empty or the file was
            ' in use.
            If gbUpdateMeasPhoto Then
                If picMeasPhoto.Image IsNot Nothing Then
                    If udtMeas.Photo <> "" And Not FileInUse(sFolderPath & udtMeas.Photo) Then
                        ' The image is saved as a PNG file in Charts\Photos under the name held in
                        ' udtMeas.Photo, and then stored in the row's Image1Data column.
                        SaveImageFile(picMeasPhoto.Image, sFolderPath & udtMeas.Photo, System.Drawing.Imaging.ImageFormat.Png)
                        Call SaveImageToDB("Image1Data", udtMeas.Photo)
                    End If
                Else
                    ' When the picture box is empty, the stored image is deleted from the database
                    ' instead.
                    Call DeleteMeasImageFromDB("Image1Data")
                End If
                gbUpdateMeasPhoto = False
            End If

        Catch ex As Exception
            Dim sFunctName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sFunctName, ex)
        Finally
            conChartsData.Close()
        End Try

        ' The chart list is rebuilt after every update, including one that failed, so it reflects
        ' the table as it now stands.
        LoadChartListBox()
    End Sub

    Friend Sub DeleteMeasurementRecord()
        Dim conChartsData As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim cmdDeleteChart As New SqlServerCe.SqlCeCommand
        Dim sSqlCmd As String = Nothing

        Try
            cmdDeleteChart.Connection = conChartsData
            conChartsData.Open()

            sSqlCmd = "DELETE FROM Charts WHERE Name = @Name"
            cmdDeleteChart.CommandText = sSqlCmd
            cmdDeleteChart.Parameters.AddWithValue("@Name", If(udtMeas.PetName, ""))
            ' Every row with this name is deleted. The list is rebuilt afterwards whether or not
            ' the delete succeeded.
            cmdDeleteChart.ExecuteNonQuery()

        Catch ex As Exception
            Dim sFunctName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sFunctName, ex)
        End Try

        Call LoadChartListBox()
    End Sub
#End Region
#End Region

End Module
