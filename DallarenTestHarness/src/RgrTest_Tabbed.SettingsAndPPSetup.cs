/*
 * Handlers on a test form that each read or write one setting of the instrument at the form's
 * current address, using static calls on LB_API2_Declarations. Setters take values from up-down
 * and combo controls, cast combo indexes straight to the library's enums and send power values in
 * DBM. Getters pass initialised locals by reference and format whatever comes back. Most button
 * handlers write their outcome to their own label and treat a positive return as success, except
 * where noted. The pulse reference and response handlers run a read, then a modal edit dialog,
 * then a write, and two check boxes drive timers that repeat the CW and pulse measurements.
 */
using System;
using System.Windows.Forms;

namespace Dallaren_TestHarness
{
	public partial class RgrTest_Tabbed : System.Windows.Forms.Form
	{
		/// <summary>
		/// Initializes the sensor before taking one pulse reading, so a reading is attempted only
		/// when initialization returns 1 or more.
		/// </summary>
		private void btnLB_MeasurePulse_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			// Refresh repaints the label at once, so the wait message shows while the synchronous
			// initialization call holds the UI thread.
			lblLB_MeasurePulse.Text = MSG_PLEASE_WAIT;
			lblLB_MeasurePulse.Refresh();

			int retval;
			retval = LB_API2_Declarations.LB_InitializeSensor_Addr(addr);
			// This handler writes the label only on failure; on success the wait message stays
			// unless MeasPulse changes it.
			if (retval >= 1)
			{
				MeasPulse();
			}
			else
			{
				lblLB_MeasurePulse.Text = MSG_FAILED;
			}
		}

		/// <summary>
		/// The combo index is cast directly to LIMIT_STYLE, so the combo's items must be listed in
		/// the enum's numeric order.
		/// </summary>
		private void btnLB_SetLimitEnabled_Click(object sender, EventArgs e)
		{
			
			// Any exception from the cast or the library call is caught and reported as a failure,
			// so this handler never throws to the form.
			try
			{
				LB_API2_Declarations.LIMIT_STYLE State = LB_API2_Declarations.LIMIT_STYLE.LIMITS_OFF;

				State = (LB_API2_Declarations.LIMIT_STYLE)(cboLB_SetLimitEnabled_State.SelectedIndex);
				int retval = LB_API2_Declarations.LB_SetLimitEnabled(currAddr, State);
				if (retval > 0)
					lblLB_SetLimitEnabled_Rslt.Text = MSG_SUCCESS;
				else
					lblLB_SetLimitEnabled_Rslt.Text = MSG_FAILED;
			}
			catch (Exception )
			{
				lblLB_SetLimitEnabled_Rslt.Text = MSG_FAILED;
			}

		}

		private void btnLB_GetLimitEnabled_Click(object sender, EventArgs e)
		{
			
			try
			{
				LB_API2_Declarations.LIMIT_STYLE State = LB_API2_Declarations.LIMIT_STYLE.LIMITS_OFF;

				 // State is read back by reference, and its enum name (for example LIMITS_OFF) is
				 // shown only when the call returns a positive value.
				 int retval = LB_API2_Declarations.LB_GetLimitEnabled(currAddr, ref State);
				 if (retval > 0)
				 {
					 lblLB_GetLimitEnabled_State.Text = State.ToString();
					 lblLB_GetLimitEnabled_Rslt.Text = MSG_SUCCESS;
				 }
				 else
					 lblLB_GetLimitEnabled_Rslt.Text = MSG_FAILED;
			}
			catch (Exception )
			{
				lblLB_GetLimitEnabled_Rslt.Text = MSG_FAILED;
			}
		}

		/// <summary>
		/// Each tick repeats a CW measurement without initializing the sensor first, unlike the
		/// pulse button handler.
		/// </summary>
		private void tmrLB_MeasureCW_Tick(object sender, EventArgs e)
		{
			MeasCW();
		}

		private void tmrLB_MeasurePulse_Tick(object sender, EventArgs e)
		{
			MeasPulse();
		}

		/// <summary>
		/// Checking the box starts periodic CW readings and clearing it stops them, because the
		/// timer's Enabled follows the box directly.
		/// </summary>
		private void cbLB_MeasureCW_CheckedChanged(object sender, EventArgs e)
		{
			tmrLB_MeasureCW.Enabled = cbLB_MeasureCW.Checked;
		}

		/// <summary>
		/// The pulse timer follows this check box in the same way, so pulse readings repeat only
		/// while it is checked.
		/// </summary>
		private void cbLB_MeasurePulse_CheckedChanged(object sender, EventArgs e)
		{
			tmrLB_MeasurePulse.Enabled = cbLB_MeasurePulse.Checked;
		}

		//Single Sided Limits

