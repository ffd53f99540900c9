''' <summary>
''' The measurement-settings, limits, triggering and recorder-out tabs, on the second sensor
''' (0 dBm: CW -6.4343, pulse -0.380, peak 0.015). A setting that changes readings is shown in a
''' reading and put back afterwards.
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' Address of the second sensor; the Finally blocks call the library with it directly to put a
    ''' changed setting back, so later tests that pick it read the same values.
    ''' </summary>
    Private Const ADDR As Integer = 7

    <Fact>
    Public Sub AntiAliasingIsSetAndReadBack()
        Using f = Open("tabMeasSettings_1")
            Pick(f, 1)
            ' Combo index 1 is the on state; the set label shows Success and the get label the
            ' state read back, ST_ON.
            SetGet(f, "cboLB_SetAntiAliasing", 1, "btnLB_SetAntiAliasing", "btnLB_GetAntiAliasing")
            Assert.Equal({"Success", "ST_ON"}, {Txt(f, "lblLB_SetAntiAliasing"), Txt(f, "lblLB_GetAntiAliasing")})
        End Using
    End Sub

    <Fact>
    Public Sub AutoPulseIsSetAndReadBack()
        Using f = Open("tabMeasSettings_1")
            Pick(f, 1)
            SetGet(f, "cboSetAutoPulseEnabled", 1, "btnSetAutoPulseEnabled", "btnGetAutoPulseEnabled")
            ' Here both the set and the get label show the state name rather than a result.
            Assert.Equal({"ST_ON", "ST_ON"}, {Txt(f, "lblSetAutoPulseEnabled"), Txt(f, "lblGetAutoPulseEnabled")})
        End Using
    End Sub

    <Fact>
    Public Sub PulseCriteriaIsSetAndReadBack()
        Using f = Open("tabMeasSettings_1")
            Try
                Pick(f, 1)
                ' The get label prefixes the value read back with the result: "Success: 12.5".
                SetGet(f, "udLB_SetPulseCriteria", 12.5, "btnLB_SetPulseCriteria", "btnLB_GetPulseCriteria")
                Assert.Equal({"Success", "Success: 12.5"}, {Txt(f, "lblLB_SetPulseCriteria"), Txt(f, "lblLB_GetPulseCriteria")})
            Finally
                ' Sets the criteria to 10 on address 7 even when an assertion failed.
                LB_SetPulseCriteria(ADDR, 10)
            End Try
        End Using
    End Sub

    ' With duty-cycle mode on, CW reads the pulse power worked out from the average: +3.0103 dB at 50 %.
    <Fact>
    Public Sub DutyCycleModeAndPercentChangeTheCWReading()
        Using f = Open("tabMeasSettings_1")
            Try
                ' Init uses row 1, so the CW reading before any setting is -6.4343 dBm.
                Init(f, 1)
                Tab(f, "tabMeasSettings_1")
                ' The percent is sent before the mode is enabled, so the first duty-cycle reading
                ' already uses 50 %.
                SetGet(f, "udSetDutyCyclePerCent", 50, "btnSetDutyCyclePerCent", "btnGetDutyCyclePerCent")
                SetGet(f, "cboSetDutyCycleEnabled", 1, "btnSetDutyCycleEnabled", "btnGetDutyCycleEnabled")
                Assert.Equal({"Success", "Success: 50.0", "ST_ON", "ST_ON"}, {Txt(f, "lblSetDutyCyclePerCent"),
                             Txt(f, "lblGetDutyCyclePerCent"), Txt(f, "lblSetDutyCycleEnabled"), Txt(f, "lblGetDutyCycleEnabled")})
                ' -6.4343 + 3.0103 = -3.4240, shown by the label as -3.424.
                Assert.Equal("-3.424", CW(f))
            Finally
                ' Only the mode is turned off; the 50 % stays stored.
                LB_SetDutyCycleEnabled(ADDR, FEATURE_STATE.ST_OFF)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub OffsetIsAddedToTheReadingWhenEnabled()
        Using f = Open("tabMeasSettings_1")
            Try
                Init(f, 1)
                Tab(f, "tabMeasSettings_1")
                ' The offset reads back with one decimal, "Success: 3.0".
                SetGet(f, "udLB_SetOffset", 3, "btnLB_SetOffset", "btnLB_GetOffset")
                SetGet(f, "cboLB_SetOffsetEnabled", 1, "btnLB_SetOffsetEnabled", "btnLB_GetOffsetEnabled")
                Assert.Equal({"Success", "Success: 3.0", "ST_ON", "ST_ON"}, {Txt(f, "lblLB_SetOffset"),
                             Txt(f, "lblLB_GetOffset"), Txt(f, "lblLB_SetOffsetEnabled"), Txt(f, "lblLB_GetOffsetEnabled")})
                ' The 3 dB offset raises the CW reading from -6.4343 to -3.4343.
                Assert.Equal("-3.4343", CW(f))
            Finally
                ' Turns the offset off; the stored 3 dB stays.
                LB_SetOffsetEnabled(ADDR, FEATURE_STATE.ST_OFF)
            End Try
        End Using
    End Sub

    ' In DBREL units the CW reading is relative to the CW reference.
    <Fact>
    Public Sub CWReferenceIsSetReadBackAndUsedForRelativeReadings()
        Using f = Open("tabMeasSettings_1")
            Try
                Init(f, 1)
                Tab(f, "tabMeasSettings_1")
                SetGet(f, "udLB_SetCWReference", -5, "btnLB_SetCWReference", "btnLB_GetCWReference")
                Assert.Equal({"Success", "Success: -5.0"}, {Txt(f, "lblLB_SetCWReference"), Txt(f, "lblLB_GetCWReference")})
                Tab(f, "tabInitCW")
                ' Combo index 8 is DBREL; the reading changes only after the set button sends the
                ' units.
                Put(f, "cboLB_SetMeasurementPowerUnits", 8)
                Click(f, "btnLB_SetMeasurementPowerUnits")
                ' -6.4343 - (-5) = -1.4343 dB relative to the reference.
                Assert.Equal("-1.4343", CW(f))
            Finally
                ' Puts the units back to DBM even when an assertion failed.
                LB_SetMeasurementPowerUnits(ADDR, PWR_UNITS.DBM)
            End Try
        End Using
    End Sub

    ' The dialog is filled in and confirmed; opened again it shows the stored references and is
    ' cancelled; the pulse reading in DBREL is relative to them.
    <Fact>
    Public Sub PulseReferenceThroughItsDialog()
        Using f = Open("tabMeasSettings_1")
            Try
                Init(f, 1)
                Tab(f, "tabMeasSettings_1")
                ' The Ui timer runs OnDialog on the modal reference dialog instead of setting its
                ' DialogResult, so the fields are filled while the click is still blocked in the
                ' dialog.
                OnDialog = Sub(d)
                               Put(d, "udPlsRef", -1)
                               Put(d, "udPkRef", -2)
                               Put(d, "udAvgRef", -3)
                               Click(d, "btnOK")
                           End Sub
                Click(f, "btnLB_SetPulseReference")
                Assert.Equal("Success", Txt(f, "lblLB_SetPulseReference"))
                ' Filled by the second handler, which runs before Click returns because the dialog
                ' is modal.
                Dim shown As String() = Nothing
                OnDialog = Sub(d)
                               shown = {Txt(d, "udPlsRef"), Txt(d, "udPkRef"), Txt(d, "udAvgRef"), Txt(d, "udDCRef")}
                               Click(d, "btnCancel")
                           End Sub
                ' Cancelling leaves the references as the first dialog stored them.
                Click(f, "btnLB_SetPulseReference")
                Assert.Equal("Cancelled", Txt(f, "lblLB_SetPulseReference"))
                ' The DC reference was never set and reads back 0.00.
                Assert.Equal({"-1.00", "-2.00", "-3.00", "0.00"}, shown)
                ' Both dialogs were recorded under the same caption, and no other modal box
                ' opened.
                Assert.Equal({"Pulse Reference", "Pulse Reference"}, Seen)
                Tab(f, "tabInitCW")
                Put(f, "cboLB_SetMeasurementPowerUnits", 8)
                Click(f, "btnLB_SetMeasurementPowerUnits")
                Click(f, "btnLB_MeasurePulse")
                ' Each value is its DBM reading less its reference: -0.380 - (-1) = 0.620, 0.015 -
                ' (-2) = 2.015, -6.434 - (-3) = -3.434; DC is unchanged and CrF is Pk less Avg,
                ' 2.015 - (-3.434) = 5.449.
                Assert.Equal("Pls: 0.620  Pk: 2.015  Avg: -3.434  DC: 24.790  CrF: 5.449", Txt(f, "lblLB_MeasurePulse"))
            Finally
                LB_SetMeasurementPowerUnits(ADDR, PWR_UNITS.DBM)
            End Try
        End Using
    End Sub

    ' Points of 1 dB at 1 GHz and 3 dB at 3 GHz are added after the stored 0 dB at 1 MHz and
    ' 18 GHz; enabled, the reading at 2.4 GHz, between the added points, gains 2.4 dB.
    <Fact>
    Public Sub ResponseThroughItsDialogAndResponseEnabled()
        Using f = Open("tabMeasSettings_1")
            Try
                Init(f, 1)
                ' The frequency fixes where the response is applied: 2.4 GHz lies between the
                ' added 1 GHz and 3 GHz points.
                Put(f, "txtLB_SetFrequency", "2400000000")
                Click(f, "btnLB_SetFrequency")
                Tab(f, "tabMeasSettings_1")
                Dim shown As New List(Of String)
                OnDialog = Sub(d)
                               ' C returns a Control, so the grid is typed explicitly to reach its
                               ' Rows.
                               Dim g As DataGridView = C(d, "dgvResponse")
                               g.Rows.Add(1000000000.0, 1.0)
                               g.Rows.Add(3000000000.0, 3.0)
                               Click(d, "btnOK")
                           End Sub
                Click(f, "btnLB_SetResponse")
                Assert.Equal("Success", Txt(f, "lblLB_SetResponse"))
                OnDialog = Sub(d)
                               For Each r As DataGridViewRow In CType(C(d, "dgvResponse"), DataGridView).Rows
                                   ' The grid's blank new-row line is skipped; each point is
                                   ' written as frequency:dB.
                                   If Not r.IsNewRow Then shown.Add(r.Cells(0).Value & ":" & r.Cells(1).Value)
                               Next
                               Click(d, "btnCancel")
                           End Sub
                Click(f, "btnLB_SetResponse")
                Assert.Equal("Cancelled", Txt(f, "lblLB_SetResponse"))
                ' The stored points come first, then the added ones in the order entered, not
                ' sorted by frequency.
                Assert.Equal({"1000000:0", "18000000000:0", "1000000000:1", "3000000000:3"}, shown)
                ' With every row deleted nothing is sent: a failure, and the stored points stay.
                OnDialog = Sub(d)
                               CType(C(d, "dgvResponse"), DataGridView).Rows.Clear()
                               Click(d, "btnOK")
                           End Sub
                Click(f, "btnLB_SetResponse")
                ' After the failure the points stored by the first dialog are the ones used below.
                Assert.Equal("Failure", Txt(f, "lblLB_SetResponse"))
                SetGet(f, "cboLB_SetResponseEnabled", 1, "btnLB_SetResponseEnabled", "btnLB_GetResponseEnabled")
                Assert.Equal({"ST_ON", "ST_ON"}, {Txt(f, "lblLB_SetResponseEnabled"), Txt(f, "lblLB_GetResponseEnabled")})
                ' Between 1 dB at 1 GHz and 3 dB at 3 GHz, 2.4 GHz gets 1 + 2 × (2.4 - 1) / (3 -
                ' 1) = 2.4 dB; -6.4343 + 2.4 = -4.0343.
                Assert.Equal("-4.0343", CW(f))
            Finally
                ' Turns response correction off on address 7; the added points stay stored.
                LB_SetResponseEnabled(ADDR, FEATURE_STATE.ST_OFF)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LimitStyleSingleAndDoubleSidedLimitsAreSetAndReadBack()
        Using f = Open("tabLimits")
            Pick(f, 1)
            ' State index 2 is DOUBLE_SIDED; the set label shows the state sent, the get labels
            ' the state and result read back.
            SetGet(f, "cboLB_SetLimitEnabled_State", 2, "btnLB_SetLimitEnabled", "btnLB_GetLimitEnabled")
            Assert.Equal({"DOUBLE_SIDED", "DOUBLE_SIDED", "Success"}, {Txt(f, "lblLB_SetLimitEnabled_Rslt"),
                         Txt(f, "lblLB_GetLimitEnabled_State"), Txt(f, "lblLB_GetLimitEnabled_Rslt")})
            ' Rule index 3 reads back as PASS_GTE; it is chosen before SetGet so the set button
            ' sends it with the limit.
            Put(f, "cboSetSingleSidedLimit_Rule", 3)
            SetGet(f, "udSetSingleSidedLimit", -20.5, "btnSetSingleSidedLimit", "btnLB_GetSingleSidedLimit")
            Assert.Equal({"Success", "Limit = -20.5 DBM Rule = PASS_GTE"}, {Txt(f, "lblSetSingleSidedLimit"), Txt(f, "lblGetSingleSidedLimit")})
            ' The rule and lower limit are set first because SetGet sets only the upper limit
            ' before clicking.
            Put(f, "cboLB_SetDoubleSidedLimit_Rule", 3)
            Put(f, "udLB_SetDoubleSidedLimit_Lower", -12.25)
            SetGet(f, "udLB_SetDoubleSidedLimit_Upper", -3.5, "btnSetDoubleSidedLimit", "btnGetDoubleSidedLimit")
            ' The get label spans two lines, joined by vbCrLf.
            Assert.Equal({"Success", "LL = -12.25   UL = -3.5" & vbCrLf & "   Units = DBM   Rule = PASS_OUTSIDE_INC", "Success"},
                         {Txt(f, "lblLB_SetDoubleSidedLimit"), Txt(f, "lblGetDoubleSidedLimit"), Txt(f, "lblGetDoubleSidedLimit_Rslt")})
            ' A lower limit that is not below the upper one is refused with a message; nothing is sent.
            SetGet(f, "udLB_SetDoubleSidedLimit_Lower", -3.5, "btnSetDoubleSidedLimit", "btnGetDoubleSidedLimit")
            ' Seen holds only the refusal's caption, since none of the earlier sets opened a modal
            ' box.
            Assert.Equal({"Double Sided Limit"}, Seen)
            ' The get button still reads the earlier lower limit, -12.25, so the refused values
            ' were not sent.
            Assert.StartsWith("LL = -12.25 ", Txt(f, "lblGetDoubleSidedLimit"))
        End Using
    End Sub

    <Fact>
    Public Sub TTLTriggerInEnabledInvertedAndTimeOut()
        Using f = Open("tabTriggering")
            Pick(f, 1)
            ' Enabled and inverted both use combo index 1 for the on state.
            SetGet(f, "cboSetTTLTriggerInEnabled", 1, "btnSetTTLTriggerInEnabled", "btnGetTTLTriggerInEnabled")
            SetGet(f, "cboSetTTLTriggerInInverted", 1, "btnSetTTLTriggerInInverted", "btnGetTTLTriggerInInverted")
            ' The timeout reads back as a whole number, "Success: 2500".
            SetGet(f, "udSetTTLTriggerInTimeOut", 2500, "btnSetTTLTriggerInTimeOut", "btnGetTTLTriggerInTimeOut")
            Assert.Equal({"Success", "ST_ON", "Success", "ST_ON", "Success", "Success: 2500"},
                         {Txt(f, "lblSetTTLTriggerInEnabled"), Txt(f, "lblGetTTLTriggerInEnabled"), Txt(f, "lblSetTTLTriggerInInverted"),
                          Txt(f, "lblGetTTLTriggerInInverted"), Txt(f, "lblSetTTLTriggerInTimeOut"), Txt(f, "lblGetTTLTriggerInTimeOut")})
        End Using
    End Sub

    <Fact>
    Public Sub TTLTriggerOutEnabledAndInverted()
        Using f = Open("tabTriggering")
            Pick(f, 1)
            SetGet(f, "cboSetTTLTriggerOutEnabled", 1, "btnSetTTLTriggerOutEnabled", "btnGetTTLTriggerOutEnabled")
            SetGet(f, "cboSetTTLTriggerOutInverted", 1, "btnSetTTLTriggerOutInverted", "btnGetTTLTriggerOutInverted")
            ' For trigger out, the set labels show the state sent rather than a result.
            Assert.Equal({"ST_ON", "ST_ON", "ST_ON", "ST_ON"}, {Txt(f, "lblSetTTLTriggerOutEnabled"), Txt(f, "lblGetTTLTriggerOutEnabled"),
                         Txt(f, "lblSetTTLTriggerOutInverted"), Txt(f, "lblGetTTLTriggerOutInverted")})
        End Using
    End Sub

    <Fact>
    Public Sub RecorderOutSetupAndEnabled()
        Using f = Open("tabRecorderOut")
            Pick(f, 1)
            ' The 0 V value is set first; SetGet then sets the 1 V value and clicks, so both are
            ' sent together.
            Put(f, "udSetRecorderOutSetup_Zero", -40.5)
            SetGet(f, "udSetRecorderOutSetup_One", 10, "btnSetRecorderOutSetup", "btnGetRecorderOutSetup")
            SetGet(f, "cboSetRecorderOutEnabled", 1, "btnSetRecorderOutEnabled", "btnGetRecorderOutEnabled")
            ' The setup reads back in one label, with both values and the units.
            Assert.Equal({"Success", "0V = -40.5  1V = 10.0 Units = DBM", "ST_ON", "ST_ON"}, {Txt(f, "lblSetRecorderOutSetup"),
                         Txt(f, "lblGetRecorderOutSetup"), Txt(f, "lblSetRecorderOutEnabled"), Txt(f, "lblGetRecorderOutEnabled")})
        End Using
    End Sub

End Class
