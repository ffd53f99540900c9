''' <summary>
''' The measurement tab (and the in-use/mine buttons). Readings are the stand-in's, from its pulsed
''' signal: period 100 us, width 25 us, droop 0.5 dB, floor 45 dB down; for the sensor at -10 dBm
''' that is CW -16.4343, pulse -10.380, peak -9.985, duty cycle 24.79 %.
''' </summary>
Public Class MeasureTests

    ' Uninitialized, then initialized each way in turn: in use and mine follow.
    <Fact>
    Public Sub InitializeByIndexAddressAndSerialThenUninitialize()
        Using f = Open("tabInitCW")
            ' The in-use and mine buttons sit on tabOther, so the lambda switches there, clicks
            ' both and comes back; the labels are found by name from any tab.
            Dim usage = Function()
                            Tab(f, "tabOther")
                            Click(f, "btnLB_IsDeviceInUse_Idx")
                            Click(f, "btnLB_IsDeviceMine_Idx")
                            Tab(f, "tabInitCW")
                            Return {Txt(f, "lblDeviceInUse_Idx"), Txt(f, "lblIsDeviceMine_Idx")}
                        End Function
            ' Row 1 is the second sensor, at address 7 with serial 654321.
            Pick(f, 1)
            ' Uninitializing asks for confirmation in a modal box, which the Ui timer now answers
            ' with Yes instead of the default OK.
            Reply = DialogResult.Yes
            Click(f, "btnLB_UninitializeSensor_SN")
            ' Exactly one modal box opened, captioned with the call's name.
            Assert.Equal({"LB_UninitializeSensor_SN"}, Seen)
            Assert.Equal("Success", Txt(f, "lblLB_UninitializeSensor_SN"))
            Assert.Equal({"Not in use", "Is not mine"}, usage())
            ' Each pass initializes by one identifier, checks in use and mine, then uninitializes
            ' again (Reply is still Yes) so the next way starts from an uninitialized sensor.
            For Each by In {"Idx", "Addr", "SN"}
                Click(f, "btnLB_InitializeSensor_" & by)
                Assert.Equal("Success", Txt(f, "lblLB_InitializeSensor_" & by))
                Assert.Equal({"In use", "Is mine"}, usage())
                Click(f, "btnLB_UninitializeSensor_SN")
            Next
        End Using
    End Sub

    <Fact>
    Public Sub FrequencyUnitsAndAveragesAreSetAndReadBack()
        Using f = Open("tabInitCW")
            Try
                ' Row 1 is the 0 dBm sensor at address 7, whose CW reading in DBM is -6.4343.
                Init(f, 1)
                SetGet(f, "txtLB_SetFrequency", "2400000000", "btnLB_SetFrequency", "btnLB_GetFrequency")
                Assert.Equal({"Success", "2400000000"}, {Txt(f, "lblLB_SetFrequency"), Txt(f, "txtLB_GetFrequency")})
                SetGet(f, "txtLB_SetAverages", "16", "btnLB_SetAverages", "btnLB_GetAverages")
                Assert.Equal({"Success", "16"}, {Txt(f, "lblLB_SetAverages"), Txt(f, "txtLB_GetAverages")})
                ' Combo index 1 is DBW, as the get label confirms.
                SetGet(f, "cboLB_SetMeasurementPowerUnits", 1, "btnLB_SetMeasurementPowerUnits", "btnLB_GetMeasurementPowerUnits")
                Assert.Equal({"Success", "DBW"}, {Txt(f, "lblLB_SetMeasurementPowerUnits"), Txt(f, "lblLB_GetMeasurementPowerUnits")})
                ' DBW is dBm less 30: -6.4343 - 30 = -36.4343.
                Assert.Equal("-36.4343", CW(f))
            Finally
                ' Puts address 7 back in DBM even when an assertion failed, since later tests read
                ' it in dBm.
                LB_SetMeasurementPowerUnits(7, PWR_UNITS.DBM)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CWMeasurement()
        Using f = Open("tabInitCW")
            ' Row 0 is the -10 dBm sensor at address 5.
            Init(f, 0)
            Assert.Equal("-16.4343", CW(f))
        End Using
    End Sub

    <Fact>
    Public Sub CWMeasurementPassFailAgainstASingleSidedLimit()
        Using f = Open("tabInitCW")
            Init(f, 0)
            ' With this box ticked the CW label gets the verdict appended after a colon.
            Put(f, "ckCWPF", True)
            Tab(f, "tabLimits")
            ' Enable state index 1 is sent before the single-sided limit is set.
            Put(f, "cboLB_SetLimitEnabled_State", 1)
            Click(f, "btnLB_SetLimitEnabled")
            ' With rule index 2, -16.4343 passes against -16.5 and fails against -16.4, so this
            ' rule passes readings above the limit.
            Put(f, "cboSetSingleSidedLimit_Rule", 2)
            Put(f, "udSetSingleSidedLimit", -16.5)
            Click(f, "btnSetSingleSidedLimit")
            Assert.Equal("-16.4343: PASS", CW(f))
            ' CW leaves the measurement tab shown, so the limits tab is selected again before the
            ' limit changes.
            Tab(f, "tabLimits")
            Put(f, "udSetSingleSidedLimit", -16.4)
            Click(f, "btnSetSingleSidedLimit")
            Assert.Equal("-16.4343: FAIL", CW(f))
        End Using
    End Sub

    <Fact>
    Public Sub PulseMeasurement()
        Using f = Open("tabInitCW")
            Init(f, 0)
            Click(f, "btnLB_MeasurePulse")
            ' CrF is Pk less Avg: -9.985 - (-16.434) = 6.449; Avg is the CW reading rounded to
            ' three decimals.
            Assert.Equal("Pls: -10.380  Pk: -9.985  Avg: -16.434  DC: 24.790  CrF: 6.449", Txt(f, "lblLB_MeasurePulse"))
        End Using
    End Sub

    ' Ticking the boxes starts the CW and pulse timers; unticking them stops the readings.
    <Fact>
    Public Sub CWAndPulseMeasurementsRepeatByTheirTimers()
        Using f = Open("tabInitCW")
            Init(f, 0)
            ' Both labels are joined so one wait checks both timers.
            Dim shown = Function() Txt(f, "lblLB_MeasureCW") & " | " & Txt(f, "lblLB_MeasurePulse")
            Const READINGS As String = "-16.4343 | Pls: -10.380  Pk: -9.985  Avg: -16.434  DC: 24.790  CrF: 6.449"
            ' The labels are blanked first so only readings taken after ticking can satisfy the
            ' wait.
            Put(f, "lblLB_MeasureCW", "")
            Put(f, "lblLB_MeasurePulse", "")
            Put(f, "cbLB_MeasureCW", True)
            Put(f, "cbLB_MeasurePulse", True)
            ' Up to 5 s is allowed for both timers to fire; shown() becomes the failure message.
            Assert.True(WaitFor(Function() shown() = READINGS, 5000), shown())
            Put(f, "cbLB_MeasureCW", False)
            Put(f, "cbLB_MeasurePulse", False)
            ' Blanked again after unticking: a label refilling within 600 ms would mean a timer
            ' still runs.
            Put(f, "lblLB_MeasureCW", "")
            Put(f, "lblLB_MeasurePulse", "")
            ' WaitFor returns False when neither label refilled before its deadline.
            Assert.False(WaitFor(Function() shown() <> " | ", 600), shown())
        End Using
    End Sub

    ' The pulse power, -10.380, is judged against -10.5 .. -10.3.
    <Fact>
    Public Sub PulseMeasurementPassFailAgainstADoubleSidedLimit()
        Using f = Open("tabInitCW")
            Init(f, 0)
            Put(f, "ckPulsePF", True)
            Tab(f, "tabLimits")
            ' State index 2 is DOUBLE_SIDED.
            Put(f, "cboLB_SetLimitEnabled_State", 2)
            Click(f, "btnLB_SetLimitEnabled")
            Put(f, "udLB_SetDoubleSidedLimit_Lower", -10.5)
            Put(f, "udLB_SetDoubleSidedLimit_Upper", -10.3)
            Dim results As New List(Of String)
            ' Rule 1 passes -10.380, which lies inside -10.5 .. -10.3; rule 3 fails it.
            For Each rule In {1, 3}
                Tab(f, "tabLimits")
                Put(f, "cboLB_SetDoubleSidedLimit_Rule", rule)
                Click(f, "btnSetDoubleSidedLimit")
                ' The pulse button is on the measurement tab, so it is selected before each
                ' reading.
                Tab(f, "tabInitCW")
                Click(f, "btnLB_MeasurePulse")
                results.Add(Txt(f, "lblLB_MeasurePulse"))
            Next
            Const READING As String = "Pls: -10.380  Pk: -9.985  Avg: -16.434  DC: 24.790  CrF: 6.449  P/F: "
            Assert.Equal({READING & "PASS", READING & "FAIL"}, results)
        End Using
    End Sub

    ' The window 10 .. 30 us holds the pulse's top from 10 us on, its fall at 24 us and the floor.
    <Fact>
    Public Sub BurstMeasurement()
        Using f = Open("tabInitCW")
            Init(f, 0)
            Put(f, "udBurstDelay", 10)
            Put(f, "udBurstTime", 20)
            ' Button1 takes the burst reading over the delay and time set just above.
            Click(f, "Button1")
            ' Peak, average and minimum over the 10 .. 30 us window, in dBm.
            Assert.Equal({"-10.17149", "-11.73413", "-57.98387"}, {Txt(f, "lblBurstPeak"), Txt(f, "lblBurstAvg"), Txt(f, "lblBurstMin")})
        End Using
    End Sub

End Class