		private void btnSetSingleSidedLimit_Click(object sender, EventArgs e)
		{
			// Writes a single limit with a pass rule taken from the combo; units are fixed to dBm
			// whatever the other controls show.
			int addr = currAddr;
			// NumericUpDown.Value is a decimal and is converted to double for the call; for
			// example 12.50 becomes 12.5.
			double limit = (double) udSetSingleSidedLimit.Value;
			LB_API2_Declarations.PWR_UNITS units =  LB_API2_Declarations.PWR_UNITS.DBM;
			// The combo index maps to SS_RULE by position, so reordering the combo items changes
			// which rule is sent.
			LB_API2_Declarations.SS_RULE rule  = (LB_API2_Declarations.SS_RULE)cboSetSingleSidedLimit_Rule.SelectedIndex;
			
			int retval; 

			retval = LB_API2_Declarations.LB_SetSingleSidedLimit(addr, limit, units, rule);

			if (retval > 0)
			{
				lblSetSingleSidedLimit.Text = MSG_SUCCESS;
			}
			else
			{
				lblSetSingleSidedLimit.Text = MSG_FAILED;
			}
		}

		private void btnLB_GetSingleSidedLimit_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			// C# needs ref arguments assigned before the call, so limit, units and rule start with
			// values that the library call can overwrite.
			double limit = 0;
			LB_API2_Declarations.PWR_UNITS units =  LB_API2_Declarations.PWR_UNITS.DBM;
			LB_API2_Declarations.SS_RULE rule = LB_API2_Declarations.SS_RULE.PASS_GT;

			int retval; 

			retval = LB_API2_Declarations.LB_GetSingleSidedLimit(addr, ref limit, ref units, ref rule);

