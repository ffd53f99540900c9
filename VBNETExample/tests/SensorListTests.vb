''' <summary>The sensor list and the current-device group, above the tabs.</summary>
Public Class SensorListTests

    <Fact>
    Public Sub CountAndListShowTheSimulatedSensors()
        Using f = Open("tabIndexAddress")
            Click(f, "btnLB_SensorCount")
            ' Two sensors, one for each entry of SENSORS in Ui.
            Assert.Equal("2", Txt(f, "lblLB_SensorCount"))
            Click(f, "btnLB_SensorList")
            ' Each row shows the index counted from 1, then the address and the serial.
            Assert.Equal({"  1       5     123456", "  2       7     654321"}, Items(f, "lstLB_SensorList"))
        End Using
    End Sub

    <Fact>
    Public Sub SelectingASensorFillsItsIdentityOptionsAndDates()
        Using f = Open("tabIndexAddress")
            ' Row 1 gives index 2, since indexes start at 1, and address 7, which differs from it.
            Pick(f, 1)
            Assert.Equal({"2", "7", "654321", "LB479A"}, {Txt(f, "udIndex"), Txt(f, "udAddress"), Txt(f, "txtSerNo"), Txt(f, "lblCurrMN")})
            Assert.Equal({"Filter Option: On", "Trigger Option: On", "Recorder Option: On", "Cal & Warranty Option: Off",
                          "Cal Option Exp Date: 12/31/30", "Warranty Option Exp Date: 12/31/30", "Cal Due Date: 6/30/27"},
                         Items(f, "lstOptions"))
            ' Selecting a sensor opens no modal box.
            Assert.Empty(Seen)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheCurrentDevice()
        Using f = Open("tabIndexAddress")
            Pick(f, 0)
            Click(f, "btnClear")
            ' Clear sets both up-downs to -1, empties the serial and shows "-" as the model.
            Assert.Equal({"-1", "-1", "", "-"}, {Txt(f, "udIndex"), Txt(f, "udAddress"), Txt(f, "txtSerNo"), Txt(f, "lblCurrMN")})
            Assert.Empty(Items(f, "lstOptions"))
        End Using
    End Sub

    <Fact>
    Public Sub ActingWithNoSensorSelectedAsksForOne()
        Using f = Open("tabIndexAddress")
            ' The list is refreshed but no row is selected.
            Click(f, "btnLB_SensorList")
            Dim before As String = Txt(f, "lblLB_GetAddress_Idx")
            Click(f, "btnLB_GetAddress_Idx")
            ' A modal box captioned with the call's name opens and is closed by the Ui timer.
            Assert.Equal({"LB_GetAddress_Idx"}, Seen)
            ' The result label keeps its text, so no address was read.
            Assert.Equal(before, Txt(f, "lblLB_GetAddress_Idx"))
        End Using
    End Sub

End Class
