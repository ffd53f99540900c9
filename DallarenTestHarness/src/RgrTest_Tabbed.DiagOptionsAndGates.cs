/*
 * Event handlers for a test form's diagnostic, option, gate, marker, sweep and burst controls.
 * Most handlers read the selected device from shared form fields (currAddr, currIdx, currSN,
 * currGateIdx, currMarkerIdx) and call one or more LB_API2_Declarations or LB_Proprietary
 * functions. Those functions return an integer result, where a value of 1 or more means success,
 * and pass their outputs back through ref parameters, so handlers check the result before showing
 * any output. Two timers repeat work: tmrDiagCW calls MeasureOnce, which inMeasurement guards, and
 * tmrContSweep calls TakeASweep, which updates the pass and fail counters. Model and serial number
 * writes need a numeric password and a manual sensor reconnect before the new value is read back
 * to confirm it.
 */
using System;
using System.Windows.Forms;

namespace Dallaren_TestHarness
{
	public partial class RgrTest_Tabbed : System.Windows.Forms.Form
	{
		private void btnLB_SetModelNumber_Click(object sender, System.EventArgs e)
		{
			int passWord = default(int);
			// The password must parse as an integer; text such as "12a" stops here before any
			// device call is made.
			if (!int.TryParse (txtPassWord.Text, out passWord)) {
				MessageBox.Show ("Invalid password");
				return;
			}
			passWord = System.Convert.ToInt32(txtPassWord.Text);

			// currSN identifies the target device for the model number write, so a device must
			// already be selected.
			string serialNo = currSN;
			if (serialNo == null) {
				MessageBox.Show ("Select a device and retry");
				return;
			}
			// Only a length of exactly 6 gets past this check; for example, a 5- or 7-character
			// serial is rejected.
			if ((serialNo.Length < 6  ||  serialNo.Length > 6)) {
				MessageBox.Show ("Serial number must be exactly 6 characters...re-enter the serial number and retry");
				return;
			}

			// Combo indexes 0 through 35 map one-to-one onto model enum values in the order listed
			// below. An index above 35 matches no case and leaves mn at MNUknwn.
			LB_API2_Declarations.MODEL_NUMBER mn = LB_API2_Declarations.MODEL_NUMBER.MNUknwn;
			if (cboLB_SetModelNumber.SelectedIndex >= 0) {
				switch (cboLB_SetModelNumber.SelectedIndex) {
				case 0:
					mn = LB_API2_Declarations.MODEL_NUMBER.MNUknwn;
					break;
				case 1:
					mn = LB_API2_Declarations.MODEL_NUMBER.LB4xxA;
					break;
				case 2:
					mn = LB_API2_Declarations.MODEL_NUMBER.LB478A;
					break;
				case 3:
					mn = LB_API2_Declarations.MODEL_NUMBER.LB479A;
					break;
				case 4:
					mn = LB_API2_Declarations.MODEL_NUMBER.LB480A;
					break;
				case 5:
					mn = LB_API2_Declarations.MODEL_NUMBER.LB559A;
					break;
				case 6:
					mn = LB_API2_Declarations.MODEL_NUMBER.LB579A;
					break;
				case 7:
					mn = LB_API2_Declarations.MODEL_NUMBER.LB589A;
					break;
				case 8:
					mn = LB_API2_Declarations.MODEL_NUMBER.LB679A;
					break;
				case 9:
					mn = LB_API2_Declarations.MODEL_NUMBER.LB680A;
					break;
				case 10:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8888A;
					break;
				case 11:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8551A;
					break;
				case 12:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8552A;
					break;
				case 13:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8553A;
					break;
				case 14:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8554A;
					break;
				case 15:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8555A;
					break;
				case 16:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8888B;
					break;
				case 17:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8551B;
					break;
				case 18:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8552B;
					break;
				case 19:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8553B;
					break;
				case 20:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8554B;
					break;
				case 21:
					mn = LB_API2_Declarations.MODEL_NUMBER.GT8555B;
					break;
				case 22:
					mn = LB_API2_Declarations.MODEL_NUMBER.SPS8;
					break;
				case 23:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM4110;
					break;
				case 24:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM4120;
					break;
				case 25:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM5110;
					break;
				case 26:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM5120;
					break;
				case 27:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM3110;
					break;
				case 28:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM3120;
					break;
				case 29:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM3310;
					break;
				case 30:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM3320;
					break;
				case 31:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM3510;
					break;
				case 32:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM4410;
					break;
				case 33:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM4320;
					break;
				case 34:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM5410;
					break;
				case 35:
					mn = LB_API2_Declarations.MODEL_NUMBER.PSM5320;
					break;
				}
			} else {
				MessageBox.Show ("Select an option value and retry");
				return;
			}

			// A positive result only means the write call was accepted. The new model is confirmed
			// later by reading it back after the sensor is reconnected.
			int rslt = LB_Proprietary.LB_SetModelNumber(serialNo, passWord, mn);
			if (rslt > 0) {
				// The modal box holds the handler until the user has physically reconnected the
				// sensor, so the read-back below queries the re-enumerated device.
				MessageBox.Show ("Disconnect and reconnect the sensor...then click OK");
				LB_API2_Declarations.MODEL_NUMBER thisMn = LB_API2_Declarations.MODEL_NUMBER.MNUknwn;
				rslt = LB_API2_Declarations.LB_GetModelNumber_SN(serialNo, ref thisMn);
				// The write counts as successful only if the read-back call succeeds and returns
				// the same enum value that was requested. Otherwise the label shows whatever model
				// was read back.
				if (rslt > 0 && mn == thisMn)
					lblLB_SetModelNumber.Text = "Success: " + thisMn.ToString();
				else
					lblLB_SetModelNumber.Text = "Failed: " + thisMn.ToString();
			} else {
				lblLB_SetModelNumber.Text = MSG_FAILED;
			}
		}