			if (retval > 0)
			{
				// Example: a limit of -10.5 in DBM with rule PASS_GT shows as "-10.50 DBM:
				// PASS_GT", with the limit rounded to two decimals.
				lblGetSingleSidedLimit.Text = String.Format("{0:F2} ", limit) + units.ToString() + ":  " + rule.ToString();
			}
			else
			{
				lblGetSingleSidedLimit.Text = MSG_FAILED;
			}
		}

		/// <summary>
		/// Sends both bounds and a DS_RULE chosen by combo position in one call; the handler does
		/// not compare the bounds, so their order is left to the library.
		/// </summary>
		private void btnSetDoubleSidedLimit_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			double lowerLimit = (double) udLB_SetDoubleSidedLimit_Lower.Value;
			double upperLimit = (double) udLB_SetDoubleSidedLimit_Upper.Value;
			LB_API2_Declarations.PWR_UNITS units =  LB_API2_Declarations.PWR_UNITS.DBM;
			LB_API2_Declarations.DS_RULE rule  = (LB_API2_Declarations.DS_RULE)cboLB_SetDoubleSidedLimit_Rule.SelectedIndex;

			int retval; 

			retval = LB_API2_Declarations.LB_SetDoubleSidedLimit(addr, lowerLimit, upperLimit, units, rule);

			if (retval > 0)
			{
				lblLB_SetDoubleSidedLimit.Text = MSG_SUCCESS;
			}
			else
			{
				lblLB_SetDoubleSidedLimit.Text = MSG_FAILED;
			}
		}

		private void btnGetDoubleSidedLimit_Click(object sender, EventArgs e)
		{
			int addr = currAddr;

			double lowerLimit = 0;
			double upperLimit = 0;
			LB_API2_Declarations.PWR_UNITS units =  LB_API2_Declarations.PWR_UNITS.DBM;
			// These initial values only satisfy C#'s rule for ref arguments; the label shows them
			// only if the call succeeds without changing them.
			LB_API2_Declarations.DS_RULE rule = LB_API2_Declarations.DS_RULE.PASS_BETWEEN_EXC;
			int retval; 

			retval = LB_API2_Declarations.LB_GetDoubleSidedLimit(addr, ref lowerLimit, ref upperLimit, ref units, ref rule);
		
			if (retval > 0)
			{
				// Example: bounds -20 and -5 in DBM show as "LL: -20.00  UL: -5.00  DBM  : "
				// followed by the rule's enum name.
				lblGetDoubleSidedLimit.Text = "LL: " + String.Format("{0:F2}", lowerLimit) +
					"  UL: " + String.Format("{0:F2}", upperLimit) +
					"  " + units.ToString() + "  : " + rule.ToString();
				lblGetDoubleSidedLimit_Rslt.Text = MSG_SUCCESS;
			}
			else
			{
				// The dash replaces any earlier reading, so a failed read does not leave old
				// bounds beside the failure message.
				lblGetDoubleSidedLimit.Text = "-";
				lblGetDoubleSidedLimit_Rslt.Text = MSG_FAILED;
			}

		}
		
		//Anti Aliasing

		private void btnLB_SetAntiAliasing_Click(object sender, EventArgs e)
		{
			// Like the other feature-state setters below, this casts the combo index to
			// FEATURE_STATE, so the combo must list states in the enum's numeric order.
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE newState;
			
			newState = (LB_API2_Declarations.FEATURE_STATE) cboLB_SetAntiAliasing.SelectedIndex;

			int retval; 

			retval = LB_API2_Declarations.LB_SetAntiAliasingEnabled(addr, newState);

			if (retval > 0)
			{
				lblLB_SetAntiAliasing.Text = MSG_SUCCESS;
			}
			else
			{
				lblLB_SetAntiAliasing.Text = MSG_FAILED;
			}
		}

		private void btnLB_GetAntiAliasing_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			// Starting at ST_OFF means that if the call succeeds without writing the state, the
			// label shows ST_OFF.
			LB_API2_Declarations.FEATURE_STATE state =  LB_API2_Declarations.FEATURE_STATE.ST_OFF;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetAntiAliasingEnabled(addr, ref state);

			if (retval > 0)
			{
				// The success text here is written inline after the state name, for example
				// "ST_OFF: Success", rather than taken from the shared success message.
				lblLB_GetAntiAliasing.Text = state.ToString() + ": Success";
			}
			else
			{
				lblLB_GetAntiAliasing.Text = MSG_FAILED;
			}
		}

		//Auto Pulse

		private void btnSetAutoPulseEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state;
			
			// The same FEATURE_STATE cast by combo position applies, so a change to that enum's
			// order affects every feature setter in this file.
			state = (LB_API2_Declarations.FEATURE_STATE) cboSetAutoPulseEnabled.SelectedIndex;

			int retval; 

			retval = LB_API2_Declarations.LB_SetAutoPulseEnabled(addr, state);

			if (retval > 0)
			{
				lblSetAutoPulseEnabled.Text = MSG_SUCCESS;
			}
			else
			{
				lblSetAutoPulseEnabled.Text = MSG_FAILED;
			}
		}

		private void btnGetAutoPulseEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
			
			int retval;

			retval = LB_API2_Declarations.LB_GetAutoPulseEnabled(addr, ref state);

			if (retval > 0)
			{
				// Shows the state name followed by ": Success", using the same format as the other
				// feature getters.
				lblGetAutoPulseEnabled.Text = state.ToString() + ": Success";
			}
			else
			{
				lblGetAutoPulseEnabled.Text = MSG_FAILED;
			}
		}

		private void btnLB_SetPulseCriteria_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			// The up-down value goes to the library unchanged except for the decimal-to-double
			// conversion; its range comes only from the control's own minimum and maximum.
			double criteria = (double) udLB_SetPulseCriteria.Value;
			
			int retval; 

			retval = LB_API2_Declarations.LB_SetPulseCriteria(addr, criteria);

			if (retval > 0)
				lblLB_SetPulseCriteria.Text = MSG_SUCCESS;
			else
				lblLB_SetPulseCriteria.Text = MSG_FAILED;
		}

		private void btnLB_GetPulseCriteria_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			double criteria = 0;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetPulseCriteria(addr, ref criteria);

			// Example: a criteria of 0.5 shows as "0.500 : " followed by the success message.
			if (retval > 0)
				lblLB_GetPulseCriteria.Text = String.Format("{0:F3} : ", criteria) + MSG_SUCCESS;
			else
				lblLB_GetPulseCriteria.Text = MSG_FAILED;
		}

		//Duty Cycle

		private void btnSetDutyCycleEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state;
			
			// The duty-cycle switch is set separately from the percentage, which has its own
			// handlers below.
			state = (LB_API2_Declarations.FEATURE_STATE) cboSetDutyCycleEnabled.SelectedIndex;

			int retval; 

			retval = LB_API2_Declarations.LB_SetDutyCycleEnabled(addr, state);

			if (retval > 0)
			{
				lblSetDutyCycleEnabled.Text = MSG_SUCCESS;
			}
			else
			{
				lblSetDutyCycleEnabled.Text = MSG_FAILED;
			}
		}

		private void btnGetDutyCycleEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
			
			int retval;

			retval = LB_API2_Declarations.LB_GetDutyCycleEnabled(addr, ref state);

			if (retval > 0)
			{
				lblGetDutyCycleEnabled.Text = state.ToString() + ": Success";
			}
			else
			{
				lblGetDutyCycleEnabled.Text = MSG_FAILED;
			}
		}

		private void btnSetDutyCyclePerCent_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			// The percentage goes through as a plain double, so 25 on the control is sent as 25.0.
			double perCent = (double) udSetDutyCyclePerCent.Value;
			
			int retval; 

			retval = LB_API2_Declarations.LB_SetDutyCyclePerCent(addr, perCent);

			if (retval > 0)
				lblSetDutyCyclePerCent.Text = MSG_SUCCESS;
			else
				lblSetDutyCyclePerCent.Text = MSG_FAILED;
		}

		private void btnGetDutyCyclePerCent_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			double perCent = 0;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetDutyCyclePerCent(addr, ref perCent);

			// Example: 25 shows as "25.000% :" immediately followed by the success message, with
			// no space between.
			if (retval > 0)
				lblGetDutyCyclePerCent.Text = String.Format("{0:F3}% :", perCent) + MSG_SUCCESS;
			else
				lblGetDutyCyclePerCent.Text = MSG_FAILED;
		}
		
		// Offset

		private void btnLB_SetOffsetEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state;
			
			// The offset's on or off state is set here, separately from the offset value handled
			// below.
			state = (LB_API2_Declarations.FEATURE_STATE) cboLB_SetOffsetEnabled.SelectedIndex;

			int retval; 

			retval = LB_API2_Declarations.LB_SetOffsetEnabled(addr, state);

			if (retval > 0)
			{
				lblLB_SetOffsetEnabled.Text = MSG_SUCCESS;
			}
			else
			{
				lblLB_SetOffsetEnabled.Text = MSG_FAILED;
			}
		}

		private void btnLB_GetOffsetEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetOffsetEnabled(addr, ref state);

			if (retval > 0)
			{
				lblLB_GetOffsetEnabled.Text = state.ToString() + ": Success";
			}
			else
			{
				lblLB_GetOffsetEnabled.Text = MSG_FAILED;
			}
		}

		private void btnLB_SetOffset_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			// The offset value is sent as a double, with no units passed alongside it.
			double offset = (double) udLB_SetOffset.Value;
			
			int retval; 

			retval = LB_API2_Declarations.LB_SetOffset(addr, offset);

			if (retval > 0)
				lblLB_SetOffset.Text = MSG_SUCCESS;
			else
				lblLB_SetOffset.Text = MSG_FAILED;
		}

		private void btnLB_GetOffset_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			double offset = 0;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetOffset(addr, ref offset);

			// Example: an offset of -1.25 shows as "-1.250 dB :" followed by the success message.
			if (retval > 0)
				lblLB_GetOffset.Text = String.Format("{0:F3} dB :", offset) + MSG_SUCCESS;
			else
				lblLB_GetOffset.Text = MSG_FAILED;
		}

		//CW Reference

		private void btnLB_SetCWReference_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			double Ref = (double) udLB_SetCWReference.Value;
			// The reference is always sent in dBm, so the up-down value must be entered in dBm.
			LB_API2_Declarations.PWR_UNITS units = LB_API2_Declarations.PWR_UNITS.DBM;

			int retval; 

			retval = LB_API2_Declarations.LB_SetCWReference(addr, Ref, units);

			if (retval > 0)
				lblLB_SetCWReference.Text = MSG_SUCCESS;
			else
				lblLB_SetCWReference.Text = MSG_FAILED;
		}

		private void btnLB_GetCWReference_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			double Ref = 0;
			LB_API2_Declarations.PWR_UNITS units = LB_API2_Declarations.PWR_UNITS.DBM;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetCWReference(addr, ref Ref, ref units);

			// Shows the reference to three decimals with the units name reported by the library,
			// for example "-3.000 DBM: Success".
			if (retval > 0)
				lblLB_GetCWReference.Text = String.Format("{0:F3} ", Ref) + units.ToString() + ": Success";
			else
				lblLB_GetCWReference.Text = MSG_FAILED;
		}

		//Pulse Reference

		
		private void btnLB_SetPulseReference_Click(object sender, EventArgs e)
		{

			// Reads the current pulse reference, lets the user edit it in a dialog, writes it,
			// then reads it back to confirm that the write took effect.
			int addr = currAddr;
			double pulse = 0;
			double peak = 0;
			double avg = 0;
			double dcRef = 0;
			LB_API2_Declarations.PWR_UNITS units = LB_API2_Declarations.PWR_UNITS.DBM;

			int retval; 

			// Only a negative return counts as an error in this handler, so a return of zero lets
			// the sequence continue.
			retval = LB_API2_Declarations.LB_GetPulseReference(addr, ref pulse, ref peak, ref avg, ref dcRef, ref units);

			if (retval < 0)
			{
				lblLB_SetPulseReference.Text = "Error on get...";
				return;
			}
			

			// The dialog gets the address and the four values read above; units are not passed to
			// it and stay as the first read returned them.
			RgrTst_SetPulseRef w = new RgrTst_SetPulseRef();
			
			w.Addr = addr;
			w.Pulse = pulse;
			w.Peak = peak;
			w.Avg = avg;
			w.DCRef = dcRef;

			// ShowDialog blocks until the dialog closes, so the values below are read only after
			// the user has finished editing.
			w.ShowDialog();

			// If the dialog box has been dismissed...
			if (w.DialogResult == DialogResult.Cancel)
			{
				lblLB_SetPulseReference.Text = "Cancelled";
				return;
			}
		
			// Only Cancel stops the sequence; any other dialog result goes on to write whatever
			// values the dialog now holds.
			pulse = w.Pulse;
			peak = w.Peak;
			avg = w.Avg;
			dcRef = w.DCRef;

			// The write reuses the units from the first read, because the dialog never changes
			// them.
			retval = LB_API2_Declarations.LB_SetPulseReference(addr, pulse, peak, avg, dcRef, units);

			if (retval < 0)
			{
				lblLB_SetPulseReference.Text = "Error on set...";
				return;
			}

			// Separate check variables keep the read-back apart from the values just sent, so the
			// two can be compared.
			double pulseCheck = 0;
			double peakCheck = 0;
			double avgCheck = 0;
			double dcRefCheck = 0;
			LB_API2_Declarations.PWR_UNITS unitsCheck = LB_API2_Declarations.PWR_UNITS.DBM;

			retval = LB_API2_Declarations.LB_GetPulseReference(addr, ref pulseCheck, ref peakCheck, ref avgCheck, ref dcRefCheck, ref unitsCheck);

			if (retval < 0)
			{
				lblLB_SetPulseReference.Text = "Error on get check...";
				return;
			}

			// Doubles are compared exactly, so a value that comes back even slightly different,
			// such as 1.5 returned as 1.5000001, shows a failure.
			if ((unitsCheck == units) && (pulseCheck == pulse) && (peakCheck == peak) && (avgCheck == avg) && (dcRefCheck == dcRef))
				lblLB_SetPulseReference.Text = MSG_SUCCESS;
			else
				lblLB_SetPulseReference.Text = MSG_FAILED;
			
			
		}

		//Response

		private void btnLB_SetResponse_Click(object sender, EventArgs e)
		{
			int addr = currAddr;

			// The buffer holds 201 points, and numPts starts at that same count and is passed by
			// reference, so the call can change it.
			LB_API2_Declarations.ResponsePoints[] Response = new LB_API2_Declarations.ResponsePoints[201];
			int numPts = 201;

			int retval; 

			// Passing Response[0] by reference gives the call the location of the array's first
			// element; the return value of this read is not tested before the dialog opens.
			retval = LB_API2_Declarations.LB_GetResponse(addr, ref Response[0], ref numPts);

			
			RgrTst_SetGetResponse w = new RgrTst_SetGetResponse();
			
			w.Response = Response;

			w.ShowDialog();

			// If the dialog box has been dismissed...
			if (w.DialogResult == DialogResult.OK)
			{
				// Unlike the pulse reference dialog, only OK proceeds here, and the point count is
				// taken from the dialog rather than kept from the read.
				Response = w.Response;
				numPts = w.numPts;
			}
			else 
			{
				lblLB_SetResponse.Text = "Cancelled";
				return;
			}
		
			
			// The dialog's array must have at least one element, because element 0 is indexed
			// here; numPts sets how many points the call is told to write.
			retval = LB_API2_Declarations.LB_SetResponse(addr, ref Response[0], numPts);

			if (retval > 0)
				lblLB_SetResponse.Text = MSG_SUCCESS;
			else
				lblLB_SetResponse.Text = MSG_FAILED;
			
			
		}

		private void btnLB_SetResponseEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state;
			
			// Turns response correction on or off separately from the response table written
			// above.
			state = (LB_API2_Declarations.FEATURE_STATE) cboLB_SetResponseEnabled.SelectedIndex;

			int retval; 

			retval = LB_API2_Declarations.LB_SetResponseEnabled(addr, state);

			if (retval > 0)
			{
				lblLB_SetResponseEnabled.Text = MSG_SUCCESS;
			}
			else
			{
				lblLB_SetResponseEnabled.Text = MSG_FAILED;
			}
		}

		private void btnLB_GetResponseEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetResponseEnabled(addr, ref state);

			if (retval > 0)
			{
				lblLB_GetResponseEnabled.Text = state.ToString() + ": Success";
			}
			else
			{
				lblLB_GetResponseEnabled.Text = MSG_FAILED;
			}
		}

		//TTL trigger in

		private void btnSetTTLTriggerInEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state;
			
			// Sets whether the TTL trigger input is used, with the state taken from the combo by
			// position.
			state = (LB_API2_Declarations.FEATURE_STATE) cboSetTTLTriggerInEnabled.SelectedIndex;

			int retval; 

			retval = LB_API2_Declarations.LB_SetTTLTriggerInEnabled(addr, state);

			if (retval > 0)
			{
				lblSetTTLTriggerInEnabled.Text = MSG_SUCCESS;
			}
			else
			{
				lblSetTTLTriggerInEnabled.Text = MSG_FAILED;
			}
		}

		private void btnGetTTLTriggerInEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetTTLTriggerInEnabled(addr, ref state);

			if (retval > 0)
			{
				lblGetTTLTriggerInEnabled.Text = state.ToString() + ": Success";
			}
			else
			{
				lblGetTTLTriggerInEnabled.Text = MSG_FAILED;
			}
		}

		private void btnSetTTLTriggerInInverted_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state;
			
			// Inversion uses the same FEATURE_STATE values as enabling, so its combo must follow
			// the same item order.
			state = (LB_API2_Declarations.FEATURE_STATE) cboSetTTLTriggerInInverted.SelectedIndex;

			int retval; 

			retval = LB_API2_Declarations.LB_SetTTLTriggerInInverted(addr, state);

			if (retval > 0)
			{
				lblSetTTLTriggerInInverted.Text = MSG_SUCCESS;
			}
			else
			{
				lblSetTTLTriggerInInverted.Text = MSG_FAILED;
			}
		}

		private void btnGetTTLTriggerInInverted_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetTTLTriggerInInverted(addr, ref state);

			if (retval > 0)
			{
				lblGetTTLTriggerInInverted.Text = state.ToString() + ": Success";
			}
			else
			{
				lblGetTTLTriggerInInverted.Text = MSG_FAILED;
			}
		}
		
		//TTL Trigger Out

		private void btnSetTTLTriggerOutEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state;
			
			// Sets whether the TTL trigger output is used, with the state taken from the combo by
			// position.
			state = (LB_API2_Declarations.FEATURE_STATE) cboSetTTLTriggerOutEnabled.SelectedIndex;

			int retval; 

			retval = LB_API2_Declarations.LB_SetTTLTriggerOutEnabled(addr, state);

			if (retval > 0)
			{
				lblSetTTLTriggerOutEnabled.Text = MSG_SUCCESS;
			}
			else
			{
				lblSetTTLTriggerOutEnabled.Text = MSG_FAILED;
			}
		}

		private void btnGetTTLTriggerOutEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetTTLTriggerOutEnabled(addr, ref state);

			if (retval > 0)
			{
				lblGetTTLTriggerOutEnabled.Text = state.ToString() + ": Success";
			}
			else
			{
				lblGetTTLTriggerOutEnabled.Text = MSG_FAILED;
			}
		}

		private void btnSetTTLTriggerOutInverted_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state;
			
			// Output inversion is set on its own, separately from whether the output is enabled.
			state = (LB_API2_Declarations.FEATURE_STATE) cboSetTTLTriggerOutInverted.SelectedIndex;

			int retval; 

			retval = LB_API2_Declarations.LB_SetTTLTriggerOutInverted(addr, state);

			if (retval > 0)
			{
				lblSetTTLTriggerOutInverted.Text = MSG_SUCCESS;
			}
			else
			{
				lblSetTTLTriggerOutInverted.Text = MSG_FAILED;
			}
		}

		private void btnGetTTLTriggerOutInverted_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetTTLTriggerOutInverted(addr, ref state);

			if (retval > 0)
			{
				lblGetTTLTriggerOutInverted.Text = state.ToString() + ": Success";
			}
			else
			{
				lblGetTTLTriggerOutInverted.Text = MSG_FAILED;
			}
		}
		//TTL Trigger In Time Out

		private void btnSetTTLTriggerInTimeOut_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			// Converting decimal to int drops the fraction toward zero, so 150.9 on the control is
			// sent as 150.
			int timeOut = (int) udSetTTLTriggerInTimeOut.Value;

			int retval; 

			retval = LB_API2_Declarations.LB_SetTTLTriggerInTimeOut(addr, timeOut);

			if (retval > 0)
				lblSetTTLTriggerInTimeOut.Text = MSG_SUCCESS;
			else
				lblSetTTLTriggerInTimeOut.Text = MSG_FAILED;
		}

		private void btnGetTTLTriggerInTimeOut_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			int timeOut = 0;

			int retval; 

			retval = LB_API2_Declarations.LB_GetTTLTriggerInTimeOut(addr, ref timeOut);

			// Example: a timeout of 250 shows as "250 msec :" followed by the success message.
			if (retval > 0)
				lblGetTTLTriggerInTimeOut.Text = String.Format("{0:D} msec :", timeOut) + MSG_SUCCESS;
			else
				lblGetTTLTriggerInTimeOut.Text = MSG_FAILED;
		}

		//Recorder Out Setup

		private void btnSetRecorderOutSetup_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			// Both recorder levels are read from their own controls and sent in dBm together in
			// one call.
			double level0 = (double) udSetRecorderOutSetup_Zero.Value;
			double level1 = (double) udSetRecorderOutSetup_One.Value;
			LB_API2_Declarations.PWR_UNITS units = LB_API2_Declarations.PWR_UNITS.DBM;
			
			int retval; 

			retval = LB_API2_Declarations.LB_SetRecorderOutSetup(addr, level0, level1, units);

			if (retval > 0)
				lblSetRecorderOutSetup.Text = MSG_SUCCESS;
			else
				lblSetRecorderOutSetup.Text = MSG_FAILED;
		}

		private void btnGetRecorderOutSetup_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			double level0 = 0;
			double level1 = 0;
			LB_API2_Declarations.PWR_UNITS units = LB_API2_Declarations.PWR_UNITS.DBM;
			
			int retval; 

			retval = LB_API2_Declarations.LB_GetRecorderOutSetup(addr, ref level0, ref level1, ref units);

			// Example: levels 1 and 2.5 in DBM show as "1.000 :2.500 :DBM: Success".
			if (retval > 0)
				lblGetRecorderOutSetup.Text = String.Format("{0:F3} :", level0) + 
											  String.Format("{0:F3} :", level1)  + units.ToString() + ": Success";
			else
				lblGetRecorderOutSetup.Text = MSG_FAILED;
		}
		
		//Recorder Out Enabled

		private void btnSetRecorderOutEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state;
			
			state = (LB_API2_Declarations.FEATURE_STATE) cboSetRecorderOutEnabled.SelectedIndex;

			int retval; 

			retval = LB_API2_Declarations.LB_SetRecorderOutEnabled(addr, state);

			if (retval > 0)
			{
				lblSetRecorderOutEnabled.Text = MSG_SUCCESS;
			}
			else
			{
				lblSetRecorderOutEnabled.Text = MSG_FAILED;
			}
		}

		private void btnGetRecorderOutEnabled_Click(object sender, EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FEATURE_STATE state = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
			
			int retval;

			retval = LB_API2_Declarations.LB_GetRecorderOutEnabled(addr, ref state);

			if (retval > 0)
			{
				// This getter writes " : Success" with a space before the colon, unlike the other
				// feature getters.
				lblGetRecorderOutEnabled.Text = state.ToString() + " : Success";
			}
			else
			{
				lblGetRecorderOutEnabled.Text = MSG_FAILED;
			}
		}

		private void btnPPInitializeSensor_Addr_Click(object sender, EventArgs e)
		{
			// Refresh shows the wait message before the synchronous initialization call runs;
			// success needs a return of 1 or more.
			lblPPInitializeSensor_Addr.Text = MSG_PLEASE_WAIT;
			lblPPInitializeSensor_Addr.Refresh();
			int retval = LB_API2_Declarations.LB_InitializeSensor_Addr(currAddr);
			if (retval >= 1)
				lblPPInitializeSensor_Addr.Text = MSG_SUCCESS;
			else
				lblPPInitializeSensor_Addr.Text = MSG_FAILED;

		}

		private void btnPP_GetTraceLength_Click(object sender, EventArgs e)
		{
			// The local copy hides the field of the same name for the rest of this method, and the
			// PP handlers below do the same.
			int currAddr = this.currAddr;

			// The trace length is the return value itself, so any value below 1 is read as
			// failure, not as a length.
			int retval =  LB_API2_Declarations.PP_GetTraceLength(currAddr);

			if (retval < 1)
			{
				lblPP_GetTraceLength.Text = MSG_FAILED;
				lblPP_GetTraceLength_Tr.Text = MSG_FAILED;
			}
			else
			{
				// Both labels get the same text, for example "500 : Success" for a length of 500.
				lblPP_GetTraceLength.Text = retval.ToString() + " : Success";
				lblPP_GetTraceLength_Tr.Text = retval.ToString() + " : Success";
			}

		}

		private void btnPP_GetTraceAvgs_Click(object sender, EventArgs e)
		{
			int retval;
			int avgs =0;
			int currAddr = this.currAddr;

			// Here the return value only signals success, and the number of averages comes back
			// through the ref argument.
			retval =  LB_API2_Declarations.PP_GetTraceAvgs(currAddr, ref avgs);

			if (retval < 1)
				lblPP_GetTraceAvgs.Text = MSG_FAILED;
			else
				lblPP_GetTraceAvgs.Text = avgs.ToString() + " : Success";
		}

		private void btnPP_GetAvgMode_Click(object sender, EventArgs e)
		{
			int retval;
			LB_API2_Declarations.AVG_MODE mode = LB_API2_Declarations.AVG_MODE.AVG_OFF;
			int currAddr = this.currAddr;

			retval =  LB_API2_Declarations.PP_GetAvgMode(currAddr, ref mode);

			// On success the label shows the averaging mode's enum name, and on failure it shows
			// the failure message.
			if (retval < 1)
				lblPP_GetAvgMode.Text = MSG_FAILED;
			else
				lblPP_GetAvgMode.Text = mode.ToString() + " : Success";
		}

		private void btnPP_GetTriggerLevel_Click(object sender, EventArgs e)
		{
			int retval;
			double level = 0;
			int currAddr = this.currAddr;

			// The trigger level is shown in dBm to three decimals, for example "-10.000 dBm : "
			// followed by the success message.
			retval =  LB_API2_Declarations.PP_GetTriggerLevel(currAddr, ref level );

			if (retval < 1)
				lblPP_GetTriggerLevel.Text = MSG_FAILED;
			else
				lblPP_GetTriggerLevel.Text = String.Format("{0:F3} dBm : ", level) + MSG_SUCCESS;
		}

		private void bntPP_GetTriggerSoure_Click(object sender, EventArgs e)
		{
			int retval;
			LB_API2_Declarations.TRIGGER_SOURCE source = LB_API2_Declarations.TRIGGER_SOURCE.INT_AUTO_LEVEL ;
			int currAddr = this.currAddr;

			// On success the label shows the trigger source's enum name; the starting value
			// INT_AUTO_LEVEL only satisfies the ref rule.
			retval =  LB_API2_Declarations.PP_GetTriggerSoure(currAddr, ref source);

			if (retval < 1)
				lblPP_GetTriggerSoure.Text = MSG_FAILED;
			else
				lblPP_GetTriggerSoure.Text = source.ToString() + " : Success";
		}

		private void btnPP_GetFilter_Click(object sender, EventArgs e)
		{
			int retval;
			LB_API2_Declarations.FLT_CO_FREQ filter = LB_API2_Declarations.FLT_CO_FREQ.FLT_UNK;
			int currAddr = this.currAddr;

			// FLT_UNK is the starting value, and on success the label shows the filter name
			// returned by the call.
			retval =  LB_API2_Declarations.PP_GetFilter(currAddr, ref filter);

			if (retval < 1)
				lblPP_GetFilter.Text = MSG_FAILED;
			else
				lblPP_GetFilter.Text = filter.ToString() + " : Success";
		}

		private void btnPP_GetPoles_Click(object sender, EventArgs e)
		{
			int retval;
			LB_API2_Declarations.FLT_POLES poles = LB_API2_Declarations.FLT_POLES.ONE_POLE ;
			int currAddr = this.currAddr;

			// On success the label shows the pole setting's enum name, for example ONE_POLE if the
			// call leaves it unchanged.
			retval =  LB_API2_Declarations.PP_GetPoles(currAddr, ref poles);

			if (retval < 1)
				lblPP_GetPoles.Text = MSG_FAILED;
			else
				lblPP_GetPoles.Text = poles.ToString() + " : Success";
		}

		private void btnPP_GetSweepDelay_Click(object sender, EventArgs e)
		{
			int retval;
			int delay = 0;
			int currAddr = this.currAddr;

			// The delay is shown as a bare integer, with no units added.
			retval =  LB_API2_Declarations.PP_GetSweepDelay(currAddr, ref delay );

			if (retval < 1)
				lblPP_GetSweepDelay.Text = MSG_FAILED;
			else
				lblPP_GetSweepDelay.Text = delay.ToString() + " : Success";	
		}

		private void btnGetSweepDelayMode_Click(object sender, EventArgs e)
		{
			int retval;
			int mode = 0;
			int currAddr = this.currAddr;

			retval =  LB_API2_Declarations.PP_GetSweepDelayMode(currAddr, ref mode );

			if (retval < 1)
				lblGetSweepDelayMode.Text = MSG_FAILED;
			else
			{
				// A mode of 0 shows OFF, and any other value, including negatives, shows ON.
				if (mode == 0)
					lblGetSweepDelayMode.Text = "OFF : Success";	
				else
					lblGetSweepDelayMode.Text = "ON : Success";	
			}
		}

		private void btnGetSweepTime_Click(object sender, EventArgs e)
		{
			int retval;
			int time = 0;
			int currAddr = this.currAddr;

			// The sweep time is shown as an integer followed by " usec".
			retval =  LB_API2_Declarations.PP_GetSweepTime(currAddr, ref time );

			if (retval < 1)
				lblGetSweepTime.Text = MSG_FAILED;
			else
				lblGetSweepTime.Text = time.ToString() + " usec : Success";	
		}

		private void btnPP_SetTraceAvgs_Click(object sender, EventArgs e)
		{
			int retval;
			// The decimal-to-int conversion drops the fraction, so 16.7 on the control sends 16
			// averages.
			int avgs = (int) udPP_SetTraceAvgs_Avgs.Value;
			int currAddr = this.currAddr;

			retval = LB_API2_Declarations.PP_SetTraceAvgs(currAddr, avgs);

			if (retval < 1)
				lblPP_SetTraceAvgs.Text = MSG_FAILED;
			else
				lblPP_SetTraceAvgs.Text = MSG_SUCCESS;
		}

		private void btnPP_SetAvgMode_Click(object sender, EventArgs e)
		{
			int retval;
			// The combo index is cast to AVG_MODE by position, so the combo items must follow the
			// enum's numeric order.
			LB_API2_Declarations.AVG_MODE mode = (LB_API2_Declarations.AVG_MODE)cboPP_SetAvgMode.SelectedIndex;
			int currAddr = this.currAddr;

			retval = LB_API2_Declarations.PP_SetAvgMode(currAddr, mode);

			if (retval < 1)
				lblPP_SetAvgMode.Text = MSG_FAILED;
			else
				lblPP_SetAvgMode.Text = MSG_SUCCESS;
		}

		private void btnPP_SetTriggerLevel_Click(object sender, EventArgs e)
		{
			int retval;
			// The level is sent as a double with no units argument; the matching getter displays
			// it in dBm.
			double level = (double) udPP_SetTriggerLevel_Level.Value;
			int currAddr = this.currAddr;

			retval = LB_API2_Declarations.PP_SetTriggerLevel(currAddr, level);

			if (retval < 1)
				lblPP_SetTriggerLevel.Text = MSG_FAILED;
			else
				lblPP_SetTriggerLevel.Text = MSG_SUCCESS;
		}
	}
}
