Public Class frmSetup

    ' One row a field of SetupData's vehicle, weather and time slip, in the record's order. Weather
    ' is kept in hundredths as the Weather Calculator keeps it (density altitude whole); time-slip
    ' times in thousandths of a second, speeds in hundredths of a mph.
    Private Sub frmSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With SetupData.Vehicle
            AddRow("Vehicle", RTrim(.VType), 16)
            AddRow("Weight", .Weight)
            AddRow("Track", .Track)
            AddRow("Wheelbase", .Wheelbase)
            AddRow("Tires", RTrim(.Tires), 8)
            AddRow("Tire Set", .TireSet)
            AddRow("Front Diameter", .FrontDiameter)
            AddRow("Rear Diameter", .RearDiameter)
            AddRow("Left Front Ride Height", .LFRideHeight)
            AddRow("Right Front Ride Height", .RFRideHeight)
            AddRow("Left Rear Ride Height", .LRRideHeight)
            AddRow("Right Rear Ride Height", .RRRideHeight)
        End With
        With SetupData.Weather
            AddRow("Conditions", RTrim(.Conditions), 32)
            AddRow("Wind", RTrim(.Wind), 8)
            AddRow("Air Temperature (deg F)", .Temperature / 100.0)
            AddRow("Rel. Humidity (%)", .Humidity / 100.0)
            AddRow("Barometer (In Hg)", .Barometer / 100.0)
            AddRow("Correction Factor", .Correction / 100.0)
            AddRow("Density Altitude (feet)", .DensityAltitude)
            AddRow("Dew Point (deg F)", .DewPoint / 100.0)
            AddRow("Vapor Pressure (In Hg)", .VaporPressure / 100.0)
            AddRow("Dry Air Pressure (In Hg)", .DryAir / 100.0)
            AddRow("Water Grains (g/m3)", .WaterGrains / 100.0)
        End With
        With SetupData.TimeSlip
            AddRow("Lane", .Lane)
            AddRow("Reaction (sec)", .Reaction / 1000.0)
            AddRow("60 ft (sec)", .Time60 / 1000.0)
            AddRow("330 ft (sec)", .Time330 / 1000.0)
            AddRow("660 ft (sec)", .Time660 / 1000.0)
            AddRow("1000 ft (sec)", .Time1000 / 1000.0)
            AddRow("60 ft (mph)", .MPH60 / 100.0)
            AddRow("330 ft (mph)", .MPH330 / 100.0)
            AddRow("660 ft (mph)", .MPH660 / 100.0)
            AddRow("1000 ft (mph)", .MPH1000 / 100.0)
            AddRow("Elapsed Time (sec)", .Elapsed / 1000.0)
            AddRow("1320 ft (mph)", .MPH1320 / 100.0)
            AddRow("Time Slip Comments", RTrim(.Comments), 32)
        End With
    End Sub

    Private Sub AddRow(ByVal label As String, ByVal value As Object, Optional ByVal length As Integer = 8)
        Dim i As Integer = DGSetup.Rows.Add(value)
        DGSetup.Rows(i).HeaderCell.Value = label
        CType(DGSetup.Rows(i).Cells(0), DataGridViewTextBoxCell).MaxInputLength = length
    End Sub

    Private Function Cell(ByVal row As Integer) As String
        Cell = CStr(DGSetup.Rows(row).Cells(0).Value)
    End Function

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        DGSetup.EndEdit()
        With SetupData.Vehicle
            .VType = LSet(Cell(0), 16)
            .Weight = Val(Cell(1))
            .Track = Val(Cell(2))
            .Wheelbase = Val(Cell(3))
            .Tires = LSet(Cell(4), 8)
            .TireSet = Val(Cell(5))
            .FrontDiameter = Val(Cell(6))
            .RearDiameter = Val(Cell(7))
            .LFRideHeight = Val(Cell(8))
            .RFRideHeight = Val(Cell(9))
            .LRRideHeight = Val(Cell(10))
            .RRRideHeight = Val(Cell(11))
        End With
        With SetupData.Weather
            .Conditions = LSet(Cell(12), 32)
            .Wind = LSet(Cell(13), 8)
            .Temperature = Val(Cell(14)) * 100.0
            .Humidity = Val(Cell(15)) * 100.0
            .Barometer = Val(Cell(16)) * 100.0
            .Correction = Val(Cell(17)) * 100.0
            .DensityAltitude = Val(Cell(18))
            .DewPoint = Val(Cell(19)) * 100.0
            .VaporPressure = Val(Cell(20)) * 100.0
            .DryAir = Val(Cell(21)) * 100.0
            .WaterGrains = Val(Cell(22)) * 100.0
        End With
        With SetupData.TimeSlip
            .Lane = Val(Cell(23))
            .Reaction = Val(Cell(24)) * 1000.0
            .Time60 = Val(Cell(25)) * 1000.0
            .Time330 = Val(Cell(26)) * 1000.0
            .Time660 = Val(Cell(27)) * 1000.0
            .Time1000 = Val(Cell(28)) * 1000.0
            .MPH60 = Val(Cell(29)) * 100.0
            .MPH330 = Val(Cell(30)) * 100.0
            .MPH660 = Val(Cell(31)) * 100.0
            .MPH1000 = Val(Cell(32)) * 100.0
            .Elapsed = Val(Cell(33)) * 1000.0
            .MPH1320 = Val(Cell(34)) * 100.0
            .Comments = LSet(Cell(35), 32)
        End With
        CloseSetupFile()
    End Sub
End Class
