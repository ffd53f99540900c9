' Button handlers on the tabbed test form that each read or write one setting of the selected
' sensor through the LB_ library calls, plus a burst measurement, device-ownership queries and
' sensor uninitialization. Every setting call passes the shared currAddr, while the index and
' serial-number calls use currIdx and currSN. A return code above zero counts as success and
' anything else as failure, and the outcome goes into the label next to the button. Setters take
' enum values straight from combo-box indices and numbers from up-down controls. The
' pulse-reference and response setters first read the current values, let a modal dialog edit
' them, and write them back only when the dialog returns OK.
Option Explicit On

Imports System

Partial Public Class RgrTest_Tabbed
    Inherits System.Windows.Forms.Form

#Region "Constants"

#End Region

#Region "Variables"

#End Region

    'Required by the Windows Form Designer

#Region "LB"

    ''' <summary>
    ''' Writes the auto-pulse feature state chosen in the combo box. The selected index is converted
    ''' straight to FEATURE_STATE, so the combo's item order must match the enum's numeric values:
    ''' the item at index 1 sends the member whose value is 1. With nothing selected (index -1) no
    ''' call is made and MSG_ERROR is shown.
    ''' </summary>
    Private Sub btnSetAutoPulseEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAutoPulseEnabled.Click
        Dim rc As Int32
        Dim setting As FEATURE_STATE

        If (cboSetAutoPulseEnabled.SelectedIndex >= 0) Then
            setting = cboSetAutoPulseEnabled.SelectedIndex
        Else
            Me.lblSetAutoPulseEnabled.Text = MSG_ERROR
            Exit Sub
        End If

        ' On success the label echoes the enum member's name rather than MSG_SUCCESS, so it
        ' confirms which state was written.
        rc = LB_SetAutoPulseEnabled(currAddr, setting)
        If rc > 0 Then
            lblSetAutoPulseEnabled.Text = setting.ToString
        Else
            lblSetAutoPulseEnabled.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Reads the auto-pulse state back. The call's output in setting is shown by name only when rc
    ''' is above zero; on failure only MSG_FAILURE appears and no value is displayed.
    ''' </summary>
    Private Sub btnGetAutoPulseEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetAutoPulseEnabled.Click
        Dim rc As Int32
        Dim setting As FEATURE_STATE

        rc = LB_GetAutoPulseEnabled(currAddr, setting)
        If rc > 0 Then
            lblGetAutoPulseEnabled.Text = setting.ToString
        Else
            lblGetAutoPulseEnabled.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnLB_SetPulseCriteria_Click(sender As Object, e As EventArgs) Handles btnLB_SetPulseCriteria.Click
        Dim rc As Int32
        Dim val As Double

        ' The up-down Value is a Decimal widened to Double. No range check is made here, so the
        ' control's Minimum and Maximum are the only bounds applied before the call.
        val = udLB_SetPulseCriteria.Value
        rc = LB_SetPulseCriteria(currAddr, val)
        If rc > 0 Then
            lblLB_SetPulseCriteria.Text = MSG_SUCCESS
        Else
            lblLB_SetPulseCriteria.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnLB_GetPulseCriteria_Click(sender As Object, e As EventArgs) Handles btnLB_GetPulseCriteria.Click
        Dim rc As Int32
        Dim val As Double

        rc = LB_GetPulseCriteria(currAddr, val)
        If rc > 0 Then
            ' Numeric getters prefix "Success: " to the value formatted with DFLT_1_NUM_FMT. The
            ' same pattern is used for duty cycle, offset and CW reference below.
            lblLB_GetPulseCriteria.Text = "Success: " & val.ToString(DFLT_1_NUM_FMT)
        Else
            lblLB_GetPulseCriteria.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the auto-pulse setter: the combo index maps directly to a FEATURE_STATE
    ''' value, and an empty selection stops before any library call.
    ''' </summary>
    Private Sub btnSetDutyCycleEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDutyCycleEnabled.Click
        Dim rc As Int32
        Dim setting As FEATURE_STATE

        If (cboSetDutyCycleEnabled.SelectedIndex >= 0) Then
            setting = cboSetDutyCycleEnabled.SelectedIndex
        Else
            Me.lblSetDutyCycleEnabled.Text = MSG_ERROR
            Exit Sub
        End If

        rc = LB_SetDutyCycleEnabled(currAddr, setting)
        If rc > 0 Then
            lblSetDutyCycleEnabled.Text = setting.ToString
        Else
            lblSetDutyCycleEnabled.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnGetDutyCycleEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetDutyCycleEnabled.Click
        Dim rc As Int32
        Dim setting As FEATURE_STATE

        rc = LB_GetDutyCycleEnabled(currAddr, setting)
        If rc > 0 Then
            lblGetDutyCycleEnabled.Text = setting.ToString
        Else
            lblGetDutyCycleEnabled.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnSetDutyCyclePerCent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDutyCyclePerCent.Click
        Dim rc As Int32
        Dim val As Double

        ' The percentage is taken from the up-down control as entered and sent without further
        ' conversion.
        val = udSetDutyCyclePerCent.Value
        rc = LB_SetDutyCyclePerCent(currAddr, val)
        If rc > 0 Then
            lblSetDutyCyclePerCent.Text = MSG_SUCCESS
        Else
            lblSetDutyCyclePerCent.Text = MSG_FAILURE
        End If
    End Sub
    Private Sub btnGetDutyCyclePerCent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetDutyCyclePerCent.Click
        Dim rc As Int32
        Dim val As Double

        rc = LB_GetDutyCyclePerCent(currAddr, val)
        If rc > 0 Then
            lblGetDutyCyclePerCent.Text = "Success: " & val.ToString(DFLT_1_NUM_FMT)
        Else
            lblGetDutyCyclePerCent.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Writes the offset feature state from the combo index. The offset value itself is written
    ''' separately by btnLB_SetOffset_Click, so the two settings can be changed independently.
    ''' </summary>
    Private Sub btnLB_SetOffsetEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_SetOffsetEnabled.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        If cboLB_SetOffsetEnabled.SelectedIndex >= 0 Then
            state = cboLB_SetOffsetEnabled.SelectedIndex
        Else
            Me.lblLB_SetOffsetEnabled.Text = MSG_ERROR
            Exit Sub
        End If

        rc = LB_SetOffsetEnabled(currAddr, state)
        If rc > 0 Then
            lblLB_SetOffsetEnabled.Text = state.ToString
        Else
            lblLB_SetOffsetEnabled.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnLB_GetOffsetEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_GetOffsetEnabled.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        rc = LB_GetOffsetEnabled(currAddr, state)
        If rc > 0 Then
            lblLB_GetOffsetEnabled.Text = state.ToString
        Else
            lblLB_GetOffsetEnabled.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnLB_SetOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_SetOffset.Click
        Dim rc As Int32
        Dim val As Double

        val = udLB_SetOffset.Value
        ' The offset is sent as a Double taken from the up-down control, and only success or
        ' failure is reported, not the value.
        rc = LB_SetOffset(currAddr, val)
        If rc > 0 Then
            lblLB_SetOffset.Text = MSG_SUCCESS
        Else
            lblLB_SetOffset.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnLB_GetOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_GetOffset.Click
        Dim rc As Int32
        Dim val As Double

        rc = LB_GetOffset(currAddr, val)
        If rc > 0 Then
            lblLB_GetOffset.Text = "Success: " & val.ToString(DFLT_1_NUM_FMT)
        Else
            lblLB_GetOffset.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Writes the CW reference. The units argument is always PWR_UNITS.DBM here, so the up-down
    ''' value is always sent as a DBM quantity.
    ''' </summary>
    Private Sub btnLB_SetCWReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_SetCWReference.Click
        Dim rc As Int32
        Dim val As Double
        Dim units As PWR_UNITS = PWR_UNITS.DBM

        val = udLB_SetCWReference.Value
        rc = LB_SetCWReference(currAddr, val, units)
        If rc > 0 Then
            lblLB_SetCWReference.Text = MSG_SUCCESS
        Else
            lblLB_SetCWReference.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnLB_GetCWReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_GetCWReference.Click
        Dim rc As Int32
        Dim val As Double
        Dim units As PWR_UNITS

        ' The call also returns units, but the label shows only the number.
        rc = LB_GetCWReference(currAddr, val, units)
        If rc > 0 Then
            lblLB_GetCWReference.Text = "Success: " & val.ToString(DFLT_1_NUM_FMT)
        Else
            lblLB_GetCWReference.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Opens a dialog prefilled with the current pulse, peak, average and duty-cycle references,
    ''' and writes the edited values back only if the user confirms.
    ''' </summary>
    Private Sub btnLB_SetPulseReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_SetPulseReference.Click

        Dim rc As Int32
        Dim refFrm As New RgrTst_SetPulseRef

        Dim oldPlsRef As Double = 0.0
        Dim oldPkRef As Double = 0.0
        Dim oldAvgRef As Double = 0.0
        Dim oldDCRef As Double = 0.0
        Dim oldRefUnits As LB2_Declarations.PWR_UNITS = LB2_Declarations.PWR_UNITS.DBM

        Dim newPlsRef As Double = -10.0
        Dim newPkRef As Double = -10.0
        Dim newAvgRef As Double = -10.0
        Dim newDCRef As Double = -10.0
        Dim newRefUnits As LB2_Declarations.PWR_UNITS = LB2_Declarations.PWR_UNITS.DBM

        ' The four values read here seed the dialog, so the user edits the existing references
        ' rather than starting from blank fields.
        rc = LB_GetPulseReference(currAddr, oldPlsRef, oldPkRef, oldAvgRef, oldDCRef, oldRefUnits)
        refFrm.PlsRef = oldPlsRef
        refFrm.PkRef = oldPkRef
        refFrm.AvgRef = oldAvgRef
        refFrm.DCRef = oldDCRef
        refFrm.ShowDialog()

        ' DialogResult is checked after ShowDialog returns. Only OK sends anything; any other
        ' result, such as closing the window, writes nothing and shows MSG_CANCELLED.
        If (refFrm.DialogResult = System.Windows.Forms.DialogResult.OK) Then
            newPlsRef = refFrm.PlsRef
            newPkRef = refFrm.PkRef
            newAvgRef = refFrm.AvgRef
            newDCRef = refFrm.DCRef
            ' The units argument is newRefUnits, which is always DBM here because the dialog edits
            ' only the four numeric values.
            rc = LB_SetPulseReference(currAddr, newPlsRef, newPkRef, newAvgRef, newDCRef, newRefUnits)
            If rc > 0 Then
                lblLB_SetPulseReference.Text = MSG_SUCCESS
            Else
                lblLB_SetPulseReference.Text = MSG_FAILURE
            End If
        Else
            lblLB_SetPulseReference.Text = MSG_CANCELLED
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after both the OK path and the cancel path.
        refFrm.Dispose()

    End Sub

    ''' <summary>
    ''' Writes the response-correction feature state. Its index-to-enum mapping and empty-selection
    ''' handling are the same as the other FEATURE_STATE setters.
    ''' </summary>
    Private Sub btnLB_SetResponseEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_SetResponseEnabled.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        If cboLB_SetResponseEnabled.SelectedIndex >= 0 Then
            state = cboLB_SetResponseEnabled.SelectedIndex
        Else
            Me.lblLB_SetResponseEnabled.Text = MSG_ERROR
            Exit Sub
        End If

        rc = LB_SetResponseEnabled(currAddr, state)
        If rc > 0 Then
            lblLB_SetResponseEnabled.Text = state.ToString
        Else
            lblLB_SetResponseEnabled.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnLB_GetResponseEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_GetResponseEnabled.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        rc = LB_GetResponseEnabled(currAddr, state)
        If rc > 0 Then
            lblLB_GetResponseEnabled.Text = state.ToString
        Else
            lblLB_GetResponseEnabled.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Reads the current response table into a fixed buffer and trims it to the returned count. The
    ''' user then edits it in a dialog, and the edited table is written back.
    ''' </summary>
    Private Sub btnLB_SetResponse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_SetResponse.Click
        Dim rc As Int32
        ' rspPts(200) declares 201 elements (indices 0 to 200), which matches the capacity passed
        ' in cnt.
        Dim rspPts(200) As LB2_Declarations.ResponsePoints
        Dim cnt As Int32 = 201
        Dim goodPts As Int32

        ' cnt goes in as 201, the buffer size, and is used afterwards as the number of points
        ' actually filled. The first element is passed as the start of the buffer.
        rc = LB_GetResponse(currAddr, rspPts(0), cnt)
        If rc <= 0 Then
            lblLB_SetResponse.Text = MSG_FAILURE
            Exit Sub
        End If
        ' Trims the array to the returned count, keeping the filled values. For example, cnt = 37
        ' keeps rspPts(0) through rspPts(36), and cnt = 0 leaves an empty array.
        ReDim Preserve rspPts(cnt - 1)

        Dim rspFrm As New RgrTst_SetGetResponse
        ' The dialog receives the trimmed array, so it shows only the points the read filled.
        rspFrm.Response = rspPts
        rspFrm.ShowDialog()

        If rspFrm.DialogResult = System.Windows.Forms.DialogResult.OK Then
            rspPts = rspFrm.Response
            ' The length of the edited array is sent as the point count. The dialog can therefore
            ' add or remove points; with none left there is no first element, and nothing is sent.
            goodPts = rspPts.Length
            rc = If(goodPts > 0, LB_SetResponse(currAddr, rspPts(0), goodPts), 0)
            If rc > 0 Then
                lblLB_SetResponse.Text = MSG_SUCCESS
            Else
                lblLB_SetResponse.Text = MSG_FAILURE
            End If
        Else
            lblLB_SetResponse.Text = MSG_CANCELLED
        End If
        rspFrm.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the limit style. The selected combo index converts directly to LIMIT_STYLE, so the
    ''' item order must match that enum's values.
    ''' </summary>
    Private Sub btnLB_SetLimitEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_SetLimitEnabled.Click
        Dim rc As Int32
        Dim state As LIMIT_STYLE

        If cboLB_SetLimitEnabled_State.SelectedIndex >= 0 Then
            state = cboLB_SetLimitEnabled_State.SelectedIndex
        Else
            Me.lblLB_SetLimitEnabled_Rslt.Text = MSG_ERROR
            Exit Sub
        End If

        rc = LB_SetLimitEnabled(currAddr, state)
        If rc > 0 Then
            lblLB_SetLimitEnabled_Rslt.Text = state.ToString
        Else
            lblLB_SetLimitEnabled_Rslt.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Unlike the feature-state getters, the state and the outcome go to two separate labels. On
    ''' failure the state label keeps whatever text it already had.
    ''' </summary>
    Private Sub btnLB_GetLimitEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLB_GetLimitEnabled.Click
        Dim rc As Int32
        Dim state As LIMIT_STYLE

        rc = LB_GetLimitEnabled(currAddr, state)
        If rc > 0 Then
            lblLB_GetLimitEnabled_State.Text = state.ToString
            lblLB_GetLimitEnabled_Rslt.Text = MSG_SUCCESS
        Else
            lblLB_GetLimitEnabled_Rslt.Text = MSG_FAILURE
        End If

    End Sub

    Private Sub btnLB_GetSingleSidedLimit_Click(sender As Object, e As EventArgs) Handles btnLB_GetSingleSidedLimit.Click
        Dim rc As Int32
        Dim val As Double
        Dim units As LB2_Declarations.PWR_UNITS
        Dim rule As LB2_Declarations.SS_RULE

        ' The value, units and rule all come back from this one call and are combined into one
        ' label, as in "Limit = <value> DBM Rule = <rule name>".
        rc = LB_GetSingleSidedLimit(currAddr, val, units, rule)
        If rc > 0 Then
            lblGetSingleSidedLimit.Text = "Limit = " & val.ToString(DFLT_1_NUM_FMT) & " " _
            & units.ToString _
            & " Rule = " & rule.ToString()
        Else
            lblGetSingleSidedLimit.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Writes a single-sided limit. The value is read before the rule check, the units are always
    ''' DBM, and the rule is the SS_RULE value equal to the selected index.
    ''' </summary>
    Private Sub btnSetSingleSidedLimit_Click(sender As Object, e As EventArgs) Handles btnSetSingleSidedLimit.Click
        Dim rc As Int32
        Dim val As Double
        Dim units As LB2_Declarations.PWR_UNITS = LB2_Declarations.PWR_UNITS.DBM
        Dim rule As LB2_Declarations.SS_RULE

        val = udSetSingleSidedLimit.Value
        If cboSetSingleSidedLimit_Rule.SelectedIndex < 0 Then
            lblSetSingleSidedLimit.Text = MSG_ERROR
            Exit Sub
        End If
        rule = cboSetSingleSidedLimit_Rule.SelectedIndex
        rc = LB_SetSingleSidedLimit(currAddr, val, units, rule)
        If rc > 0 Then
            lblSetSingleSidedLimit.Text = MSG_SUCCESS
        Else
            lblSetSingleSidedLimit.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Writes a lower and an upper limit with a DS_RULE taken from the combo index, after checking
    ''' that the pair is ordered.
    ''' </summary>
    Private Sub btnSetDoubleSidedLimit_Click(sender As Object, e As EventArgs) Handles btnSetDoubleSidedLimit.Click
        Dim rc As Int32
        Dim ll As Double
        Dim ul As Double
        Dim units As LB2_Declarations.PWR_UNITS = LB2_Declarations.PWR_UNITS.DBM
        Dim rule As LB2_Declarations.DS_RULE

        ul = udLB_SetDoubleSidedLimit_Upper.Value
        ll = udLB_SetDoubleSidedLimit_Lower.Value
        ' Equal limits are rejected too. For example, lower 5.0 and upper 5.0 fail the ll >= ul
        ' test, so a message box appears, no call is made and the result label is left unchanged.
        If ll >= ul Then
            MessageBox.Show("Upper limit must be greater than lower limit", "Double Sided Limit", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If cboLB_SetDoubleSidedLimit_Rule.SelectedIndex < 0 Then
                lblLB_SetDoubleSidedLimit.Text = MSG_ERROR
                Exit Sub
            End If
            ' The rule check runs only after the limits pass, so an out-of-order pair is reported
            ' even when no rule is selected.
            rule = cboLB_SetDoubleSidedLimit_Rule.SelectedIndex
            rc = LB_SetDoubleSidedLimit(currAddr, ll, ul, units, rule)
            If rc > 0 Then
                lblLB_SetDoubleSidedLimit.Text = MSG_SUCCESS
            Else
                lblLB_SetDoubleSidedLimit.Text = MSG_FAILURE
            End If
        End If
    End Sub

    Private Sub btnGetDoubleSidedLimit_Click(sender As Object, e As EventArgs) Handles btnGetDoubleSidedLimit.Click
        Dim rc As Int32
        Dim ll As Double
        Dim ul As Double
        Dim units As LB2_Declarations.PWR_UNITS
        Dim rule As LB2_Declarations.DS_RULE

        rc = LB_GetDoubleSidedLimit(currAddr, ll, ul, units, rule)
        If rc > 0 Then
            ' vbCrLf splits the text so the units and rule appear on a second line below the two
            ' limits.
            lblGetDoubleSidedLimit.Text = "LL = " & ll.ToString(DFLT_1_NUM_FMT) & "   UL = " & ul.ToString(DFLT_1_NUM_FMT) _
            & vbCrLf & "   Units = " & units.ToString _
            & "   Rule = " & rule.ToString()
            lblGetDoubleSidedLimit_Rslt.Text = MSG_SUCCESS
        Else
            lblGetDoubleSidedLimit_Rslt.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Writes the TTL trigger-in enable state. This setter reports MSG_SUCCESS rather than the
    ''' state name, so the label does not confirm which state was written.
    ''' </summary>
    Private Sub btnSetTTLTriggerInEnabled_Click(sender As Object, e As EventArgs) Handles btnSetTTLTriggerInEnabled.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        If cboSetTTLTriggerInEnabled.SelectedIndex >= 0 Then
            state = cboSetTTLTriggerInEnabled.SelectedIndex
        Else
            Me.lblSetTTLTriggerInEnabled.Text = MSG_ERROR
            Exit Sub
        End If

        rc = LB_SetTTLTriggerInEnabled(currAddr, state)
        If rc > 0 Then
            lblSetTTLTriggerInEnabled.Text = MSG_SUCCESS
        Else
            lblSetTTLTriggerInEnabled.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnGetTTLTriggerInEnabled_Click(sender As Object, e As EventArgs) Handles btnGetTTLTriggerInEnabled.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        rc = LB_GetTTLTriggerInEnabled(currAddr, state)
        If rc > 0 Then
            lblGetTTLTriggerInEnabled.Text = state.ToString
        Else
            lblGetTTLTriggerInEnabled.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnSetTTLTriggerInTimeOut_Click(sender As Object, e As EventArgs) Handles btnSetTTLTriggerInTimeOut.Click
        Dim rc As Int32
        Dim val As Int32

        ' The Decimal Value is converted to Int32 with VB's rounding, which rounds ties to even;
        ' for example, 2.5 becomes 2 and 3.5 becomes 4.
        val = udSetTTLTriggerInTimeOut.Value
        rc = LB_SetTTLTriggerInTimeOut(currAddr, val)
        If rc > 0 Then
            lblSetTTLTriggerInTimeOut.Text = MSG_SUCCESS
        Else
            lblSetTTLTriggerInTimeOut.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnGetTTLTriggerInTimeOut_Click(sender As Object, e As EventArgs) Handles btnGetTTLTriggerInTimeOut.Click
        Dim rc As Int32
        Dim val As Int32

        rc = LB_GetTTLTriggerInTimeOut(currAddr, val)
        If rc > 0 Then
            ' The timeout is an integer, so it is shown with plain ToString instead of
            ' DFLT_1_NUM_FMT.
            lblGetTTLTriggerInTimeOut.Text = "Success: " & val.ToString
        Else
            lblGetTTLTriggerInTimeOut.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Writes the TTL trigger-in inversion state from the combo index, reporting only success or
    ''' failure.
    ''' </summary>
    Private Sub btnSetTTLTriggerInInverted_Click(sender As Object, e As EventArgs) Handles btnSetTTLTriggerInInverted.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        If cboSetTTLTriggerInInverted.SelectedIndex >= 0 Then
            state = cboSetTTLTriggerInInverted.SelectedIndex
        Else
            Me.lblSetTTLTriggerInInverted.Text = MSG_ERROR
            Exit Sub
        End If

        rc = LB_SetTTLTriggerInInverted(currAddr, state)
        If rc > 0 Then
            lblSetTTLTriggerInInverted.Text = MSG_SUCCESS
        Else
            lblSetTTLTriggerInInverted.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnGetTTLTriggerInInverted_Click(sender As Object, e As EventArgs) Handles btnGetTTLTriggerInInverted.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        rc = LB_GetTTLTriggerInInverted(currAddr, state)
        If rc > 0 Then
            lblGetTTLTriggerInInverted.Text = state.ToString()
        Else
            lblGetTTLTriggerInInverted.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Writes the TTL trigger-out enable state. Like most feature setters, it echoes the written
    ''' state's name on success.
    ''' </summary>
    Private Sub btnSetTTLTriggerOutEnabled_Click(sender As Object, e As EventArgs) Handles btnSetTTLTriggerOutEnabled.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        If cboSetTTLTriggerOutEnabled.SelectedIndex >= 0 Then
            state = cboSetTTLTriggerOutEnabled.SelectedIndex
        Else
            Me.lblSetTTLTriggerOutEnabled.Text = MSG_ERROR
            Exit Sub
        End If

        rc = LB_SetTTLTriggerOutEnabled(currAddr, state)
        If rc > 0 Then
            lblSetTTLTriggerOutEnabled.Text = state.ToString
        Else
            lblSetTTLTriggerOutEnabled.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnGetTTLTriggerOutEnabled_Click(sender As Object, e As EventArgs) Handles btnGetTTLTriggerOutEnabled.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        rc = LB_GetTTLTriggerOutEnabled(currAddr, state)
        If rc > 0 Then
            lblGetTTLTriggerOutEnabled.Text = state.ToString
        Else
            lblGetTTLTriggerOutEnabled.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Writes the TTL trigger-out inversion state with the same combo-index mapping and echo on
    ''' success.
    ''' </summary>
    Private Sub btnSetTTLTriggerOutInverted_Click(sender As Object, e As EventArgs) Handles btnSetTTLTriggerOutInverted.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        If cboSetTTLTriggerOutInverted.SelectedIndex >= 0 Then
            state = cboSetTTLTriggerOutInverted.SelectedIndex
        Else
            Me.lblSetTTLTriggerOutInverted.Text = MSG_ERROR
            Exit Sub
        End If

        rc = LB_SetTTLTriggerOutInverted(currAddr, state)
        If rc > 0 Then
            lblSetTTLTriggerOutInverted.Text = state.ToString
        Else
            lblSetTTLTriggerOutInverted.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnGetTTLTriggerOutInverted_Click(sender As Object, e As EventArgs) Handles btnGetTTLTriggerOutInverted.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        rc = LB_GetTTLTriggerOutInverted(currAddr, state)
        If rc > 0 Then
            lblGetTTLTriggerOutInverted.Text = state.ToString
        Else
            lblGetTTLTriggerOutInverted.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Sends the two power levels that the getter labels as the 0 V and 1 V points of the recorder
    ''' output, both always in DBM.
    ''' </summary>
    Private Sub btnSetRecorderOutSetup_Click(sender As Object, e As EventArgs) Handles btnSetRecorderOutSetup.Click
        Dim rc As Int32
        Dim val0 As Double
        Dim val1 As Double
        Dim units As PWR_UNITS = PWR_UNITS.DBM

        val0 = udSetRecorderOutSetup_Zero.Value
        val1 = udSetRecorderOutSetup_One.Value
        rc = LB_SetRecorderOutSetup(currAddr, val0, val1, units)
        If rc > 0 Then
            lblSetRecorderOutSetup.Text = MSG_SUCCESS
        Else
            lblSetRecorderOutSetup.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnGetRecorderOutSetup_Click(sender As Object, e As EventArgs) Handles btnGetRecorderOutSetup.Click
        Dim rc As Int32
        Dim val0 As Double = 0.0
        Dim val1 As Double = 0.0
        Dim units As PWR_UNITS = PWR_UNITS.DBM

        ' val0 and val1 start at 0.0 and units at DBM, and they are displayed only when rc is
        ' above zero.
        rc = LB_GetRecorderOutSetup(currAddr, val0, val1, units)
        If rc > 0 Then
            lblGetRecorderOutSetup.Text = "0V = " & val0.ToString(DFLT_1_NUM_FMT) & "  1V = " & val1.ToString(DFLT_1_NUM_FMT) & " Units = " & units.ToString
        Else
            lblGetRecorderOutSetup.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Writes the recorder-output enable state from the combo index, echoing its name on success.
    ''' </summary>
    Private Sub btnSetRecorderOutEnabled_Click(sender As Object, e As EventArgs) Handles btnSetRecorderOutEnabled.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        If cboSetRecorderOutEnabled.SelectedIndex >= 0 Then
            state = cboSetRecorderOutEnabled.SelectedIndex
        Else
            Me.lblSetRecorderOutEnabled.Text = MSG_ERROR
            Exit Sub
        End If

        rc = LB_SetRecorderOutEnabled(currAddr, state)
        If rc > 0 Then
            lblSetRecorderOutEnabled.Text = state.ToString
        Else
            lblSetRecorderOutEnabled.Text = MSG_FAILURE
        End If
    End Sub

    Private Sub btnGetRecorderOutEnabled_Click(sender As Object, e As EventArgs) Handles btnGetRecorderOutEnabled.Click
        Dim rc As Int32
        Dim state As FEATURE_STATE

        rc = LB_GetRecorderOutEnabled(currAddr, state)
        If rc > 0 Then
            lblGetRecorderOutEnabled.Text = state.ToString
        Else
            lblGetRecorderOutEnabled.Text = MSG_FAILURE
        End If
    End Sub

    ''' <summary>
    ''' Runs one burst measurement with the delay and time from the up-down controls, then shows the
    ''' peak, average and minimum power results.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim rc As Int32
        Dim delay As Int32
        Dim time As Int32
        Dim trigMode As Int32
        ' The three results start at -1000 and are displayed only after a successful call; on
        ' failure every label shows MSG_ERROR instead.
        Dim pkPwr As Double = -1000
        Dim avgPwr As Double = -1000
        Dim minPwr As Double = -1000

        delay = udBurstDelay.Value
        time = udBurstTime.Value
        ' IIf returns Object, which is converted to Int32: 1 when the external-trigger box is
        ' checked, 0 otherwise.
        trigMode = IIf(chkBurstTrigExt.Checked, 1, 0)
        rc = LB_MeasureBurst_DBM(currAddr, delay, time, trigMode, pkPwr, avgPwr, minPwr)
        If rc > 0 Then
            ' "###0.0####" always shows at least one decimal and at most five. For example,
            ' 3.14159265 displays as "3.14159" and -12 as "-12.0".
            Me.lblBurstPeak.Text = pkPwr.ToString("###0.0####")
            Me.lblBurstAvg.Text = avgPwr.ToString("###0.0####")
            Me.lblBurstMin.Text = minPwr.ToString("###0.0####")
        Else
            Me.lblBurstPeak.Text = MSG_ERROR
            Me.lblBurstAvg.Text = MSG_ERROR
            Me.lblBurstMin.Text = MSG_ERROR
        End If
    End Sub

    ''' <summary>
    ''' Asks whether the device at currIdx is in use. When SelectionIsValidWithMessage returns
    ''' False, the handler exits without calling the library or touching the label.
    ''' </summary>
    Private Sub btnLB_IsDeviceInUse_Idx_Click(sender As Object, e As EventArgs) Handles btnLB_IsDeviceInUse_Idx.Click
        Dim rc As Int32

        If Not SelectionIsValidWithMessage() Then Exit Sub

        rc = LB_IsDeviceInUse_Idx(currIdx)
        If rc > 0 Then
            ' Any rc above zero is reported as in use; every other value, including negatives, is
            ' shown as not in use.
            lblDeviceInUse_Idx.Text = MSG_DEVICE_IN_USE
        Else
            lblDeviceInUse_Idx.Text = MSG_DEVICE_NOT_IN_USE
        End If
    End Sub

    Private Sub btnLB_IsDeviceMine_Idx_Click(sender As Object, e As EventArgs) Handles btnLB_IsDeviceMine_Idx.Click
        Dim rc As Int32

        If Not SelectionIsValidWithMessage() Then Exit Sub

        ' The result is split the same way as the in-use query: only rc above zero is reported as
        ' mine.
        rc = LB_IsDeviceMine_Idx(currIdx)
        If rc > 0 Then
            lblIsDeviceMine_Idx.Text = MSG_DEVICE_IS_MINE
        Else
            lblIsDeviceMine_Idx.Text = MSG_DEVICE_IS_NOT_MINE
        End If
    End Sub

    ''' <summary>
    ''' Uninitializes the selected sensor after a Yes/No confirmation. The guard tests currIdx, but
    ''' the sensor is identified to the library by currSN.
    ''' </summary>
    Private Sub btnLB_UninitializeSensor_SN_Click(sender As Object, e As EventArgs) Handles btnLB_UninitializeSensor_SN.Click
        Dim rc As Int32

        ' Math.Abs(currIdx) is 0 only when currIdx is 0, so this guard rejects exactly that one
        ' value and allows any other index.
        If (Math.Abs(currIdx) = 0) Then
            SelectionErrorMessage()
            Exit Sub
        End If

        ' The label is cleared before the prompt, so answering No leaves it empty instead of
        ' showing an earlier result.
        lblLB_UninitializeSensor_SN.Text = Nothing
        If (MessageBox.Show("Are you sure you want to unitialize this sensor?", "LB_UninitializeSensor_SN", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes) Then
            lblLB_UninitializeSensor_SN.Text = MSG_PLEASE_WAIT
            btnLB_UninitializeSensor_SN.Refresh()
            ' The call runs synchronously on the UI thread, so the form does not respond until it
            ' returns and the result label is updated.
            rc = LB_UninitializeSensor_SN(currSN)
            If rc > 0 Then
                lblLB_UninitializeSensor_SN.Text = MSG_SUCCESS
            Else
                lblLB_UninitializeSensor_SN.Text = MSG_FAILURE
            End If
        End If
    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose runs even if disposing the
        ' component container throws. The container is disposed only when disposing is True and it
        ' exists.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