		private void btnLB_SetSerialNumber_Click(object sender, System.EventArgs e)
		{
			// Any exception thrown during the write, the prompts or the read-back ends in the
			// catch block, which shows the failed message.
			try {
				int passWord = default(int);
				if (!int.TryParse (txtPassWord.Text, out passWord)) {
					MessageBox.Show (
						"Invalid password...enter password and retry!",
						"Change Serial Number",
						MessageBoxButtons.OK,
						MessageBoxIcon.Exclamation
					);
					return;
				}
				passWord = System.Convert.ToInt32(txtPassWord.Text);

				string newSN = txtLB_SetSerialNumber.Text;
				if ((newSN.Length != 6)) {
					MessageBox.Show (
						"Serial number must be exactly 6 characters...\nre-enter serial number and retry",
						"Change Serial Number",
						MessageBoxButtons.OK,
						MessageBoxIcon.Exclamation
					);
					return;
				}

				// This write targets the device by its index currIdx, not by serial number,
				// because the serial is the value being changed.
				int rslt = LB_Proprietary.LB_SetSerialNumber(currIdx, passWord, newSN);
				if (rslt < 1) {
					MessageBox.Show (
						"Error occurred while setting the serial number...",
						"Change Serial Number",
						MessageBoxButtons.OK,
						MessageBoxIcon.Exclamation
					);
					lblLB_SetSerialNumber.Text = MSG_FAILED;
					return;
				}

				// The prompt blocks until the user has reconnected the sensor and finished any
				// new-hardware steps, so the read-back below sees the device under its new serial.
				MessageBox.Show (
					"Follow the process as shown below\n\n" +
					"1. Disconnect, reconnect sensor\n" +
					"2. Wait for system to show \"New Hardware Found\" dialog\n\n" +
					"    ...if a dialog box appears continue with step 3, otherwise\n" +
					"    ...skip to step 5\n\n" +
					"3. Respond to dialog prompts in \"New Hardware Found\"\n" +
					"4. Wait for hardware ready to use message\n" +
					"5. Click OK...",
					"Change Serial Number",
					MessageBoxButtons.OK,
					MessageBoxIcon.Exclamation
				);

				// The read-back fills a 6-byte buffer through a ref to its first element. Those
				// bytes are decoded as ASCII for the success label.
				System.Text.ASCIIEncoding AE = new System.Text.ASCIIEncoding ();
				int idx = currIdx;
				byte[] serialNum = new byte[6];
				rslt = LB_API2_Declarations.LB_GetSerNo_Idx(idx, ref serialNum [0]);
				if (rslt >= 1)
					lblLB_SetSerialNumber.Text = "Success: " + AE.GetString(serialNum);
				else
					lblLB_SetSerialNumber.Text = MSG_FAILED;
			} catch (System.Exception ex) {
				lblLB_SetSerialNumber.Text = MSG_FAILED;
			}
		}

		private void btnPP_SetTriggerOut_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			// The combo index is cast straight to the enum, so the combo item order must match the
			// enum's numeric values. With nothing selected, -1 is passed as the mode.
			LB_API2_Declarations.TRIGGER_OUT_MODE trgOut = (LB_API2_Declarations.TRIGGER_OUT_MODE)cboPP_SetTriggerOut.SelectedIndex;
			int rslt = LB_API2_Declarations.PP_SetTriggerOut(addr, trgOut);
			if (rslt < 1)
				lblPP_SetTriggerOut.Text = MSG_FAILED;
			else
				lblPP_SetTriggerOut.Text = MSG_SUCCESS;
		}

