''' <summary>The index/address tab: addresses, identity, LED, connection and cal due date.</summary>
Public Class AddressTests

    ''' <summary>
    ''' After the sensor in list entry 1 is picked, both lookups must give address 7: one goes by
    ''' index and one by serial.
    ''' </summary>
    <Fact>
    Public Sub GetAddressByIndexAndBySerial()
        Using f = Open("tabIndexAddress")
            Pick(f, 1)
            Click(f, "btnLB_GetAddress_Idx")
            Click(f, "btnLB_GetAddress_SN")
            ' Both labels are compared as one array, so a failure shows the two values together.
            Assert.Equal({"7", "7"}, {Txt(f, "lblLB_GetAddress_Idx"), Txt(f, "lblLB_GetAddress_SN")})
        End Using
    End Sub

    ' Moving sensor 2 onto sensor 1's address makes a conflict; moving it back by serial ends it.
    <Fact>
    Public Sub SetAddressByIndexAndBySerialWithTheConflictCheck()
        Using f = Open("tabIndexAddress")
            ' The Finally block puts sensor 2 back at address 7 even when an assert fails. The
            ' other tests rely on serial 654321 sitting at address 7.
            Try
                Pick(f, 1)
                ' Address 5 is already held by sensor 1, so the conflict check that follows must
                ' report True.
                Put(f, "udLB_SetAddress_Idx_Address", 5)
                Click(f, "btnLB_SetAddress_Idx")
                Assert.Equal("Success", Txt(f, "lblLB_SetAddress_Idx"))
                Click(f, "btnLB_AddressConflictExists")
                Assert.Equal("True", Txt(f, "lblLB_AddressConflictExists"))
                ' Picking again before the list is read means the row shows the new address 5.
                Pick(f, 1)
                ' Each list row gives index, address and serial in fixed-width columns; element 1
                ' is sensor 2.
                Assert.Equal("  2       5     654321", Items(f, "lstLB_SensorList")(1))
                ' Moving the sensor back to 7 by serial has to clear the conflict, so the check
                ' below must now report False.
                Put(f, "udLB_SetAddress_SN_Addr", 7)
                Click(f, "btnLB_SetAddress_SN")
                Assert.Equal("Success", Txt(f, "lblLB_SetAddress_SN"))
                Click(f, "btnLB_AddressConflictExists")
                Assert.Equal("False", Txt(f, "lblLB_AddressConflictExists"))
                ' Here the list is refreshed with its own button rather than by picking, and the
                ' row must show address 7 again.
                Click(f, "btnLB_SensorList")
                Assert.Equal("  2       7     654321", Items(f, "lstLB_SensorList")(1))
            Finally
                ' The driver call is made directly, so cleanup does not depend on the form's state
                ' after a failure.
                LB_SetAddress_Idx(2, 7)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ChangeAddressMovesTheSensorAndBack()
        Using f = Open("tabIndexAddress")
            Try
                Pick(f, 1)
                ' The sensor is moved to the unused address 9 and then returned to 7, and the list
                ' is checked after each move.
                Put(f, "udLB_ChangeAddress_NewAddress", 9)
                Click(f, "btnLB_ChangeAddress")
                Assert.Equal("Success", Txt(f, "lblLB_ChangeAddress"))
                Pick(f, 1)
                Assert.Equal("  2       9     654321", Items(f, "lstLB_SensorList")(1))
                Put(f, "udLB_ChangeAddress_NewAddress", 7)
                Click(f, "btnLB_ChangeAddress")
                Click(f, "btnLB_SensorList")
                Assert.Equal("  2       7     654321", Items(f, "lstLB_SensorList")(1))
            Finally
                LB_SetAddress_Idx(2, 7)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub WillAddressConflictOnlyForAnAddressInUse()
        Using f = Open("tabIndexAddress")
            ' Address 5 is taken, which gives True; address 6 is free, which gives False.
            Put(f, "udLB_WillAddressConflict", 5)
            Click(f, "btnLB_WillAddressConflict")
            Assert.Equal("True", Txt(f, "lblLB_WillAddressConflict"))
            Put(f, "udLB_WillAddressConflict", 6)
            Click(f, "btnLB_WillAddressConflict")
            Assert.Equal("False", Txt(f, "lblLB_WillAddressConflict"))
        End Using
    End Sub

    <Fact>
    Public Sub GetIndexByAddressAndBySerial()
        Using f = Open("tabIndexAddress")
            Pick(f, 1)
            ' Address 7 and serial 654321 must both resolve to index 2.
            Click(f, "btnLB_GetIndex_Addr")
            Click(f, "btnLB_GetIndex_SN")
            Assert.Equal({"2", "2"}, {Txt(f, "lblLB_GetIndex_Addr"), Txt(f, "lblLB_GetIndex_SN")})
        End Using
    End Sub

    <Fact>
    Public Sub SerialNumberByIndexAndByAddress()
        Using f = Open("tabIndexAddress")
            Pick(f, 1)
            Click(f, "btnLB_GetSerNo_Idx")
            Click(f, "btnLB_GetSerNo_Addr")
            ' The serial labels carry a "Success: " prefix ahead of the number.
            Assert.Equal({"Success: 654321", "Success: 654321"}, {Txt(f, "lblLB_GetSerNo_Idx"), Txt(f, "lblLB_GetSerNo_Addr")})
        End Using
    End Sub

    <Fact>
    Public Sub ModelNumberBySerialIndexAndAddress()
        Using f = Open("tabIndexAddress")
            Pick(f, 1)
            Click(f, "btnLB_GetModelNumber_SN")
            Click(f, "btnLB_GetModelNumber_Idx")
            Click(f, "btnLB_GetModelNumber_Addr")
            Assert.Equal({"LB479A", "LB479A", "LB479A"},
                         {Txt(f, "lblLB_GetModelNumber_SN"), Txt(f, "lblLB_GetModelNumber_Idx"), Txt(f, "lblLB_GetModelNumber_Addr")})
        End Using
    End Sub

    <Fact>
    Public Sub FirmwareAndDriverVersion()
        Using f = Open("tabIndexAddress")
            Pick(f, 1)
            Click(f, "btnLB_GetFirmwareVersion")
            Click(f, "btnLB_DriverVersion")
            ' Trailing null characters are trimmed so that only the version text is compared.
            Assert.Equal("1.00", Txt(f, "lblVersion").TrimEnd(ChrW(0)))
            Assert.Equal("1", Txt(f, "lblLB_DriverVersion"))
        End Using
    End Sub

    <Fact>
    Public Sub BlinkLedByIndexAddressAndSerial()
        Using f = Open("tabIndexAddress")
            Pick(f, 1)
            ' The button and label names are built from each suffix, so one loop covers all three
            ' ways of addressing the sensor.
            For Each by In {"Idx", "Addr", "SN"}
                Click(f, "btnLB_BlinkLED_" & by)
                Assert.Equal("Success", Txt(f, "lblLB_BlinkLED_" & by))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub IsSensorConnectedBySerialAndByAddress()
        Using f = Open("tabIndexAddress")
            Dim answers As New List(Of String)
            ' The results are collected in order and checked with one assert: the first serial and
            ' address 7 are connected, while the second serial and address 6 are not.
            For Each sn In {"654321", "654322"}
                Put(f, "txtLB_IsSensorConnected_SN", sn)
                Click(f, "btnLB_IsSensorConnected_SN")
                answers.Add(Txt(f, "lblLB_IsSensorConnected_SN"))
            Next
            For Each addr In {7, 6}
                Put(f, "udLB_IsSensorConnected_Addr", addr)
                Click(f, "btnLB_IsSensorConnected_Addr")
                answers.Add(Txt(f, "lblLB_IsSensorConnected_Addr"))
            Next
            Assert.Equal({"Yes", "No", "Yes", "No"}, answers)
        End Using
    End Sub

    <Fact>
    Public Sub CalDueDateIsSetAndReadBack()
        Using f = Open("tabIndexAddress")
            ' The form is initialised and the tab reselected before the date is set, so the set
            ' and get calls act on a ready sensor.
            Init(f, 0)
            Tab(f, "tabIndexAddress")
            Put(f, "dtLB_SetCalDueDate", New Date(2031, 3, 5))
            Click(f, "btnLB_SetCalDueDate")
            Click(f, "btnLB_GetCalDueDate")
            ' The read-back label is expected to show the date that was set in
            ' month/day/two-digit-year form.
            Assert.Equal({"Success", "3/5/31"}, {Txt(f, "lblLB_SetCalDueDate"), Txt(f, "lblLB_GetCalDueDate")})
        End Using
    End Sub

End Class
