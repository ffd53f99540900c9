' Wires each button of a sensor test form to a matching LB_ library call and shows that call's
' result in the label beside the button. The selection fields currIdx, currAddr and currSN are
' shared by all handlers. They are filled by a sensor-list refresh, by a click on the list, or by
' the index, address and serial controls. Most handlers check the selection with
' SelectionIsValidWithMessage before calling the library, and most treat a return greater than
' zero as success. A refresh must come first, because it fills sensDesc, which the list click maps
' rows back to, and it resets the selection. The CW and pulse measurements run either from a
' button or on each tick of a timer that a check box switches on.
Imports System.Text

Partial Public Class RgrTest_Tabbed
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serial number of the current selection. It is kept in step with txtSerNo by its TextChanged
    ''' handler and reset by the list refresh and by Clear.
    ''' </summary>
    Private currSN As String = New String(Chr(0), 8)
    Private tr() As Double = {}

    ''' <summary>
    ''' Shows the raw return of LB_SensorCnt with no success check, so a zero or negative return is
    ''' displayed as that number.
    ''' </summary>
    Private Sub btnLB_SensorCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_SensorCount.Click
        lblLB_SensorCount.Text = LB_SensorCnt.ToString
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This also fires when other handlers assign txtSerNo.Text, so those values pass through the
    ''' Trim too.
    ''' </summary>
    Private Sub txtSerNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerNo.TextChanged
        currSN = txtSerNo.Text.Trim
    End Sub

    ''' <summary>
    ''' This also runs when handlers assign udIndex.Value, which keeps currIdx equal to what the
    ''' control shows.
    ''' </summary>
    Private Sub udIndex_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udIndex.ValueChanged
        currIdx = CInt(udIndex.Value)
    End Sub

    ''' <summary>
    ''' As with the index, assignments made in code to udAddress.Value also reach currAddr through
    ''' this handler.
    ''' </summary>
    Private Sub udAddress_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udAddress.ValueChanged
        currAddr = CInt(udAddress.Value)
    End Sub

    ''' <summary>
    ''' A selection is valid only if it has a nonzero index, a non-empty serial, an address other
    ''' than -1 and a highlighted list row. A refresh writes exactly these rejected values (0, "",
    ''' -1 and no row), so nothing passes until a sensor is picked again. Clear sets the index to
    ''' -1, which the index test accepts, but its -1 address and empty serial still fail.
    ''' </summary>
    Private Function SelectionIsValid() As Boolean
        If (currIdx = 0) Then
            Return False
        ElseIf (currSN = "") Then
            Return False
        ElseIf (currAddr = -1) Then
            Return False
        ElseIf (lstLB_SensorList.SelectedIndex = -1) Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' The message and its fixed title are the same for every caller, including the post-write
    ''' prompts in the set-address handlers.
    ''' </summary>
    Private Sub SelectionErrorMessage()
        MessageBox.Show("A sensor must be selected. You may also need to refresh sensor list", "LB_GetAddress_Idx", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
    ''' <summary>
    ''' The result is assigned through the function name, so the message, when needed, is shown
    ''' before the Boolean is returned to the caller.
    ''' </summary>
    Private Function SelectionIsValidWithMessage() As Boolean
        SelectionIsValidWithMessage = SelectionIsValid()
        If (Not SelectionIsValidWithMessage) Then
            SelectionErrorMessage()
        End If
    End Function

    '   ' LB_SensorList ********************************************************************************************************************
    Private Sub btnLB_SensorList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_SensorList.Click
        Dim i As Integer
        ' The count is read once and used both to size the array and as the capacity passed to the
        ' list call.
        Dim sensCnt As Integer = LB_SensorCnt()
        Dim nRead As Integer = 0
        ' The list is emptied before the count test. When the count is zero or less, the list
        ' stays empty but the selection fields keep their old values, because the reset block
        ' below is skipped.
        lstLB_SensorList.Items.Clear()

        If (sensCnt > 0) Then
            ' ReDim without Preserve discards descriptors from any earlier refresh, so sensDesc
            ' always matches this refresh's count.
            ReDim sensDesc(sensCnt - 1)
            ' sensCnt is arbitrary personal preference, trying to return everything, otherwise, I need another call to LB_SensorCount
            nRead = LB_SensorList(sensDesc(0), sensCnt)
            If (LB_SensorList(sensDesc(0), sensCnt) >= 1) Then
                For i = sensDesc.GetLowerBound(0) To sensDesc.GetUpperBound(0)
                    ' Row order follows sensDesc order, which the list click relies on to turn
                    ' SelectedIndex back into a descriptor. Index and address are right-aligned in
                    ' three-character fields, each followed by five spaces and then the serial.
                    ' For example, index 1 and address 5 give "  1", five spaces, "  5", five
                    ' spaces, then the serial.
                    lstLB_SensorList.Items.Add(String.Format("{0,3:d}     {1,3:d}     ", sensDesc(i).DeviceIndex, sensDesc(i).DeviceAddress) & sensDesc(i).SN)
                Next
            End If
            ' The old selection is cleared so it can't point at a descriptor from before the
            ' refresh. Each control assignment below also fires that control's change handler,
            ' which writes the same value back into its field. udIndex must allow 0 and udAddress
            ' must allow -1, or NumericUpDown throws ArgumentOutOfRangeException.
            lstLB_SensorList.SelectedIndex = -1
            currIdx = 0
            udIndex.Value = currIdx
            currAddr = -1
            udAddress.Value = currAddr
            currSN = ""
            txtSerNo.Text = currSN
        End If
        ' The change-address button is enabled after every refresh, whether or not any sensor was
        ' found.
        btnLB_ChangeAddress.Enabled = True
    End Sub
    ''' <summary>
    ''' With auto-fill on, the clicked descriptor is copied into the selection fields and their
    ''' controls. The model number and each option are then read in a chain where every step runs
    ''' only if the previous one returned above zero. The first failure shows a message box and ends
    ''' the chain, leaving only the options read so far in lstOptions. With auto-fill off, only the
    ''' fields change and the controls keep showing older values.
    ''' </summary>
    Private Sub lstLB_SensorList_Click(sender As Object, e As EventArgs) Handles lstLB_SensorList.Click
        Dim iRet As Integer
        Dim selIdx As Integer
        If (chkAutoFill.Checked) Then
            If (Not IsNothing(sensDesc)) Then
                ' The row count must equal the descriptor count so that SelectedIndex can index
                ' sensDesc directly. If they differ, the click does nothing.
                If (sensDesc.Length = lstLB_SensorList.Items.Count) Then
                    selIdx = lstLB_SensorList.SelectedIndex
                    If (selIdx >= 0) Then
                        ' The options list is cleared before the chain starts, so a failed chain
                        ' can't leave the previous sensor's options on screen.
                        lstOptions.Items.Clear()
                        If (Math.Abs(sensDesc(selIdx).DeviceIndex) >= 0) Then
                            currIdx = sensDesc(selIdx).DeviceIndex
                            udIndex.Value = currIdx
                            currAddr = sensDesc(selIdx).DeviceAddress
                            udAddress.Value = currAddr
                            currSN = sensDesc(selIdx).SN
                            txtSerNo.Text = currSN
                            ' Check options
                            iRet = LB_GetModelNumber_Addr(currAddr, currMN)
                            If (iRet <= 0) Then
                                MessageBox.Show("Unable to retrieve model number")
                            Else
                                ' currMN is shown only after a successful read, so the label keeps
                                ' its old text when this call fails.
                                lblCurrMN.Text = currMN.ToString
                                iRet = LB_GetFilterOpt(currSN, currFilterOpt)
                                If (iRet <= 0) Then
                                    MessageBox.Show("Unable to retrieve filter option value")
                                Else
                                    ' IIf evaluates both message constants and returns Object, and
                                    ' the & operator turns the chosen one into text.
                                    lstOptions.Items.Add("Filter Option: " & IIf(currFilterOpt = FEATURE_STATE.ST_ON, MSG_OPT_ON, MSG_OPT_OFF))
                                    iRet = LB_GetTriggerOpt(currSN, currTriggerOpt)
                                    If (iRet <= 0) Then
                                        MessageBox.Show("Unable to retrieve trigger option value")
                                    Else
                                        lstOptions.Items.Add("Trigger Option: " & IIf(currTriggerOpt = FEATURE_STATE.ST_ON, MSG_OPT_ON, MSG_OPT_OFF))
                                        iRet = LB_GetRecorderOutOption(currSN, currRecorderOutOpt)
                                        If (iRet <= 0) Then
                                            MessageBox.Show("Unable to retrieve recorder out option value")
                                        Else
                                            lstOptions.Items.Add("Recorder Option: " & IIf(currRecorderOutOpt = FEATURE_STATE.ST_ON, MSG_OPT_ON, MSG_OPT_OFF))
                                            iRet = LB_GetCalAndWtyOption(currSN, currCalAndWtyOpt)
                                            If (iRet <= 0) Then
                                                MessageBox.Show("Unable to retrieve calibration and warranty option value")
                                            Else
                                                lstOptions.Items.Add("Cal & Warranty Option: " & IIf(currCalAndWtyOpt = FEATURE_STATE.ST_ON, MSG_OPT_ON, MSG_OPT_OFF))
                                                ' The expiration date's year, month and day arrive
                                                ' as separate parts of currCalExpDate and are joined
                                                ' for display on the next step.
                                                iRet = LB_GetCalOptExpDate(currSN, currCalExpDate.YEAR, currCalExpDate.MONTH, currCalExpDate.DAY)
                                                If (iRet <= 0) Then
                                                    MessageBox.Show("Unable to retrieve cal option expiration date")
                                                Else
                                                    ' The date is shown month/day/year with no zero
                                                    ' padding. For example, month 3 and day 7 give
                                                    ' "3/7/" followed by the year exactly as returned.
                                                    lstOptions.Items.Add("Cal Option Exp Date: " & currCalExpDate.MONTH.ToString & "/" & currCalExpDate.DAY.ToString & "/" & currCalExpDate.YEAR.ToString)
                                                    iRet = LB_GetWtyOptExpDate(currSN, currWtyExpDate.YEAR, currWtyExpDate.MONTH, currWtyExpDate.DAY)
                                                    If (iRet <= 0) Then
                                                        MessageBox.Show("Unable to retrieve cal option expiration date")
                                                    Else
                                                        lstOptions.Items.Add("Warranty Option Exp Date: " & currWtyExpDate.MONTH.ToString & "/" & currWtyExpDate.DAY.ToString & "/" & currWtyExpDate.YEAR.ToString)
                                                        ' The due date read here is the same value that the
                                                        ' separate LB_GetCalDueDate button reads by serial.
                                                        iRet = LB_GetCalDueDate(currSN, currCalDueDate.YEAR, currCalDueDate.MONTH, currCalDueDate.DAY)
                                                        If (iRet <= 0) Then
                                                            MessageBox.Show("Unable to retrieve cal option expiration date")
                                                        Else
                                                            lstOptions.Items.Add("Cal Due Date: " & currCalDueDate.MONTH.ToString & "/" & currCalDueDate.DAY.ToString & "/" & currCalDueDate.YEAR.ToString)
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' Without auto-fill, the row is bounds-checked against sensDesc before it is used, and
            ' the serial is copied without the Trim applied by txtSerNo's handler.
            selIdx = lstLB_SensorList.SelectedIndex
            If (Not IsNothing(sensDesc)) AndAlso (selIdx >= 0) AndAlso (selIdx < sensDesc.Length) Then
                currIdx = sensDesc(selIdx).DeviceIndex
                currAddr = sensDesc(selIdx).DeviceAddress
                currSN = sensDesc(selIdx).SN
            End If
        End If
    End Sub
    '   ' Clear *****************************************************************************************************************************************
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' Clear resets the model label, the selection and the options list. The set-address and
        ' change-address handlers also run it through PerformClick.
        lblCurrMN.Text = "-"
        currSN = ""
        txtSerNo.Text = ""
        currAddr = -1
        ' udAddress and udIndex must have a Minimum of -1 or lower, or these assignments throw
        ' ArgumentOutOfRangeException. The assignments also re-fire the ValueChanged handlers,
        ' which copy -1 back into the fields.
        udAddress.Value = -1
        ' -1 differs from the 0 a refresh writes, so SelectionIsValid's index test alone would
        ' accept it; the address and serial tests still reject the cleared state.
        currIdx = -1
        udIndex.Value = -1
        lstOptions.Items.Clear()

    End Sub
    '   ' LB_GetAddress_Idx ***************************************************************************************************************
    Private Sub btnLB_GetAddress_Idx_Click(sender As Object, e As EventArgs) Handles btnLB_GetAddress_Idx.Click
        Dim iRet As Integer
        ' Every handler that uses the selection stops here, and the helper has already shown the
        ' message.
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        If (Math.Abs(currIdx) <> 0) Then
            ' The address is looked up from the index alone, and currAddr is not consulted. A
            ' return above zero is shown as the address.
            iRet = LB_GetAddress_Idx(currIdx)
            If (iRet > 0) Then
                lblLB_GetAddress_Idx.Text = iRet.ToString
            Else
                lblLB_GetAddress_Idx.Text = MSG_ERROR
            End If
        Else
            SelectionErrorMessage()
            lblLB_GetAddress_Idx.Text = MSG_ERROR
        End If
    End Sub
    '   ' LB_GetAddress_SN ****************************************************************************************************************
    Private Sub btnLB_GetAddress_SN_Click(sender As Object, e As EventArgs) Handles btnLB_GetAddress_SN.Click
        Dim iRet As Integer
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        If (Math.Abs(currIdx) <> 0) Then
            ' The same lookup is made by serial number, and its result goes to the SN label.
            iRet = LB_GetAddress_SN(currSN)
            If (iRet > 0) Then
                lblLB_GetAddress_SN.Text = iRet.ToString
            Else
                lblLB_GetAddress_SN.Text = MSG_ERROR
            End If
        Else
            SelectionErrorMessage()
            lblLB_GetAddress_Idx.Text = MSG_ERROR
        End If
    End Sub
    '   ' LB_SetAddress_Idx **************************************************************************************************************
    Private Sub btnLB_SetAddress_Idx_Click(sender As Object, e As EventArgs) Handles btnLB_SetAddress_Idx.Click
        Dim iRet As Integer
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        If (Math.Abs(currIdx) <> 0) Then
            ' The new address comes from its own spin box and is implicitly converted from Decimal
            ' when passed.
            iRet = LB_SetAddress_Idx(currIdx, udLB_SetAddress_Idx_Address.Value)
            If (iRet > 0) Then
                lblLB_SetAddress_Idx.Text = MSG_SUCCESS
            Else
                lblLB_SetAddress_Idx.Text = MSG_ERROR
            End If
            ' The selection is cleared after every attempt, successful or not, so no stale index
            ' or address stays selected. PerformClick raises Click only when btnClear can be
            ' selected, meaning it is visible and enabled.
            btnClear.PerformClick()
            ' This asks the user to pick a sensor again, and the row is deselected so the list
            ' matches the cleared fields.
            SelectionErrorMessage()
            lstLB_SensorList.SelectedIndex = -1
        Else
            SelectionErrorMessage()
        End If
    End Sub
    '   ' LB_SetAddress_SN ***************************************************************************************************************
    Private Sub btnLB_SetAddress_SN_Click(sender As Object, e As EventArgs) Handles btnLB_SetAddress_SN.Click
        Dim iRet As Integer
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        If (Math.Abs(currIdx) <> 0) Then
            ' The write is addressed by serial, and the target address comes from the SN section's
            ' own spin box.
            iRet = LB_SetAddress_SN(currSN, udLB_SetAddress_SN_Addr.Value)
            If (iRet > 0) Then
                lblLB_SetAddress_SN.Text = MSG_SUCCESS
            Else
                lblLB_SetAddress_SN.Text = MSG_ERROR
            End If
            btnClear.PerformClick()
            SelectionErrorMessage()
            lstLB_SensorList.SelectedIndex = -1
        Else
            SelectionErrorMessage()
        End If
    End Sub
    '   ' LB_ChangeAddress **************************************************************************************************************
    Private Sub btnLB_ChangeAddress_Click(sender As Object, e As EventArgs) Handles btnLB_ChangeAddress.Click
        Dim iRet As Integer
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        If (Math.Abs(currIdx) <> 0) Then
            ' currAddr is the sensor's present address and the spin box gives the new one.
            ' Clearing afterwards drops the old address from the selection.
            iRet = LB_ChangeAddress(currAddr, udLB_ChangeAddress_NewAddress.Value)
            If (iRet > 0) Then
                lblLB_ChangeAddress.Text = MSG_SUCCESS
            Else
                lblLB_ChangeAddress.Text = MSG_ERROR
            End If
            btnClear.PerformClick()
            SelectionErrorMessage()
            lstLB_SensorList.SelectedIndex = -1
        Else
            SelectionErrorMessage()
        End If
    End Sub
    '   ' LB_GetIndex_Addr ***************************************************************************************************************
    Private Sub btnLB_GetIndex_Addr_Click(sender As Object, e As EventArgs) Handles btnLB_GetIndex_Addr.Click
        Dim iRet As Integer
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        ' The index is found from the address, and only the general validation guards this call.
        iRet = LB_GetIndex_Addr(currAddr)
        If (iRet > 0) Then
            lblLB_GetIndex_Addr.Text = iRet.ToString
        Else
            lblLB_GetIndex_Addr.Text = MSG_ERROR
        End If
    End Sub
    '   ' LB_GetIndex_SN *****************************************************************************************************************
    Private Sub btnLB_GetIndex_SN_Click(sender As Object, e As EventArgs) Handles btnLB_GetIndex_SN.Click
        Dim iRet As Integer
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        iRet = LB_GetIndex_SN(currSN)
        If (iRet > 0) Then
            lblLB_GetIndex_SN.Text = iRet.ToString
        Else
            lblLB_GetIndex_SN.Text = MSG_ERROR
        End If
    End Sub
    '   ' LB_AddressConflictExists *******************************************************************************************************
    Private Sub btnLB_AddressConflictExists_Click(sender As Object, e As EventArgs) Handles btnLB_AddressConflictExists.Click
        Dim iRet As Integer
        ' No selection is needed. Any return above zero is shown as true, and zero or below as
        ' false.
        iRet = LB_AddressConflictExists()
        If (iRet > 0) Then
            lblLB_AddressConflictExists.Text = MSG_TRUE
        Else
            lblLB_AddressConflictExists.Text = MSG_FALSE
        End If
    End Sub
    '   ' LB_WillAddressConflict *********************************************************************************************************
    Private Sub btnLB_WillAddressConflict_Click(sender As Object, e As EventArgs) Handles btnLB_WillAddressConflict.Click
        Dim iRet As Integer
        ' The candidate address comes from its own spin box rather than from the current
        ' selection.
        iRet = LB_WillAddressConflict(udLB_WillAddressConflict.Value)
        If (iRet > 0) Then
            lblLB_WillAddressConflict.Text = MSG_TRUE
        Else
            lblLB_WillAddressConflict.Text = MSG_FALSE
        End If
    End Sub
    '   ' LB_GetSerNo_Idx ****************************************************************************************************************
    Private Sub btnLB_GetSerNo_Idx_Click(sender As Object, e As EventArgs) Handles btnLB_GetSerNo_Idx.Click
        Dim iRet As Integer
        ' A 255-character buffer filled with Chr(0) receives the serial. Its length guarantees
        ' that Substring(0, 6) below cannot run past the end, and only those first six characters
        ' are shown.
        Dim SerNo As String = New String(Chr(0), 255)
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        iRet = LB_GetSerNo_Idx(currIdx, SerNo)
        If (iRet > 0) Then
            lblLB_GetSerNo_Idx.Text = "Success: " & SerNo.Substring(0, 6)
        Else
            lblLB_GetSerNo_Idx.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_GetSerNo_Addr ***************************************************************************************************************
    Private Sub btnLB_GetSerNo_Addr_Click(sender As Object, e As EventArgs) Handles btnLB_GetSerNo_Addr.Click
        Dim iRet As Integer
        ' This uses the same buffer scheme as the index variant, but the lookup is keyed by
        ' currAddr.
        Dim SerNo As String = New String(Chr(0), 255)
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        iRet = LB_GetSerNo_Addr(currAddr, SerNo)
        If (iRet > 0) Then
            lblLB_GetSerNo_Addr.Text = "Success: " & SerNo.Substring(0, 6)
        Else
            lblLB_GetSerNo_Addr.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_DriverVersion ***************************************************************************************************************
    Private Sub btnLB_DriverVersion_Click(sender As Object, e As EventArgs) Handles btnLB_DriverVersion.Click
        Dim iRet As Integer
        ' No selection is needed. A positive return is shown as the version number itself.
        iRet = LB_DriverVersion()
        If (iRet > 0) Then
            lblLB_DriverVersion.Text = iRet.ToString
        Else
            lblLB_DriverVersion.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_BlinkLED_Idx ***************************************************************************************************************
    Private Sub btnLB_BlinkLED_Idx_Click(sender As Object, e As EventArgs) Handles btnLB_BlinkLED_Idx.Click
        Dim iRet As Integer

        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        ' Refresh repaints the label at once. The library call runs on the UI thread and blocks,
        ' so without it the wait text would not appear before the call finishes.
        lblLB_BlinkLED_Idx.Text = MSG_PLEASE_WAIT
        lblLB_BlinkLED_Idx.Refresh()
        iRet = LB_BlinkLED_Idx(currIdx)

        If (iRet > 0) Then
            lblLB_BlinkLED_Idx.Text = MSG_SUCCESS
        Else
            lblLB_BlinkLED_Idx.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_BlinkLED_Addr *************************************************************************************************************
    Private Sub btnLB_BlinkLED_Addr_Click(sender As Object, e As EventArgs) Handles btnLB_BlinkLED_Addr.Click
        Dim iRet As Integer
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        lblLB_BlinkLED_Addr.Text = MSG_PLEASE_WAIT
        lblLB_BlinkLED_Addr.Refresh()
        ' The same wait-label pattern is used here, with the blink addressed by currAddr.
        iRet = LB_BlinkLED_Addr(currAddr)

        If (iRet > 0) Then
            lblLB_BlinkLED_Addr.Text = MSG_SUCCESS
        Else
            lblLB_BlinkLED_Addr.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_BlinkLED_SN *************************************************************************************************************
    Private Sub btnLB_BlinkLED_SN_Click(sender As Object, e As EventArgs) Handles btnLB_BlinkLED_SN.Click
        Dim iRet As Integer
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        lblLB_BlinkLED_SN.Text = MSG_PLEASE_WAIT
        lblLB_BlinkLED_SN.Refresh()
        ' The blink is addressed by serial, after the same repaint so the wait text shows during
        ' the blocking call.
        iRet = LB_BlinkLED_SN(currSN)

        If (iRet > 0) Then
            lblLB_BlinkLED_SN.Text = MSG_SUCCESS
        Else
            lblLB_BlinkLED_SN.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_GetFirmwareVersion ************************************************************************************************************
    Private Sub btnLB_GetFirmwareVersion_Click(sender As Object, e As EventArgs) Handles btnLB_GetFirmwareVersion.Click
        Dim iRet As Integer
        ' FW(20) declares 21 bytes (0 to 20), so FW.Length passes a capacity of 21.
        Dim FW(20) As Byte
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        iRet = LB_GetFirmwareVersion(currAddr, FW(0), FW.Length)
        If (iRet > 0) Then
            ' All 21 bytes are decoded as ASCII, including any trailing zero bytes, which become
            ' NUL characters in the label text.
            lblVersion.Text = Encoding.ASCII.GetString(FW)
        Else
            lblVersion.Text = MSG_FAILURE
            ' On failure the selection prompt is also shown, suggesting the sensor may need to be
            ' reselected or the list refreshed.
            SelectionErrorMessage()
        End If
    End Sub
    '   ' LB_GetCalDueDate ***************************************************************************************************************
    Private Sub btnLB_GetCalDueDate_Click(sender As Object, e As EventArgs) Handles btnLB_GetCalDueDate.Click
        Dim retVal As Integer
        ' These start at zero and are displayed only when the call returns above zero.
        Dim yr As Integer = 0
        Dim mon As Integer = 0
        Dim day As Integer = 0
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        retVal = LB_GetCalDueDate(currSN, yr, mon, day)
        If (retVal > 0) Then
            lblLB_GetCalDueDate.Text = mon.ToString & "/" & day.ToString & "/" & yr.ToString
        Else
            lblLB_GetCalDueDate.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_SetCalDueDate **************************************************************************************************************
    Private Sub btnLB_SetCalDueDate_Click(sender As Object, e As EventArgs) Handles btnLB_SetCalDueDate.Click
        Dim retVal As Integer
        ' Mod 100 keeps only the last two digits, dropping the century, so years exactly a century
        ' apart give the same value.
        Dim yr As Integer = dtLB_SetCalDueDate.Value.Year Mod 100 'This function expects yr in 2-digit form.
        Dim mon As Integer = dtLB_SetCalDueDate.Value.Month
        Dim day As Integer = dtLB_SetCalDueDate.Value.Day
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        retVal = LB_SetCalDueDate(currSN, yr, mon, day)
        If (retVal > 0) Then
            lblLB_SetCalDueDate.Text = MSG_SUCCESS
        Else
            lblLB_SetCalDueDate.Text = MSG_FAILURE
            ' A failure also shows the message that the sensor must first be initialized.
            MessageBox.Show("The sensor must be successfully initialized to SetCalDueDate", "Error in SetCalDueDate", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    '   ' LB_GetModelNumber_SN **********************************************************************************************************
    Private Sub btnLB_GetModelNumber_SN_Click(sender As Object, e As EventArgs) Handles btnLB_GetModelNumber_SN.Click
        Dim iRet As Integer
        ' mn is filled by the library call, and ToString shows the enum member name, or the number
        ' if no member matches.
        Dim mn As MODEL_NUMBER
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        iRet = LB_GetModelNumber_SN(currSN, mn)
        If (iRet > 0) Then
            lblLB_GetModelNumber_SN.Text = mn.ToString
        Else
            lblLB_GetModelNumber_SN.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_GetModelNumber_Idx **********************************************************************************************************
    Private Sub btnLB_GetModelNumber_Idx_Click(sender As Object, e As EventArgs) Handles btnLB_GetModelNumber_Idx.Click
        Dim iRet As Integer
        Dim mn As MODEL_NUMBER
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        iRet = LB_GetModelNumber_Idx(currIdx, mn)
        If (iRet > 0) Then
            lblLB_GetModelNumber_Idx.Text = mn.ToString
        Else
            lblLB_GetModelNumber_Idx.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_GetModelNumber_Addr **********************************************************************************************************
    Private Sub btnLB_GetModelNumber_Addr_Click(sender As Object, e As EventArgs) Handles btnLB_GetModelNumber_Addr.Click
        Dim iRet As Integer
        Dim mn As MODEL_NUMBER
        If (SelectionIsValidWithMessage() = False) Then
            Return
        End If
        iRet = LB_GetModelNumber_Addr(currAddr, mn)
        If (iRet > 0) Then
            lblLB_GetModelNumber_Addr.Text = mn.ToString
        Else
            lblLB_GetModelNumber_Addr.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_IsSensorConnected_SN **********************************************************************************************************
    Private Sub btnLB_IsSensorConnected_SN_Click(sender As Object, e As EventArgs) Handles btnLB_IsSensorConnected_SN.Click
        Dim iRet As Integer
        ' The serial comes from this section's own text box rather than currSN, padded with 100
        ' NUL characters, so no selection check is made.
        Dim SerNo As String = txtLB_IsSensorConnected_SN.Text & New String(Chr(0), 100)
        iRet = LB_IsSensorConnected_SN(SerNo)
        If (iRet > 0) Then
            lblLB_IsSensorConnected_SN.Text = MSG_YES
        Else
            lblLB_IsSensorConnected_SN.Text = MSG_NO
        End If
    End Sub
    '   ' LB_IsSensorConnected_Addr **********************************************************************************************************
    Private Sub btnLB_IsSensorConnected_Addr_Click(sender As Object, e As EventArgs) Handles btnLB_IsSensorConnected_Addr.Click
        Dim iRet As Integer
        ' The address is read straight from the spin box, so this check works without any list
        ' selection.
        Dim addr As Integer = udLB_IsSensorConnected_Addr.Value

        iRet = LB_IsSensorConnected_Addr(addr)
        If (iRet > 0) Then
            lblLB_IsSensorConnected_Addr.Text = MSG_YES
        Else
            lblLB_IsSensorConnected_Addr.Text = MSG_NO
        End If
    End Sub
    '   ' LB_InitializeSensor_Idx ***************************************************************************************************************
    Private Sub btnLB_InitializeSensor_Idx_Click(sender As Object, e As EventArgs) Handles btnLB_InitializeSensor_Idx.Click
        Dim iRet As Integer
        ' The initialize handlers do no selection check. They pass currIdx, currAddr or currSN as
        ' they stand, after the same repaint used by the blink handlers.
        lblLB_InitializeSensor_Idx.Text = MSG_PLEASE_WAIT
        lblLB_InitializeSensor_Idx.Refresh()
        iRet = LB_InitializeSensor_Idx(currIdx)

        If (iRet > 0) Then
            lblLB_InitializeSensor_Idx.Text = MSG_SUCCESS
        Else
            lblLB_InitializeSensor_Idx.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_InitializeSensor_Addr *********************************************************************************************************
    Private Sub btnLB_InitializeSensor_Addr_Click(sender As Object, e As EventArgs) Handles btnLB_InitializeSensor_Addr.Click
        Dim iRet As Integer

        lblLB_InitializeSensor_Addr.Text = MSG_PLEASE_WAIT
        lblLB_InitializeSensor_Addr.Refresh()
        ' This passes currAddr as it stands, even when it is the -1 left by Clear or a refresh.
        iRet = LB_InitializeSensor_Addr(currAddr)

        If (iRet > 0) Then
            lblLB_InitializeSensor_Addr.Text = MSG_SUCCESS
        Else
            lblLB_InitializeSensor_Addr.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_InitializeSensor_SN *************************************************************************************************************
    Private Sub btnLB_InitializeSensor_SN_Click(sender As Object, e As EventArgs) Handles btnLB_InitializeSensor_SN.Click
        Dim iRet As Integer
        lblLB_InitializeSensor_SN.Text = MSG_PLEASE_WAIT
        lblLB_InitializeSensor_SN.Refresh()
        ' The serial form passes currSN unvalidated, so an empty value set by Clear or a refresh
        ' is sent as is.
        iRet = LB_InitializeSensor_SN(currSN)

        If (iRet > 0) Then
            lblLB_InitializeSensor_SN.Text = MSG_SUCCESS
        Else
            lblLB_InitializeSensor_SN.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_SetFrequency *****************************************************************************************************************
    Private Sub btnLB_SetFrequency_Click(sender As Object, e As EventArgs) Handles btnLB_SetFrequency.Click
        Dim iRet As Integer
        Dim f As Double = 0
        ' IsNumeric screens out text that the implicit String-to-Double conversion on the next
        ' line would reject with an exception.
        If (IsNumeric(txtLB_SetFrequency.Text)) Then
            f = txtLB_SetFrequency.Text
            iRet = LB_SetFrequency(currAddr, f)
            If (iRet > 0) Then
                lblLB_SetFrequency.Text = MSG_SUCCESS
            Else
                lblLB_SetFrequency.Text = MSG_FAILURE
            End If
        Else
            lblLB_SetFrequency.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_GetFrequency **********************************************************************************************************************
    Private Sub btnLB_GetFrequency_Click(sender As Object, e As EventArgs) Handles btnLB_GetFrequency.Click
        Dim iRet As Integer
        Dim f As Double
        ' The frequency read into f is shown only on success; otherwise the box shows "-".
        iRet = LB_GetFrequency(currAddr, f)
        If (iRet > 0) Then
            txtLB_GetFrequency.Text = f.ToString
            lblLB_GetFrequency.Text = MSG_SUCCESS
        Else
            txtLB_GetFrequency.Text = "-"
            lblLB_GetFrequency.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_SetMeasurementPowerUnits **********************************************************************************************************
    Private Sub btnLB_SetMeasurementPowerUnits_Click(sender As Object, e As EventArgs) Handles btnLB_SetMeasurementPowerUnits.Click
        Dim iRet As Integer
        Dim pwrUnit As PWR_UNITS
        If (cboLB_SetMeasurementPowerUnits.SelectedIndex >= 0) Then
            ' The combo's item order must match the numeric values of PWR_UNITS, because the row
            ' number is cast directly to the enum.
            pwrUnit = cboLB_SetMeasurementPowerUnits.SelectedIndex
        Else
            lblLB_SetMeasurementPowerUnits.Text = MSG_ERROR
            Return
        End If
        iRet = LB_SetMeasurementPowerUnits(currAddr, pwrUnit)
        If (iRet > 0) Then
            lblLB_SetMeasurementPowerUnits.Text = MSG_SUCCESS
        Else
            lblLB_SetMeasurementPowerUnits.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_GetMeasurementPowerUnits **********************************************************************************************************
    Private Sub btnLB_GetMeasurementPowerUnits_Click(sender As Object, e As EventArgs) Handles btnLB_GetMeasurementPowerUnits.Click
        Dim iRet As Integer
        Dim pwrUnit As PWR_UNITS
        iRet = LB_GetMeasurementPowerUnits(currAddr, pwrUnit)
        If (iRet > 0) Then
            ' ToString prints the enum member name, or the raw number for a value outside
            ' PWR_UNITS.
            lblLB_GetMeasurementPowerUnits.Text = pwrUnit.ToString
        Else
            lblLB_GetMeasurementPowerUnits.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_SetAverages **********************************************************************************************************************
    Private Sub btnLB_SetAverages_Click(sender As Object, e As EventArgs) Handles btnLB_SetAverages.Click
        Dim iRet As Integer
        Dim numAvg As Double = 0
        ' This follows the same IsNumeric screen as the frequency setter, and the text is
        ' converted implicitly to Double.
        If (IsNumeric(txtLB_SetAverages.Text)) Then
            numAvg = txtLB_SetAverages.Text
            iRet = LB_SetAverages(currAddr, numAvg)
            If (iRet > 0) Then
                lblLB_SetAverages.Text = MSG_SUCCESS
            Else
                lblLB_SetAverages.Text = MSG_FAILURE
            End If
        Else
            lblLB_SetAverages.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_GetAverages **********************************************************************************************************************
    Private Sub btnLB_GetAverages_Click(sender As Object, e As EventArgs) Handles btnLB_GetAverages.Click
        Dim iRet As Integer
        Dim numAvg As Double
        ' On failure the box shows "-" so a value from an earlier read is not left on screen.
        iRet = LB_GetAverages(currAddr, numAvg)
        If (iRet > 0) Then
            txtLB_GetAverages.Text = numAvg.ToString
            lblLB_GetAverages.Text = MSG_SUCCESS
        Else
            txtLB_GetAverages.Text = "-"
            lblLB_GetAverages.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_MeasureCW **********************************************************************************************************************
    Private Sub btnLB_MeasureCW_Click(sender As Object, e As EventArgs) Handles btnLB_MeasureCW.Click
        Make_CWMeas()
    End Sub
    '   ' LB_MeasurePulse **********************************************************************************************************************
    Private Sub btnLB_MeasurePulse_Click(sender As Object, e As EventArgs) Handles btnLB_MeasurePulse.Click
        Make_PulseMeas()
    End Sub
    Private Sub cbLB_MeasureCW_CheckedChanged(sender As Object, e As EventArgs) Handles cbLB_MeasureCW.CheckedChanged
        ' While the box is checked, every timer tick repeats the CW measurement on the UI thread,
        ' as the button does.
        tmrCW.Enabled = cbLB_MeasureCW.Checked
    End Sub
    Private Sub cbLB_MeasurePulse_CheckedChanged(sender As Object, e As EventArgs) Handles cbLB_MeasurePulse.CheckedChanged
        ' The pulse timer is switched the same way, so both measurements can repeat at once.
        tmrPulse.Enabled = cbLB_MeasurePulse.Checked
    End Sub

    Private Sub tmrCW_Tick(sender As Object, e As EventArgs) Handles tmrCW.Tick
        Make_CWMeas()
    End Sub
    Private Sub tmrPulse_Tick(sender As Object, e As EventArgs) Handles tmrPulse.Tick
        Make_PulseMeas()
    End Sub
    ''' <summary>
    ''' The shared body of the CW button and the CW timer. ckCWPF chooses the pass/fail variant,
    ''' whose result is appended after a colon.
    ''' </summary>
    Private Sub Make_CWMeas()
        Dim retVal As Integer
        Dim MeasVal As Double
        Dim pfVal As PASS_FAIL_RESULT
        If (ckCWPF.Checked) Then
            retVal = LB_MeasureCW_PF(currAddr, MeasVal, pfVal)
            If (retVal > 0) Then
                lblLB_MeasureCW.Text = MeasVal.ToString(DFLT_1_NUM_FMT) & ": " & pfVal.ToString
            Else
                lblLB_MeasureCW.Text = MSG_FAILURE
            End If
        Else
            retVal = LB_MeasureCW(currAddr, MeasVal)
            If (retVal > 0) Then
                lblLB_MeasureCW.Text = MeasVal.ToString(DFLT_1_NUM_FMT)
            Else
                lblLB_MeasureCW.Text = MSG_FAILURE
            End If
        End If
    End Sub
    Private Sub Make_PulseMeas()
        Dim retVal As Integer
        Dim MeasPls As Double
        Dim MeasPk As Double
        Dim MeasAvg As Double
        Dim MeasDC As Double
        Dim MeasCrF As Double
        Dim pfVal As PASS_FAIL_RESULT
        If (ckPulsePF.Checked) Then
            retVal = LB_MeasurePulse_PF(currAddr, MeasPls, MeasPk, MeasAvg, MeasDC, pfVal)
            ' CrF is peak minus average. For example, peak 10.5 and average 7.25 give 3.25. It is
            ' computed before the return check but shown only on success.
            MeasCrF = MeasPk - MeasAvg
            If (retVal > 0) Then
                ' DC is scaled by 100 before formatting, so a returned 0.25 is displayed as 25 in
                ' DFLT_2_NUM_FMT.
                lblLB_MeasurePulse.Text = "Pls: " & MeasPls.ToString(DFLT_2_NUM_FMT) & "  Pk: " & MeasPk.ToString(DFLT_2_NUM_FMT) & "  Avg: " & MeasAvg.ToString(DFLT_2_NUM_FMT) & "  DC: " & (MeasDC * 100).ToString(DFLT_2_NUM_FMT) & "  CrF: " & MeasCrF.ToString(DFLT_2_NUM_FMT) & "  P/F: " & pfVal.ToString
            Else
                lblLB_MeasurePulse.Text = MSG_FAILURE
            End If
        Else
            retVal = LB_MeasurePulse(currAddr, MeasPls, MeasPk, MeasAvg, MeasDC)
            MeasCrF = MeasPk - MeasAvg
            If (retVal > 0) Then
                ' This is the same layout as the pass/fail branch, without the P/F field.
                lblLB_MeasurePulse.Text = "Pls: " & MeasPls.ToString(DFLT_2_NUM_FMT) & "  Pk: " & MeasPk.ToString(DFLT_2_NUM_FMT) & "  Avg: " & MeasAvg.ToString(DFLT_2_NUM_FMT) & "  DC: " & (MeasDC * 100).ToString(DFLT_2_NUM_FMT) & "  CrF: " & MeasCrF.ToString(DFLT_2_NUM_FMT)
            Else
                lblLB_MeasurePulse.Text = MSG_FAILURE
            End If
        End If
    End Sub
    '   ' LB_SetAntiAliasingEnabled *************************************************************************************************
    Private Sub btnLB_SetAntiAliasing_Click(sender As Object, e As EventArgs) Handles btnLB_SetAntiAliasing.Click
        Dim iRet As Integer
        Dim AA_state As FEATURE_STATE
        If (cboLB_SetAntiAliasing.SelectedIndex >= 0) Then
            ' The combo's row number is cast to FEATURE_STATE, so its item order must follow the
            ' enum's numeric values.
            AA_state = cboLB_SetAntiAliasing.SelectedIndex
        Else
            lblLB_SetAntiAliasing.Text = MSG_ERROR
            Return
        End If
        iRet = LB_SetAntiAliasingEnabled(currAddr, AA_state)
        If (iRet > 0) Then
            lblLB_SetAntiAliasing.Text = MSG_SUCCESS
        Else
            lblLB_SetAntiAliasing.Text = MSG_FAILURE
        End If
    End Sub
    '   ' LB_GetAntiAliasingEnabled ************************************************************************************************
    Private Sub btnLB_GetAntiAliasing_Click(sender As Object, e As EventArgs) Handles btnLB_GetAntiAliasing.Click
        Dim iRet As Integer
        Dim stt As FEATURE_STATE
        iRet = LB_GetAntiAliasingEnabled(currAddr, stt)
        If (iRet > 0) Then
            ' The enum name is shown, or the raw number if the returned value is not a defined
            ' FEATURE_STATE member.
            lblLB_GetAntiAliasing.Text = stt.ToString
        Else
            lblLB_GetAntiAliasing.Text = MSG_FAILURE
        End If
    End Sub

End Class