		private void btnPP_GetTriggerOut_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			// The starting value is replaced by the device's mode on success. It is only displayed
			// when the call reports success.
			LB_API2_Declarations.TRIGGER_OUT_MODE trgOut = LB_API2_Declarations.TRIGGER_OUT_MODE.TRG_OUT_DISABLED;
			int rslt = LB_API2_Declarations.PP_GetTriggerOut(addr, ref trgOut);
			if (rslt < 1)
				lblPP_GetTriggerOut.Text = MSG_FAILED;
			else
				lblPP_GetTriggerOut.Text = "Success: " + trgOut.ToString();
		}

		private void btnPP_GetGateOverShoot_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			// Works on the gate chosen elsewhere on the form through currGateIdx. The overshoot is
			// shown to 3 decimals, for example 0.4567 shows as "0.457 dB".
			int idx = currGateIdx;
			double amp = 0.0;
			int rslt = LB_API2_Declarations.PP_GetGateOverShoot(addr, idx, ref amp);
			if (rslt > 0)
				lblPP_GetGateOverShoot.Text = MSG_SUCCESS + ": " + string.Format ("{0:F3} dB", amp);
			else
				lblPP_GetGateOverShoot.Text = MSG_FAILED;
		}

		private void btnLB_DriverVersion_Click(object sender, System.EventArgs e)
		{
			// The driver version integer is shown as returned, with no success check.
			int ver = LB_API2_Declarations.LB_DriverVersion();
			lblLB_DriverVersion.Text = ver.ToString();
		}

		private void btnPP_GetGatePulsePower_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			int idx = currGateIdx;
			double Pwr = 0.0;
			// Same gate selection and formatting as the overshoot query, but it reads pulse power
			// for the selected gate.
			int rslt = LB_API2_Declarations.PP_GetGatePulsePower(addr, idx, ref Pwr);
			if (rslt > 0)
				lblPP_GetGatePulsePower.Text = MSG_SUCCESS + ": " + string.Format ("{0:F3} dB", Pwr);
			else
				lblPP_GetGatePulsePower.Text = MSG_FAILED;
		}

		//Diagnostic Power tab page
		private void btnLB_DiagCW_Click(object sender, System.EventArgs e)
		{
			// A manual measurement is taken only while the continuous timer is off. While it runs,
			// the timer's ticks drive MeasureOnce instead.
			if (!tmrDiagCW.Enabled)MeasureOnce();
		}

		private void btnClr_Click(object sender, System.EventArgs e)
		{
			lstDiagRslt.Items.Clear();
		}

		/// <summary>
		/// Converts dBm to watts as 10^(dBm/10) mW; for example, 30 dBm gives 1000 mW, which is 1
		/// W.
		/// </summary>
		private double DBM2WATTS(double DBM){return Math.Pow (10.0, DBM / 10.0) * 0.001;}

		/// <summary>
		/// The inverse of DBM2WATTS; for example, 0.001 W gives 10·log10(1), which is 0 dBm.
		/// </summary>
		private double WATTS2DBM(double WATTS){ return 10.0 * Math.Log10 (WATTS / 0.001);}

		/// <summary>
		/// Takes one CW diagnostic reading, formats every output into one space-separated line, and
		/// sends that line to a log file, to lstDiagRslt, or to both, as the checkboxes select.
		/// </summary>
		private void MeasureOnce()
		{
			int addr = currAddr;
			int rslt = 0;
			// The starting values are overwritten by LB_DiagCW through its ref parameters. The
			// result code is not checked, so whatever the call leaves in these variables is
			// printed.
			double peak = 100.0; //Peak power, dBm
			double pwr = 0.0; //Average power, Watts
			double freqHI = 0.0; //Actual detected center frequency HI, Hz
			double freqLO = 0.0; //Actual detected center frequency LO, Hz
			double tx_sens = 0.0; //Actual detected transmitted sensitivity, Watts
			double min = 0.0; //Minimum power, dBm
			double avgwout = 0.0; //Average power without transmit sensitivity corrections, Watts
			double freqstddevHI = 0.0; //FStdDev, Standard deviation of frequency HI, Hz
			double freqstddevLO = 0.0;//FStdDev, Standard deviation of frequency LO, Hz
			double freqstddevdiff = 0.0;//Frequency stability, first difference method, Hz
			double TempC = 100.0; // Temp in celsius
			double TempF = 0.0; //Temp in F
			int numavgs;

			string message;
			numavgs = (int)udAverages.Value;

			// inMeasurement stops a second measurement from starting before the first has
			// finished. For example, a timer tick handled while the error message box below is
			// pumping messages is ignored.
			if (!inMeasurement) {
				inMeasurement = true;
				rslt = LB_API2_Declarations.LB_DiagCW (addr, numavgs, ref pwr, ref avgwout, ref freqHI, ref freqLO, ref peak,
					ref min, ref tx_sens, ref freqstddevHI, ref freqstddevLO, ref freqstddevdiff, ref TempC, ref TempF);

				// The field order is peak, min, average, average without corrections, freqHI,
				// freqLO, TempC, TempF, tx_sens, then the three frequency deviations. dBm and
				// temperature values get 3 decimals, and watts and hertz values are rounded to
				// whole numbers.
				message = peak.ToString ("##0.000") + "   " + min.ToString ("##0.000") + "   " + pwr.ToString ("####0") + "   " + avgwout.ToString ("####0") + 
                    "   " + freqHI.ToString ("####0") + "   " + freqLO.ToString ("####0") + "   " + TempC.ToString ("##0.000") + "   " + TempF.ToString ("##0.000") +
                    "   " + tx_sens.ToString ("####0") + "   " + freqstddevHI.ToString ("####0") + "   " + freqstddevLO.ToString ("####0") + "   " + freqstddevdiff.ToString ("####0");

				if (chkLog2File.Checked) {
					string logPath = txtPath.Text + "\\" + txtFileName.Text;
					try {
						System.IO.TextWriter outputWR;
						// In continuous mode the first write passes append=false, which truncates
						// the file, because chkContinuousDiag_CheckedChanged resets
						// overWriteComplete to false. Setting it to true then makes every later
						// tick append.
						if (tmrDiagCW.Enabled) {
							//this will overwrite contents for a diag sweep
							outputWR = new System.IO.StreamWriter (logPath, overWriteComplete);
							//now continue to store data at the end of the file
							overWriteComplete = true;
						} else {
							//append or create new is specified by the radio buttons
							outputWR = new System.IO.StreamWriter (logPath, rbAppend.Checked);
						}
						// Each log line holds the date, the time of day and the measurement line,
						// separated by tabs.
						outputWR.WriteLine (DateTime.Now.Date.ToString("yyyy/dd/MM") + "\t" + DateTime.Now.TimeOfDay.ToString() + "\t" + message);
						outputWR.Flush ();
						outputWR.Close ();
						outputWR.Dispose ();
					} catch (System.Exception ex) {
						MessageBox.Show (
							"Unable to open file...",
							"Write Data to File",
							MessageBoxButtons.OK,
							MessageBoxIcon.Hand
						);
					}
				}

				if (chkLogToList.Checked) {
					lstDiagRslt.Items.Add (message);
					// The number of visible rows is the client height divided by the item height.
					// For example, with 160 px and 16 px there are 10 rows, so 25 items set
					// TopIndex to 15 and the newest item stays in view.
					if (lstDiagRslt.Items.Count - lstDiagRslt.ClientRectangle.Height / lstDiagRslt.GetItemHeight (0) > 0)
						lstDiagRslt.TopIndex = lstDiagRslt.Items.Count - lstDiagRslt.ClientRectangle.Height / lstDiagRslt.GetItemHeight (0);
				}
				// The flag is cleared only at the end of the guarded block, so a second call made
				// before this point does nothing.
				inMeasurement = false;
			}
		}

		private void tmrDiagCW_Tick(object sender, System.EventArgs e)
		{
			// Each tick takes one reading. The interval is set from the averages count in the
			// handlers below.
			MeasureOnce ();
		}

		private void btnNewDefault_Click(object sender, System.EventArgs e)
		{
			// Builds a name in the form serial_YYYYMMDD_HHMMSS.txt from the current serial and the
			// local clock, zero-padding each part to two digits.
			txtFileName.Text = currSN + "_" + DateTime.Now.Year.ToString () +
                DateTime.Now.Month.ToString ("00") + DateTime.Now.Day.ToString ("00") + "_" +
                DateTime.Now.Hour.ToString ("00") + DateTime.Now.Minute.ToString ("00") +
				DateTime.Now.Second.ToString ("00") + ".txt";
		}

		private void btnBrowse_Click(object sender, System.EventArgs e)
		{
			brwsPath.ShowDialog ();
			// The selected path is copied even if the dialog is cancelled, in which case it may be
			// unchanged or empty.
			txtPath.Text = brwsPath.SelectedPath;
		}

		private void chkContinuousDiag_CheckedChanged(object sender, System.EventArgs e)
		{
			// The timer interval in ms is half the averages count, with a floor of 100. For
			// example, 1000 averages give 500 ms, and 150 averages give 75, which is raised to
			// 100.
			tmrDiagCW.Interval = (int)((double)udAverages.Value / 2);
			if (tmrDiagCW.Interval < 100)
				tmrDiagCW.Interval = 100;
			tmrDiagCW.Enabled = chkContinuousDiag.Checked;
			// Clearing this flag makes the next continuous write in MeasureOnce overwrite the log
			// file.
			overWriteComplete = false;
		}

		private void udAverages_ValueChanged(object sender, System.EventArgs e)
		{
			// Keeps the running timer's interval in step when the averages count changes, using
			// the same half-count rule and 100 ms floor.
			tmrDiagCW.Interval = (int)((double)udAverages.Value / 2);
			if (tmrDiagCW.Interval < 100)
				tmrDiagCW.Interval = 100;
		}

		private void btnPP_GetPulseEdgesPosition_Click(object sender, System.EventArgs e)
		{
			int rslt = 0;
			int addr = currAddr;
			// The decimal up-down value is truncated toward zero when cast to int, so -3.7 is
			// passed as -3.
			int AmpLevelDb = (int)udPulseEdgesPos.Value;
			int leftPos = 0;
			int rightPos = 0;
			rslt = LB_API2_Declarations.PP_GetPulseEdgesPosition (addr, AmpLevelDb, ref leftPos, ref rightPos);
			string txtResult;
			if (rslt > 0) {
				txtResult = "Left: " + leftPos.ToString ("#####0") + "    Right: " + rightPos.ToString ("#####0");
			} else {
				txtResult = "Error - PP_GetPulseEdgesPosition";
			}
			lblPulseEdgesPos.Text = txtResult;
		}

		private void btnPP_GetPulseEdgesTime_Click(object sender, System.EventArgs e)
		{
			int rslt = 0;
			int addr = currAddr;
			// Unlike the position query, the level is passed as a double, so its fractional part
			// is kept.
			double AmpLevelDb = (double)udPulseEdgesTime.Value;
			double LeftPosTime = 0;
			double RightPosTime = 0;
			rslt = LB_API2_Declarations.PP_GetPulseEdgesTime (addr, AmpLevelDb, ref LeftPosTime, ref RightPosTime);
			string txtResult;
			if (rslt > 0) {
				// Edge times are shown to 3 decimals with a "usec" suffix.
				txtResult = "Left: " + LeftPosTime.ToString ("#####0.000") + "usec    Right: " + RightPosTime.ToString ("#####0.000") + "usec";
			} else {
				txtResult = "Error - PP_GetPulseEdgesTime";
			}
			lblPulseEdgesTime.Text = txtResult;
		}

		private void btnGetMarkerPosition_Click(object sender, System.EventArgs e)
		{
			int rslt;
			double amp = 0.0;
			int addr = currAddr;
			int mrkr = currMarkerIdx;
			int pos = 0;
			// The marker's position is read first. Its amplitude is read only if that succeeds,
			// and both must succeed before the label shows anything but the failure text.
			rslt = LB_API2_Declarations.PP_GetMarkerPosition (addr, mrkr, ref pos);
			if (rslt > 0) {
				rslt = LB_API2_Declarations.PP_GetMarkerAmp (addr, mrkr, ref amp);
				if (rslt > 0)
					lblGetMarkerPosition.Text = pos.ToString () + "  " + amp.ToString ("##0.0##");
				else
					lblGetMarkerPosition.Text = MSG_FAILED;
			} else
				lblGetMarkerPosition.Text = MSG_FAILED;	
		}

		private void button2_Click_2(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			int mrkr = currMarkerIdx;
			double pos = 0.0;
			// Same two-step read as the position handler, but the marker location is read as a
			// time value.
			int rslt = LB_API2_Declarations.PP_GetMarkerPositionTime (addr, mrkr, ref pos);
			if (rslt > 0) {
				double amp = 0.0;
				rslt = LB_API2_Declarations.PP_GetMarkerAmp (addr, mrkr, ref amp);
				if (rslt > 0) {
					lblGetMarkerTime.Text = pos.ToString ("##0.00### usec") + ":   " + amp.ToString ("##0.0##");
				} else
					lblGetMarkerTime.Text = MSG_FAILED;
			} else
				lblGetMarkerTime.Text = MSG_FAILED;
		}
		
		private void button1_Click_1(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			int rslt = 0;
			// The coefficient store result is kept in rslt but not shown.
			rslt = LB_API2_Declarations.LB_DiagStoreCoeff(addr);
		}

		private void button47_Click(object sender, System.EventArgs e)
		{
			listBox1.Items.Clear();
		}

		private void button48_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			int rslt;
			// Receives raw low-side and high-side buffers: two temperature values and 126 power
			// values for each side. The arrays are sized before the call for the function to fill.
			double[] LSTemp = new double[2];
			double[] LSPwr = new double[126];
			double[] HSTemp = new double[2];
			double[] HSPwr = new double[126];
			System.Text.StringBuilder clipText = new System.Text.StringBuilder("");
			rslt = LB_API2_Declarations.LB_DiagGetRawBuff(addr, LSTemp, LSPwr, HSTemp, HSPwr);
			clipText.Append(LSTemp[0].ToString("#####0")+"\n");
			clipText.Append(LSTemp[1].ToString("#####0")+"\n");
			listBox1.Items.Add("LSTemp: " + LSTemp[0].ToString ("#####0") + MSG_4_SPC + LSTemp [1].ToString ("#####0"));
			// Steps by 8, so i is 0, 8, ..., 120, giving 16 rows. Rows 0 to 112 print 8 values
			// each, and the row at 120 prints only 6 (indexes 120 to 125) so it stays inside the
			// 126-element array.
			for (long i = 0; i < 126; i += 8) {
				// The clipboard receives only the first value of each row, LSPwr[i], while the
				// list shows the whole row.
				clipText.Append("LS " + i.ToString() + ":    " + LSPwr[i].ToString ("#####0") + "\n");
				if (i < 120)
					listBox1.Items.Add("LSPwr" + i.ToString ("000") + ":     " + LSPwr [i].ToString ("000000 ") + LSPwr [i + 1].ToString ("000000 ") +
					LSPwr [i + 2].ToString ("000000 ") + LSPwr [i + 3].ToString ("000000 ") + LSPwr [i + 4].ToString ("000000 ") +
					LSPwr [i + 5].ToString ("000000 ") + LSPwr [i + 6].ToString ("000000 ") + LSPwr [i + 7].ToString ("000000 "));
				else
					listBox1.Items.Add("LSPwr" + i.ToString ("000") + ":     " + LSPwr [i].ToString ("000000 ") + LSPwr [i + 1].ToString ("000000 ") +
					LSPwr [i + 2].ToString ("000000 ") + LSPwr [i + 3].ToString ("000000 ") + LSPwr [i + 4].ToString ("000000 ") +
					LSPwr [i + 5].ToString ("000000 "));
			}
			clipText.Append(HSTemp[0].ToString("#####0")+"\n");
			clipText.Append(HSTemp[1].ToString("#####0")+"\n");
			listBox1.Items.Add ("");
			listBox1.Items.Add("HSTemp: " + HSTemp[0].ToString ("#####0") + MSG_4_SPC + HSTemp [1].ToString ("#####0"));
			// The high-side buffer uses the same row layout as the low side: 15 rows of 8 values
			// and a last row of 6.
			for (long i = 0; i < 126; i += 8) {
				clipText.Append(HSPwr[i].ToString ("#####0") + "\n");
				if (i < 120)
					listBox1.Items.Add("HSPwr" + i.ToString ("000") + ":    " + HSPwr [i].ToString ("000000 ") + HSPwr [i + 1].ToString ("000000 ") +
					HSPwr [i + 2].ToString ("000000 ") + HSPwr [i + 3].ToString ("000000 ") + HSPwr [i + 4].ToString ("000000 ") +
					HSPwr [i + 5].ToString ("000000 ") + HSPwr [i + 6].ToString ("000000 ") + HSPwr [i + 7].ToString ("000000 "));
				else
					listBox1.Items.Add("HSPwr" + i.ToString ("000") + ":    " + HSPwr [i].ToString ("000000 ") + HSPwr [i + 1].ToString ("000000 ") +
					HSPwr [i + 2].ToString ("000000 ") + HSPwr [i + 3].ToString ("000000 ") + HSPwr [i + 4].ToString ("000000 ") +
					HSPwr [i + 5].ToString ("000000 "));
			}
			// The clipboard ends up holding both temperature pairs and the sampled power values,
			// one per line.
			System.Windows.Forms.Clipboard.Clear();
			System.Windows.Forms.Clipboard.SetText(clipText.ToString());
		}

		private void btnGetDeltaMarkerTime_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			int mrkr = currMarkerIdx;
			double pos = 0.0;
			// Reads the time and amplitude differences for the current marker, using the same
			// two-step success checks as the absolute marker reads.
			int rslt = LB_API2_Declarations.PP_GetMarkerDeltaTime (addr, mrkr, ref pos);
			if (rslt > 0) {
				double amp = 0.0;
				rslt = LB_API2_Declarations.PP_GetMarkerDeltaAmp (addr, mrkr, ref amp);
				if (rslt > 0) {
					lblGetDeltaMarkerTime.Text = pos.ToString ("##0.00### usec") + ":   " + amp.ToString ("##0.0##");
				} else
					lblGetDeltaMarkerTime.Text = MSG_FAILED;
			} else
				lblGetDeltaMarkerTime.Text = MSG_FAILED;
		
		}

		private void cmdSweep_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;

			// sb is replaced on every click, so it holds only the trace from this sweep.
			sb = new System.Text.StringBuilder ();

			lblPP_GetTrace.Text = string.Format(MSG_SENSOR_TRYING_TO_INITALIZE, addr);
			// Refresh repaints the label at once, because the device calls below run on the UI
			// thread and would otherwise delay the repaint until the handler returns.
			lblPP_GetTrace.Refresh ();
			int lbIsSenCon;
			// The sensor is checked for a connection, then initialized, then asked for the trace
			// length. Each step must succeed before the next runs, and any failure writes its own
			// message to the label.
			lbIsSenCon = LB_API2_Declarations.LB_IsSensorConnected_Addr (addr);
			if (lbIsSenCon >= 1) {
                int lbIni = LB_API2_Declarations.LB_InitializeSensor_Addr(addr);
			    if (lbIni >= 1) {
					int tLen = LB_API2_Declarations.PP_GetTraceLength (addr);
					if (tLen > 0) {
						int numPts = 0;
						// The buffer is sized to the reported trace length and passed by ref to
						// its first element. numPts returns how many points were actually written,
						// and only that many are listed.
						trAry = new double[tLen];
						lbIni = LB_API2_Declarations.PP_GetTrace (addr, ref trAry [0], tLen, ref numPts);
						if (!(lbIni < 1)) {
							lblPP_GetTrace.Text = string.Format(MSG_GET_TRACE_SUCCEEDED, addr, tLen, numPts);
							lstPP_GetTrace.Items.Clear ();
							lstPP_GetTrace.Items.Add ("  Idx      Amp(dBm)");
							for (int i = 0; i < numPts; ++i) {
								// Each row shows the index right-aligned in 6 characters and the
								// amplitude in 12 characters with 3 decimals.
								lstPP_GetTrace.Items.Add (string.Format ("{0,6:d}{1,12:F3}", i, trAry [i]));
								sb.Append (i);
								sb.Append ('\t');
								sb.Append (trAry[i]);
								sb.Append ('\n');
                            }
						} else {
							lblPP_GetTrace.Text = string.Format(MSG_GET_TRACE_ERROR, addr);
						}
					} else {
						lblPP_GetTrace.Text = string.Format(MSG_TRACE_LENGTH_ERROR, addr);
					}
				} else {
					lblPP_GetTrace.Text = string.Format(MSG_SENSOR_FAILED_INITIALIZATION, addr);
				}
			} else {
				lblPP_GetTrace.Text = string.Format(MSG_SENSOR_IS_NOT_CONNECTED, addr);
			}
		}

		private void TakeASweep()
		{
			int addr = currAddr;
			int rslt = 0;
			// Rnd returns a value in [0, 1), so this gives a sweep-time index from 0 to 9. The
			// combo therefore needs at least 10 items.
			int swpTmIdx = (int)(10f * Microsoft.VisualBasic.VBMath.Rnd ());
			cboSetSweepTime.SelectedIndex = swpTmIdx;
			// The sweep time sent to the device is the selected combo item converted to an
			// integer.
			int swpTm = System.Convert.ToInt32(cboSetSweepTime.Items[cboSetSweepTime.SelectedIndex]);
			rslt = LB_API2_Declarations.PP_SetSweepTime(addr, swpTm);
			if (rslt < 1)
				lblSetSweepTime.Text = MSG_FAILED;
			else
				lblSetSweepTime.Text = MSG_SUCCESS;

			// Gives a delay from 1 to 10000. For example, a Rnd value of 0.5 gives 5001.
			int swpDly = (int)(10000f * Microsoft.VisualBasic.VBMath.Rnd () + 1f);
			rslt = LB_API2_Declarations.PP_SetSweepDelay (addr, swpDly);
			if (rslt < 1)
				lblPP_SetSweepDelay.Text = MSG_FAILED;
			else {
				lblPP_SetSweepDelay.Text = MSG_SUCCESS;
				// The up-down control is updated only when the device accepts the delay.
				udPP_SetSweepDelay_Delay.Value = swpDly;
			}

			// Picks delay mode 0 or 1 with equal chance. The combo is updated only on success.
			int swpDlyMode = (int)(2f * Microsoft.VisualBasic.VBMath.Rnd ());
			rslt = LB_API2_Declarations.PP_SetSweepDelayMode (addr, swpDlyMode);
			if (rslt < 1)
				lblSetSweepDelayMode.Text = MSG_FAILED;
			else {
				cboSetSweepDelayMode.SelectedIndex = swpDlyMode;
				lblSetSweepDelayMode.Text = MSG_SUCCESS;
			}

			//now grab a sweep
			lblPP_GetTrace.Text = string.Format(MSG_SENSOR_TRYING_TO_INITALIZE, addr);
			lblPP_GetTrace.Refresh();
			int lbIsSenCon;
			lbIsSenCon = LB_API2_Declarations.LB_IsSensorConnected_Addr(addr);
			if (lbIsSenCon >= 1) {
                int lbIni = LB_API2_Declarations.LB_InitializeSensor_Addr(addr);
			    if (lbIni >= 1) {
					rslt = LB_API2_Declarations.PP_GetTraceLength(addr);
					if (rslt > 0) {
						int numPts = 0;
						trAry = new double[rslt];
						rslt = LB_API2_Declarations.PP_GetTrace(addr, ref trAry[0], rslt, ref numPts);
						if (!(rslt < 1)) {
							// The pass and fail counters keep accumulating over timer ticks until
							// one of the radio-button handlers resets them.
							diagSweepPassCntr += 1;
							lblDiagSweepPass.Text = "Success: " + diagSweepPassCntr.ToString();
							lblDiagSweepPass.Refresh();
						} else {
							diagSweepFailCntr += 1;
							lblDiagSweepFail.Text = "Error: " + diagSweepFailCntr.ToString();
							lblDiagSweepFail.Refresh();
						}
					} else {
						// Setup failures before the trace fetch are written to the pass label and
						// do not increase either counter.
						lblDiagSweepPass.Text = string.Format(MSG_TRACE_LENGTH_ERROR, addr);
						lblDiagSweepPass.Refresh();
					}
				} else {
					lblDiagSweepPass.Text = string.Format(MSG_SENSOR_FAILED_INITIALIZATION, addr);
					lblDiagSweepPass.Refresh();
				}
			} else {
				lblDiagSweepPass.Text = string.Format(MSG_SENSOR_IS_NOT_CONNECTED, addr);
				lblDiagSweepPass.Refresh();
			}
		}

		//Diagnostic Sweep tab page
		private void cmdDiagSweep_Click(object sender, System.EventArgs e)
		{
			TakeASweep ();
		}

		private void rbDiagSgl_CheckedChanged(object sender, System.EventArgs e)
		{
			// Switching to single mode stops the timer and re-enables the manual sweep button.
			// Only the pass counter is reset.
			tmrContSweep.Enabled = false;
			cmdDiagSweep.Enabled = true;
			//reset to start with continuous mode
			diagSweepPassCntr = 0;
		}

		private void udDiagSweepInterval_ValueChanged(object sender, System.EventArgs e)
		{
			// The up-down value is used directly as the timer interval in milliseconds.
			tmrContSweep.Interval = (int)udDiagSweepInterval.Value;
		}

		private void tmrContSweep_Tick(object sender, System.EventArgs e)
		{
			TakeASweep ();
		}

		private void rbDiagCont_Click(object sender, System.EventArgs e)
		{
			// Both counters and their labels are reset before the timer starts. The manual button
			// is disabled so that single sweeps cannot run alongside the timer's sweeps.
			diagSweepPassCntr = 0;
			diagSweepFailCntr = 0;
			lblDiagSweepPass.Text = " - success: " + diagSweepPassCntr.ToString();
			lblDiagSweepFail.Text = " - error: " + diagSweepFailCntr.ToString();
			tmrContSweep.Enabled = true;
			cmdDiagSweep.Enabled = false;
		}
		
		//Measure Burst page
		private void button49_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			int rslt;
			int DelayTime = (int)udBurstDelay.Value;
			int BurstTime = (int)udBurstTime.Value;
			// Trigger type 0 is used by default, and 1 when the external-trigger box is checked.
			int TrigType = 0;
			if (chkBurstTrigExt.Checked)
				TrigType = 1;
			// These starting values are shown only if the call fails to report success. In that
			// case the labels show "Error" instead.
			double PeakPwr = -1000.0;
			double AvgPwr = -1000.0;
			double MinPwr = -1000.0;
			// The delay and burst time are passed as integers, truncated from the up-down values.
			rslt = LB_API2_Declarations.LB_MeasureBurst_DBM(addr, DelayTime, BurstTime, TrigType, ref PeakPwr, ref AvgPwr, ref MinPwr);
			if (rslt > 0) {
				lblBurstPeak.Text = PeakPwr.ToString ("###0.0####");
				lblBurstAvg.Text = AvgPwr.ToString ("###0.0####");
				lblBurstMin.Text = MinPwr.ToString ("###0.0####");
			} else {
				lblBurstPeak.Text = "Error";
				lblBurstAvg.Text = "Error";
				lblBurstMin.Text = "Error";
			}
		}

		private void btnPP_GetTimeOut_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			int timeOut = 0;
			int rslt = LB_API2_Declarations.PP_GetTimeOut (addr, ref timeOut);
			if (rslt < 1)
				lblPP_GetTimeOut.Text = MSG_FAILED;
			else {
				// On success the timeout value returned by the device is shown.
				lblPP_GetTimeOut.Text = timeOut.ToString();
			}
		}

		private void btnPP_SetTimeOut_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			int setTo = (int)udPP_SetTimeOut.Value;
			// On success the label echoes the value that was sent, not a value read back from the
			// device.
			int rslt = LB_API2_Declarations.PP_SetTimeOut(addr, setTo);
			if (rslt < 1)
				lblPP_SetTimeOut.Text = MSG_FAILED;
			else
				lblPP_SetTimeOut.Text = setTo.ToString();
		}
		
		private void button50_Click(object sender, System.EventArgs e)
		{
			// The code window is created once and reused, with a reference back to this form.
			// Later clicks just show it again.
			if (frm == null) {
				frm = new frmCode ();
				frm.MainForm = this;
			}
			frm.Show ();
		}

		private void chkAddCode_CheckedChanged(object sender, System.EventArgs e)
		{
			// Checking the box opens the code window through button50, so frm exists before any
			// handler tries to append a snippet.
			if (chkAddCode.Checked)
				button50.PerformClick ();
		}

		private void btnPP_SetTimeOutMode_Click(object sender, System.EventArgs e)
		{
			// The snippet is only appended to the code window when chkAddCode is checked and frm
			// exists. It does not affect the call made below.
			string ccode = @"
int addr = currAddr;
int swpTimeOutMode = (int)cboPP_SetTimeOutMode.SelectedIndex;
int rslt = LB_API2_Declarations.PP_SetAutoTimeOutMode(addr, swpTimeOutMode);
if (rslt < 1)
    lblPP_SetTimeOutMode.Text = MSG_FAILED;
else
    lblPP_SetTimeOutMode.Text = MSG_SUCCESS;
";
			if ((chkAddCode.Checked) && (frm != null))
				frm.AppendText (ccode);
			int addr = currAddr;
			// The combo index is cast straight to FEATURE_STATE, so the combo item order must
			// match the enum's values.
			LB_API2_Declarations.FEATURE_STATE state = (LB_API2_Declarations.FEATURE_STATE)cboPP_SetTimeOutMode.SelectedIndex;
			int rslt = LB_API2_Declarations.PP_SetAutoTimeOutMode(addr, state);
			if (rslt < 1)
				lblPP_SetTimeOutMode.Text = MSG_FAILED;
			else
				lblPP_SetTimeOutMode.Text = MSG_SUCCESS;
		}

		private void btnPP_GetTimeOutMode_Click(object sender, System.EventArgs e)
		{
			// Inside this verbatim string a doubled quote produces a single quote character, so
			// the snippet's last line reads " : Success".
			string ccode = @"
int addr = currAddr;
LB_API2_Declarations.FEATURE_STATE timeOutState = LB_API2_Declarations.FEATURE_STATE.ST_ON;
int rslt = LB_API2_Declarations.PP_GetAutoTimeOutMode(addr, ref timeOutState);
if (rslt < 1)
    lblPP_GetTimeOutMode.Text = MSG_FAILED;
else
    lblPP_GetTimeOutMode.Text = timeOutState.ToString() + "" : Success"";
";
			if ((chkAddCode.Checked) && (frm != null))
				frm.AppendText (ccode);
			int addr = currAddr;
			// ST_ON is only the starting value, and it is overwritten by the device's state on
			// success.
			LB_API2_Declarations.FEATURE_STATE timeOutState = LB_API2_Declarations.FEATURE_STATE.ST_ON;
			int rslt = LB_API2_Declarations.PP_GetAutoTimeOutMode(addr, ref timeOutState);
			if (rslt < 1)
				lblPP_GetTimeOutMode.Text = MSG_FAILED;
			else
				lblPP_GetTimeOutMode.Text = timeOutState.ToString() + " : Success";
		}

		private void chkAutoDraw_CheckedChanged(object sender, System.EventArgs e)
		{
			// The manual draw button is usable only while automatic drawing is off.
			btnDraw.Enabled = !chkAutoDraw.Checked;
		}

		private void tmrContSweep2_Tick(object sender, System.EventArgs e)
		{
			// This timer is stopped before a trace is fetched from this tick; btnPP_GetTrace_Click
			// starts it again while "Draw the next sweep" is checked.
			tmrContSweep2.Enabled = false;
			// The trace handler is called directly with placeholder sender and event arguments.
			btnPP_GetTrace_Click (new object(), new System.EventArgs());
		}

		protected override void Dispose(bool disposing)
		{
			// The designer's component container is disposed only when disposing is true. The base
			// class always runs its own cleanup.
			if (disposing && components != null) {
				components.Dispose();
			}
			base.Dispose(disposing);
		}
    }
}
