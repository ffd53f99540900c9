/*
 * Event handlers for a power-sensor test form that call the LB_API2_Declarations wrapper for the
 * sensor at currAddr: they set sweep, trigger and filter settings, capture a trace, list, copy or
 * plot it, analyse it, and move and read markers. btnPP_GetTrace_Click fills the shared trAry
 * field, which btnCopy_Click lists and copies and btnDraw_Click plots, so neither works until a
 * capture has run. Peak, marker and trace-power handlers work on the library's analysis trace,
 * which the two CurrTrace2AnalysisTrace handlers load, so the expected order is initialise, sweep,
 * load, then analyse. Every marker handler reads currMarkerIdx, which udMkrIdx_ValueChanged keeps
 * in step with udMkrIdx. Each handler writes its result to its own label, and most treat a return
 * below 1 as failure.
 */
using System;
using System.Windows.Forms;
using System.Drawing;

using System.Text;

namespace Dallaren_TestHarness
{
	public partial class RgrTest_Tabbed : System.Windows.Forms.Form
	{
		/// <summary>
		/// Sends the trigger source chosen in cboPP_SetTriggerSoure to the sensor and shows
		/// MSG_SUCCESS or MSG_FAILED.
		/// </summary>
		private void btnPP_SetTriggerSoure_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			// The combo index is cast straight to the enum, so the combo's item order must match
			// the TRIGGER_SOURCE member order. For example, the third item gives enum value 2.
			LB_API2_Declarations.TRIGGER_SOURCE source = (LB_API2_Declarations.TRIGGER_SOURCE)cboPP_SetTriggerSoure.SelectedIndex;
			int retVal;

			retVal = LB_API2_Declarations.PP_SetTriggerSoure(addr, source);

			// Any return below 1, including 0, counts as failure here and in the other setters
			// that follow.
			if (retVal < 1) lblPP_SetTriggerSoure.Text = MSG_FAILED;
			else lblPP_SetTriggerSoure.Text = MSG_SUCCESS;
		}

        /// <summary>
        /// Sets the sweep time from the chosen combo item's value, not from its index.
        /// </summary>
        private void btnPP_SetSweepTime_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			int retVal;

            // With no selection, SelectedIndex is -1 and indexing Items would throw, so the
            // handler stops here with a prompt instead.
            if (cboSetSweepTime.SelectedIndex < 0)
            {
                MessageBox.Show("Select a sweep time before attempting to set the sweep time");
                return;
            }

            // The item itself is converted, so each item must read as a whole number.
            // Convert.ToInt32 throws FormatException on text such as "10 ms".
            int sweepTime = Convert.ToInt32(cboSetSweepTime.Items[cboSetSweepTime.SelectedIndex]);

            retVal = LB_API2_Declarations.PP_SetSweepTime(addr, sweepTime);

            if (retVal < 1) lblSetSweepTime.Text = MSG_FAILED;
            else lblSetSweepTime.Text = MSG_SUCCESS;
		}

		/// <summary>
		/// Sets the filter cut-off from cboPP_SetFilter.
		/// </summary>
		private void btnPP_SetFilter_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			// The enum is offset by one from the combo: the first item (index 0) sends FLT_CO_FREQ
			// value 1, and the fourth item sends 4. Reordering either list shifts every choice.
			LB_API2_Declarations.FLT_CO_FREQ freq = (LB_API2_Declarations.FLT_CO_FREQ)(cboPP_SetFilter.SelectedIndex + 1);
			int retVal;

			retVal = LB_API2_Declarations.PP_SetFilter(addr, freq);

			if (retVal < 1) lblPP_SetFilter.Text = MSG_FAILED;
			else lblPP_SetFilter.Text = MSG_SUCCESS;
		}

		/// <summary>
		/// Sets the filter pole count. Unlike the filter handler, the combo index maps to the
		/// FLT_POLES value with no offset.
		/// </summary>
		private void btnPP_SetPoles_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			LB_API2_Declarations.FLT_POLES pole = (LB_API2_Declarations.FLT_POLES)cboPP_SetPoles.SelectedIndex;
			int retVal;

			retVal = LB_API2_Declarations.PP_SetPoles(addr, pole);

			if (retVal < 1) lblPP_SetPoles.Text = MSG_FAILED;
			else lblPP_SetPoles.Text = MSG_SUCCESS;
		}

		/// <summary>
		/// Sets the sweep delay from the up-down control.
		/// </summary>
		private void btnPP_SetSweepDelay_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			// The control's decimal value is cast to int, so any fraction is dropped toward zero.
			// For example, 12.9 sends 12.
			int delay = (int) udPP_SetSweepDelay_Delay.Value;
			int retVal;

			retVal = LB_API2_Declarations.PP_SetSweepDelay(addr, delay);

			if (retVal < 1) lblPP_SetSweepDelay.Text = MSG_FAILED;
			else lblPP_SetSweepDelay.Text = MSG_SUCCESS;
		}

		/// <summary>
		/// Sends the sweep delay mode as the raw combo index, an int with no enum cast, so item
		/// position is the mode number passed.
		/// </summary>
		private void btnSetSweepDelayMode_Click(object sender, System.EventArgs e)
		{
			int addr = currAddr;
			int delayMode;
			int retVal;

			delayMode = cboSetSweepDelayMode.SelectedIndex;
			retVal = LB_API2_Declarations.PP_SetSweepDelayMode(addr, delayMode);

			if (retVal < 1) lblSetSweepDelayMode.Text = MSG_FAILED;
			else lblSetSweepDelayMode.Text = MSG_SUCCESS;
		}

        /// <summary>
        /// Captures one trace from the sensor into trAry, reporting each stage's outcome in
        /// lblPP_GetTrace, then optionally plots it and arms the continuous-sweep timer.
        /// </summary>
        private void btnPP_GetTrace_Click(object sender, EventArgs e)
        {
            #region Initialize
            int addr = currAddr;
            // sb is a form field shared with btnCopy_Click, and it is reset here on every capture.
            sb = new StringBuilder();

            lblPP_GetTrace.Text = string.Format(MSG_SENSOR_TRYING_TO_INITALIZE, addr);
            // Refresh repaints the label at once, so the "trying" text shows while the blocking
            // calls below run on the UI thread.
            lblPP_GetTrace.Refresh();

            // The stages are nested in order, and each runs only if the one before returned 1 or
            // more. The order is connected check, initialise, length query, then trace read. The
            // first failing stage picks the message.
            if (!(LB_API2_Declarations.LB_IsSensorConnected_Addr(addr) < 1))
            {
                if (!(LB_API2_Declarations.LB_InitializeSensor_Addr(addr) < 1))
                #endregion Initialize
                {
                    #region PP_GetTraceLength
                    // The trace length sizes the buffer. A length of 0 or less stops before any
                    // array is made, and trAry keeps its previous contents.
                    int tLen = LB_API2_Declarations.PP_GetTraceLength(addr);

                    if (tLen > 0)
                    #endregion PP_GetTraceLength
                    {
                        #region PP_GetTrace
                        int setLen = 0;
                        int retVal;
                        int timeout = 0;
                        // A new array replaces trAry on every successful length query, so an
                        // earlier capture is dropped even if the read below fails.
                        trAry = new double[tLen];

                        //Use connected rgr
                        retVal = LB_API2_Declarations.PP_GetTimeOut(addr, ref timeout);
                        // Passing trAry[0] by ref hands the library the start of a contiguous
                        // buffer of tLen doubles to fill. setLen receives the count it reports,
                        // which is shown next to tLen in the success message.
                        retVal = LB_API2_Declarations.PP_GetTrace(addr, ref trAry[0], tLen, ref setLen);

                        if (!(retVal < 1))
                        {
                            lblPP_GetTrace.Text = string.Format(MSG_GET_TRACE_SUCCEEDED, addr, tLen, setLen);
                        }
                        else
                        {
                            lblPP_GetTrace.Text = string.Format(MSG_GET_TRACE_ERROR, addr);
                        }
                        #endregion PP_GetTrace
                    }
                    else
                    {
                        lblPP_GetTrace.Text = string.Format(MSG_TRACE_LENGTH_ERROR, addr);
                    }
                }
                else
                {
                    lblPP_GetTrace.Text = string.Format(MSG_SENSOR_FAILED_INITIALIZATION, addr);
                }
            }
            else
            {
                lblPP_GetTrace.Text = string.Format(MSG_SENSOR_IS_NOT_CONNECTED, addr);
            }

            #region Auto Draw
            // This block runs whatever the capture's outcome. btnDraw_Click catches its own
            // exceptions, so a failed or missing capture shows a message box instead of crashing.
            if (chkAutoDraw.Checked)
            {
                btnDraw_Click(sender, e);
            }

            // AutoDraw the next sweep
            tmrContSweep2.Enabled = checkBox1.Checked;
            #endregion Auto Draw
        }

        /// <summary>
        /// Lists the captured trace as index and amplitude rows in lstPP_GetTrace and copies the
        /// same data to the clipboard as tab-separated text.
        /// </summary>
        private void btnCopy_Click(object sender, EventArgs e)
        {
            lstPP_GetTrace.Items.Clear();
            sb = new StringBuilder();

            // trAry is created by btnPP_GetTrace_Click. Before any trace has been taken,
            // trAry.GetLength(0) here would fail, so a capture must run first. sb starts empty on
            // each copy, so the clipboard gets the trace's rows once.
            if (trAry.GetLength(0) > 0)
            {
                lstPP_GetTrace.Items.Add("  Idx      Amp(dBm)");
                for (int i = 0; i < trAry.GetLength(0); i++)
                {
                    // Each row is the index right-aligned in 6 characters and the amplitude in 12
                    // with three decimals. For example, index 5 and -23.45678 become "     5
                    // -23.457".
                    lstPP_GetTrace.Items.Add(String.Format("{0,6:d}{1,12:F3}", i, trAry[i]));
                    // The clipboard text uses the default number formatting, not the list's three
                    // decimals. One line per sample is index, tab, value, newline.
                    sb.Append(i);
                    sb.Append('\t');
                    sb.Append(trAry[i]);
                    sb.Append('\n');
                }
            }

            try
            {
                // The clipboard is cleared first, so the ContainsText check that follows normally
                // passes and the new text is set. Clipboard access can throw when another process
                // holds it, and the catch below turns that into a message box.
                Clipboard.Clear();
                if (!(Clipboard.ContainsText()))
                    Clipboard.SetText(sb.ToString());
            }
            catch (System.Exception)
            {
                System.Windows.Forms.MessageBox.Show("Unable to copy to clipboard",
                    "Copy", System.Windows.Forms.MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Asks the library to copy the current trace into its analysis trace, with the default
        /// settings and no marker setup, and reports success when the return is above 0.
        /// </summary>
        private void btnPP_CurrTrace2AnalysisTrace_Click(object sender, EventArgs e)
        {
            //This section of the program doesn't take any markers into account, this is setting
            //all the defaults

            double[] doubleData = new double[10001]; //Prevents an unhandeled exO
            int maxSamples = 10000;
            int addr = currAddr;
            // The buffer's first element is passed by ref together with a maximum of 10000
            // samples. The library can write up to that count into the array.
            int retVal = LB_API2_Declarations.PP_CurrTrace2AnalysisTrace(addr, ref doubleData[0], maxSamples);

            if (retVal > 0)
                lblPP_CurrTrace2AnalysisTrace.Text = MSG_SUCCESS;
            else
                lblPP_CurrTrace2AnalysisTrace.Text = MSG_FAILED;
        }

        /// <summary>
        /// Loads the analysis trace and then applies the peak criterion and measurement threshold
        /// from the marker up-down controls, so later peak and marker calls use them.
        /// </summary>
        private void btnPP_CurrTrace2AnalysisTrace_Mrks_Click(object sender, EventArgs e)
        {
            double crit;
            int addr = currAddr;
            double threshold;
            double userData = 0;

            // Only the return value matters here. A single double stands in for the buffer, and -1
            // is passed as the sample count.
            int retVal = LB_API2_Declarations.PP_CurrTrace2AnalysisTrace(addr, ref userData, -1);


            if (retVal > 0)
            {
                crit = (double)udPP_GetPeaks_Idx_PkCrit_Mkrs.Value;
                threshold = (double)udPP_GetPeaks_Idx_MeasThresh_Mkrs.Value;

                // Both values come from the same up-down controls that the peak handlers read, so
                // this handler and those handlers apply matching settings.
                int critRetVal = LB_API2_Declarations.LB_SetPulseCriteria(addr, crit);
                // A failure here only sets the label. The threshold call below still runs, and
                // success is shown only when both calls succeeded.
                if (critRetVal < 0) lblPP_CurrTrace2AnalysisTrace_Mrks.Text = MSG_FAILED;

                // Here only negative returns count as failure, so a return of 0 from either call
                // is treated as success, unlike the below-1 rule elsewhere.
                retVal = LB_API2_Declarations.PP_SetMeasurementThreshold(addr, threshold);
                if (retVal < 0) lblPP_CurrTrace2AnalysisTrace_Mrks.Text = MSG_FAILED;
                else if (critRetVal >= 0) lblPP_CurrTrace2AnalysisTrace_Mrks.Text = MSG_SUCCESS;
            }
            else
                lblPP_CurrTrace2AnalysisTrace_Mrks.Text = MSG_FAILED;

        }

        /// <summary>
        /// Applies the up-down criterion and threshold, then lists the analysis trace's peaks by
        /// trace index as returned by PP_GetPeaks_Idx.
        /// </summary>
        private void btnPP_GetPeaks_Idx_Click(object sender, EventArgs e)
        {
            int retVal;
            int retCount = 0;
            // Caps the number of peaks the library may write into the array, which holds exactly
            // this many entries.
            int maxPks = 3000;
            int addr = currAddr;
            double preCrit = 0.0;
            double preMeasThresh = 0.0;
            double crit = (double)udPP_GetPeaks_Idx_PkCrit_Mkrs.Value;
            double measThresh = (double)udPP_GetPeaks_Idx_MeasThresh_Mkrs.Value;

            this.lstPP_GetPeaks_Idx.Items.Clear();
            this.lblPP_GetPeaks_Idx_Count.Text = MSG_COUNT_UNKNOWN;

            LB_API2_Declarations.Peak[] peaks = new LB_API2_Declarations.Peak[maxPks];

            // The prior criterion and threshold are read into preCrit and preMeasThresh before the
            // new values are set. Every return code in this sequence is overwritten without being
            // checked.
            retVal = LB_API2_Declarations.LB_GetPulseCriteria(addr, ref preCrit);
            retVal = LB_API2_Declarations.LB_SetPulseCriteria(addr, crit);

            retVal = LB_API2_Declarations.PP_GetMeasurementThreshold(addr, ref preMeasThresh);
            retVal = LB_API2_Declarations.PP_SetMeasurementThreshold(addr, measThresh);

            // The Peak array's first element is passed by ref as a buffer of maxPks entries.
            // retCount receives how many the library filled, and only those entries are listed.
            retVal = LB_API2_Declarations.PP_GetPeaks_Idx(addr, ref peaks[0], maxPks, ref retCount);

            // The outcome depends on retCount alone: a count of 0 shows MSG_COUNT_UNKNOWN whatever
            // retVal holds.
            if (retCount != 0)
            {
                for (int i = 0; i < retCount; i++)
                    this.lstPP_GetPeaks_Idx.Items.Add(String.Format(FMT_INDEX_POWER, peaks[i].trIdx, peaks[i].value));

                this.lblPP_GetPeaks_Idx_Count.Text = MSG_COUNT_KNOWN + retCount;
            }
            else
                this.lblPP_GetPeaks_Idx_Count.Text = MSG_COUNT_UNKNOWN;
        }

        /// <summary>
        /// Works like the index-based peak handler but calls PP_GetPeaks_Val, and it also checks
        /// that the threshold was stored.
        /// </summary>
        private void btnPP_GetPeaksFromTr_Val_Click(object sender, System.EventArgs e)
        {
            int retVal;
            int retCount = 0;
            int maxPks = 3000;
            int addr = currAddr;
            double preCrit = 0.0;
            double preMeasThresh = 0.0;
            double measThresh2 = 0.0;
            double crit = (double)udPP_GetPeaks_Idx_PkCrit_Mkrs.Value;
            double measThresh = (double)udPP_GetPeaks_Idx_MeasThresh_Mkrs.Value;

            this.lstPP_GetPeaks_Val.Items.Clear();
            this.lblPP_GetPeaks_Val_Count.Text = MSG_COUNT_UNKNOWN;

            LB_API2_Declarations.Peak[] peaks = new LB_API2_Declarations.Peak[maxPks];

            retVal = LB_API2_Declarations.LB_GetPulseCriteria(addr, ref preCrit);
            retVal = LB_API2_Declarations.LB_SetPulseCriteria(addr, crit);

            retVal = LB_API2_Declarations.PP_GetMeasurementThreshold(addr, ref preMeasThresh);
            retVal = LB_API2_Declarations.PP_SetMeasurementThreshold(addr, measThresh);
            // The threshold is read back and compared for exact equality. A mismatch shows a
            // message box but does not stop the peak search.
            retVal = LB_API2_Declarations.PP_GetMeasurementThreshold(addr, ref measThresh2);
            if (measThresh2 != measThresh)
            {
                MessageBox.Show("Error in setting measurement threshhold");
            }

            // This uses the same buffer and count contract as PP_GetPeaks_Idx: up to maxPks Peak
            // entries, with retCount reporting how many were filled.
            retVal = LB_API2_Declarations.PP_GetPeaks_Val(addr, ref peaks[0], maxPks, ref retCount);

            if (retCount != 0)
            {
                for (int i = 0; i < retCount; i++)
                    this.lstPP_GetPeaks_Val.Items.Add(String.Format(FMT_INDEX_POWER, peaks[i].trIdx, peaks[i].value));

                this.lblPP_GetPeaks_Val_Count.Text = MSG_COUNT_KNOWN + retCount;
            }
            else
                this.lblPP_GetPeaks_Val_Count.Text = MSG_COUNT_UNKNOWN;
        }

        /// <summary>
        /// Shows the analysis trace's length. A length of 0 or less counts as failure, so an empty
        /// or unloaded analysis trace reads as MSG_FAILED.
        /// </summary>
        private void btnPP_GetAnalysisTraceLength_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            int length = LB_API2_Declarations.PP_GetAnalysisTraceLength(addr);


            if (length < 1)
            {
                lblPP_GetAnalysisTraceLength.Text = MSG_FAILED;
            }
            else
            {
                lblPP_GetAnalysisTraceLength.Text = length.ToString() + " : Success";
            }
        }


        /// <summary>
        /// Sets the mode of the marker numbered currMarkerIdx from cboPP_SetMarkerMode.
        /// </summary>
        private void btnPP_SetMarkerMode_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            int idx = currMarkerIdx;
            // The combo index is cast straight to MARKER_MODE, and btnPP_GetMarkerMode_Click maps
            // back through the same combo, so both rely on one item order.
            LB_API2_Declarations.MARKER_MODE mode = (LB_API2_Declarations.MARKER_MODE)cboPP_SetMarkerMode.SelectedIndex;
            int retVal;

            retVal = LB_API2_Declarations.PP_SetMarkerMode(addr, idx, mode);

            if (!(retVal < 1)) lblPP_SetMarkerMode.Text = MSG_SUCCESS;
            else lblPP_SetMarkerMode.Text = MSG_FAILED;
        }

        /// <summary>
        /// Keeps currMarkerIdx equal to the marker up-down control. Every marker handler reads this
        /// field instead of the control.
        /// </summary>
        private void udMkrIdx_ValueChanged(object sender, EventArgs e)
        {
            this.currMarkerIdx = (int)this.udMkrIdx.Value;
        }

        /// <summary>
        /// Reads the current marker's mode and shows the matching combo item's text.
        /// </summary>
        private void btnPP_GetMarkerMode_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            int idx = currMarkerIdx;
            LB_API2_Declarations.MARKER_MODE mode = LB_API2_Declarations.MARKER_MODE.MKR_OFF;

            // mode starts as MKR_OFF, and the label shows that value only if the call succeeds,
            // since on failure the label shows MSG_FAILED.
            int retVal = LB_API2_Declarations.PP_GetMarkerMode(addr, idx, ref mode);

            // The enum value indexes the combo's items. A value at or beyond the item count would
            // throw ArgumentOutOfRangeException.
            if (!(retVal < 1))
                lblPP_GetMarkerMode.Text = cboPP_SetMarkerMode.Items[(int)mode].ToString();
            else
                lblPP_GetMarkerMode.Text = MSG_FAILED;
        }

        /// <summary>
        /// Moves the current marker to a peak, then reads the marker's amplitude and time. Success
        /// is shown only if all three calls return above 0.
        /// </summary>
        private void btnPP_MarkerToPk_Click(object sender, EventArgs e)
        {
            long idx = 0;
            double val = 0;
            double time = 0;
            int addr = currAddr;
            int markerIdx = currMarkerIdx;
            int retVal = LB_API2_Declarations.PP_MarkerToPk(addr, markerIdx);

            if (retVal > 0)
            {
                // A positive return from the move call is shown as the marker's index, so any
                // return of 0 or less is treated as failure.
                idx = retVal;

                //Get the value, add it to the labels
                retVal = LB_API2_Declarations.PP_GetMarkerAmp(addr, markerIdx, ref val);
                if (retVal > 0)
                {
                    //Get the time, add it to the labels
                    retVal = LB_API2_Declarations.PP_GetMarkerPositionTime(addr, markerIdx, ref time);
                    if (retVal > 0)
                    {
                        // Amplitudes use "##0.0##", which gives one to three decimals. For
                        // example, -12.3456 shows "-12.346 dBm" and -5 shows "-5.0 dBm". The
                        // tooltip repeats the three values on separate lines.
                        lblPP_MarkerToPk.Text = "Idx = " + idx.ToString() + "  " + val.ToString("##0.0## dBm") + "  " + time.ToString("##0.0##E+00");
                        tt.SetToolTip(lblPP_MarkerToPk, "Idx = " + idx.ToString() + "\nAmp = " + val.ToString("##0.0## dBm") + " \nTime = " + time.ToString("##0.0##E+00 sec"));
                    }
                    else lblPP_MarkerToPk.Text = MSG_FAILED;
                }
                else lblPP_MarkerToPk.Text = MSG_FAILED;

            }
            else lblPP_MarkerToPk.Text = MSG_FAILED;
        }

        /// <summary>
        /// Moves the current marker to the lowest peak. It uses the same three-call chain and
        /// display as btnPP_MarkerToPk_Click: move, then amplitude, then time, with any failure
        /// ending the chain.
        /// </summary>
        private void btnPP_MarkerToLowestPk_Click(object sender, EventArgs e)
        {
            long idx = 0;
            double val = 0;
            double time = 0;
            int addr = currAddr;
            int mIdx = currMarkerIdx;
            int retVal = LB_API2_Declarations.PP_MarkerToLowestPk(addr, mIdx);

            if (retVal > 0)
            {
                idx = retVal;

                //Get the Amplitude, add it to the label
                retVal = LB_API2_Declarations.PP_GetMarkerAmp(addr, mIdx, ref val);
                if (retVal > 0)
                {
                    //Get the time, add it to the label
                    retVal = LB_API2_Declarations.PP_GetMarkerPositionTime(addr, mIdx, ref time);
                    if (retVal > 0)
                    {
                        lblPP_MarkerToLowestPk.Text = "Idx = " + idx.ToString() + "  " + val.ToString("##0.0## dBm") + "  " + time.ToString("##0.0##E+00");
                        tt.SetToolTip(lblPP_MarkerToLowestPk, "Idx = " + idx.ToString() + "\nAmp = " + val.ToString("##0.0## dBm") + " \nTime = " + time.ToString("##0.0##E+00 sec"));
                    }
                    else lblPP_MarkerToLowestPk.Text = MSG_FAILED;
                }
                else lblPP_MarkerToLowestPk.Text = MSG_FAILED;
            }
            else lblPP_MarkerToLowestPk.Text = MSG_FAILED;
        }

        /// <summary>
        /// Moves the current marker to a lower peak. It uses the same move, amplitude and time
        /// chain as the other peak-navigation handlers and writes to its own label and tooltip.
        /// </summary>
        private void btnPP_MarkerPkLower_Click(object sender, EventArgs e)
        {
            long idx = 0;
            double val = 0;
            double time = 0;
            int addr = currAddr;
            int mIdx = currMarkerIdx;
            int retVal = LB_API2_Declarations.PP_MarkerPkLower(addr, mIdx);

            if (retVal > 0)
            {
                idx = retVal;

                retVal = LB_API2_Declarations.PP_GetMarkerAmp(addr, mIdx, ref val);
                if (retVal > 0)
                {
                    retVal = LB_API2_Declarations.PP_GetMarkerPositionTime(addr, mIdx, ref time);
                    if (retVal > 0)
                    {
                        lblPP_MarkerPkLower.Text = "Idx = " + idx.ToString() + "  " + val.ToString("##0.0## dBm") + "  " + time.ToString("##0.0##E+00");
                        tt.SetToolTip(lblPP_MarkerPkLower, "Idx = " + idx.ToString() + "\nAmp = " + val.ToString("##0.0## dBm") + " \nTime = " + time.ToString("##0.0##E+00 sec"));
                    }
                    else lblPP_MarkerPkLower.Text = MSG_FAILED;
                }
                else lblPP_MarkerPkLower.Text = MSG_FAILED;
            }
            else lblPP_MarkerPkLower.Text = MSG_FAILED;
        }

        /// <summary>
        /// Moves the current marker to a higher peak. It uses the same move, amplitude and time
        /// chain as the other navigation handlers.
        /// </summary>
        private void btnPP_MarkerPkHigher_Click(object sender, EventArgs e)
        {

            long idx = 0;
            double val = 0;
            double time = 0;
            int addr = currAddr;
            int mIdx = currMarkerIdx;
            int retVal = LB_API2_Declarations.PP_MarkerPkHigher(addr, mIdx);

            if (retVal > 0)
            {
                idx = retVal;

                //Get the Amplitude, add it to the label
                retVal = LB_API2_Declarations.PP_GetMarkerAmp(addr, mIdx, ref val);
                if (retVal > 0)
                {
                    //Get the time, add it to the label
                    retVal = LB_API2_Declarations.PP_GetMarkerPositionTime(addr, mIdx, ref time);
                    if (retVal > 0)
                    {
                        lblPP_MarkerPkHigher.Text = "Idx = " + idx.ToString() + "  " + val.ToString("##0.0## dBm") + "  " + time.ToString("##0.0##E+00");
                        tt.SetToolTip(lblPP_MarkerPkHigher, "Idx = " + idx.ToString() + "\nAmp = " + val.ToString("##0.0## dBm") + " \nTime = " + time.ToString("##0.0##E+00 sec"));
                    }
                    else lblPP_MarkerPkHigher.Text = MSG_FAILED;
                }
                else lblPP_MarkerPkHigher.Text = MSG_FAILED;
            }
            else lblPP_MarkerPkHigher.Text = MSG_FAILED;
        }

        /// <summary>
        /// Moves the current marker to the first peak. The positive return from the move is shown
        /// as the index, followed by the amplitude and time reads.
        /// </summary>
        private void btnPP_MarkerToFirstPk_Click(object sender, EventArgs e)
        {
            long idx = 0;
            double val = 0;
            double time = 0;
            int addr = currAddr;
            int mIdx = currMarkerIdx;
            int retVal = LB_API2_Declarations.PP_MarkerToFirstPk(addr, mIdx);

            if (retVal > 0)
            {
                idx = retVal;

                //Get the Amplitude, add it to the label
                retVal = LB_API2_Declarations.PP_GetMarkerAmp(addr, mIdx, ref val);
                if (retVal > 0)
                {
                    retVal = LB_API2_Declarations.PP_GetMarkerPositionTime(addr, mIdx, ref time);
                    if (retVal > 0)
                    {
                        lblPP_MarkerToFirstPk.Text = "Idx = " + idx.ToString() + "  " + val.ToString("##0.0## dBm") + "  " + time.ToString("##0.0##E+00");
                        tt.SetToolTip(lblPP_MarkerToFirstPk, "Idx = " + idx.ToString() + "\nAmp = " + val.ToString("##0.0## dBm") + " \nTime = " + time.ToString("##0.0##E+00 sec"));
                    }
                    else lblPP_MarkerToFirstPk.Text = MSG_FAILED;
                }
                else lblPP_MarkerToFirstPk.Text = MSG_FAILED;
            }
            else lblPP_MarkerToFirstPk.Text = MSG_FAILED;
        }

        /// <summary>
        /// Moves the current marker to the last peak. It uses the same chain as the other
        /// navigation handlers, so a failure at any step leaves only MSG_FAILED in the label.
        /// </summary>
        private void btnPP_MarkerToLastPk_Click(object sender, EventArgs e)
        {
            long idx = 0;
            double val = 0;
            double time = 0;
            int addr = currAddr;
            int mIdx = currMarkerIdx;
            int retVal = LB_API2_Declarations.PP_MarkerToLastPk(addr, mIdx);

            if (retVal > 0)
            {
                idx = retVal;

                //Get the Amplitude, add it to the label
                retVal = LB_API2_Declarations.PP_GetMarkerAmp(addr, mIdx, ref val);
                if (retVal > 0)
                {
                    retVal = LB_API2_Declarations.PP_GetMarkerPositionTime(addr, mIdx, ref time);
                    if (retVal > 0)
                    {
                        lblPP_MarkerToLastPk.Text = "Idx = " + idx.ToString() + "  " + val.ToString("##0.0## dBm") + "  " + time.ToString("##0.0##E+00");
                        tt.SetToolTip(lblPP_MarkerToLastPk, "Idx = " + idx.ToString() + "\nAmp = " + val.ToString("##0.0## dBm") + " \nTime = " + time.ToString("##0.0##E+00 sec"));
                    }
                    else lblPP_MarkerToLastPk.Text = MSG_FAILED;
                }
                else lblPP_MarkerToLastPk.Text = MSG_FAILED;
            }
            else lblPP_MarkerToLastPk.Text = MSG_FAILED;
        }

        /// <summary>
        /// Steps the current marker to the previous peak. The displayed index is the move call's
        /// return, not a separate position read.
        /// </summary>
        private void btnPP_MarkerPrevPk_Click(object sender, EventArgs e)
        {
            long idx = 0;
            double val = 0;
            double time = 0;
            int addr = currAddr;
            int mIdx = currMarkerIdx;
            int retVal = LB_API2_Declarations.PP_MarkerPrevPk(addr, mIdx);

            if (retVal > 0)
            {
                idx = retVal;

                //Get the Amplitude, add it to the label
                retVal = LB_API2_Declarations.PP_GetMarkerAmp(addr, mIdx, ref val);
                if (retVal > 0)
                {
                    retVal = LB_API2_Declarations.PP_GetMarkerPositionTime(addr, mIdx, ref time);
                    if (retVal > 0)
                    {
                        lblPP_MarkerPrevPk.Text = "Idx = " + idx.ToString() + "  " + val.ToString("##0.0## dBm") + "  " + time.ToString("##0.0##E+00");
                        tt.SetToolTip(lblPP_MarkerPrevPk, "Idx = " + idx.ToString() + "\nAmp = " + val.ToString("##0.0## dBm") + " \nTime = " + time.ToString("##0.0##E+00 sec"));
                    }
                    else lblPP_MarkerPrevPk.Text = MSG_FAILED;
                }
                else lblPP_MarkerPrevPk.Text = MSG_FAILED;
            }
            else lblPP_MarkerPrevPk.Text = MSG_FAILED;
        }

        /// <summary>
        /// Steps the current marker to the next peak, using the same move, amplitude and time chain
        /// as the previous-peak handler.
        /// </summary>
        private void btnPP_MarkerNextPk_Click(object sender, EventArgs e)
        {
            long idx = 0;
            double val = 0;
            double time = 0;
            int addr = currAddr;
            int mIdx = currMarkerIdx;
            int retVal = LB_API2_Declarations.PP_MarkerNextPk(addr, mIdx);

            if (retVal > 0)
            {
                idx = retVal;

                //Get the Amplitude, add it to the label
                retVal = LB_API2_Declarations.PP_GetMarkerAmp(addr, mIdx, ref val);
                if (retVal > 0)
                {
                    retVal = LB_API2_Declarations.PP_GetMarkerPositionTime(addr, mIdx, ref time);
                    if (retVal > 0)
                    {
                        lblPP_MarkerNextPk.Text = "Idx = " + idx.ToString() + "  " + val.ToString("##0.0## dBm") + "  " + time.ToString("##0.0##E+00");
                        tt.SetToolTip(lblPP_MarkerNextPk, "Idx = " + idx.ToString() + "\nAmp = " + val.ToString("##0.0## dBm") + " \nTime = " + time.ToString("##0.0##E+00 sec"));
                    }
                    else lblPP_MarkerNextPk.Text = MSG_FAILED;
                }
                else lblPP_MarkerNextPk.Text = MSG_FAILED;
            }
            else lblPP_MarkerNextPk.Text = MSG_FAILED;
        }

        /// <summary>
        /// Shows the current marker's amplitude, returning early with MSG_FAILED when the call
        /// returns below 1.
        /// </summary>
        private void btnGetMarkerAmp_Click(object sender, EventArgs e)
        {
            double val = 0;
            int addr = currAddr;
            int idx = currMarkerIdx;
            int retVal = LB_API2_Declarations.PP_GetMarkerAmp(addr, idx, ref val);
            if (retVal < 1)
            {
                this.lblGetMarkerAmp.Text = MSG_FAILED;
                return;
            }

            this.lblGetMarkerAmp.Text = val.ToString("##0.0## dBm");
            this.tt.SetToolTip(this.lblGetMarkerAmp, "Amp = " + val.ToString("##0.0## dBm"));
        }

        /// <summary>
        /// Shows the current marker's delta amplitude through PP_GetMarkerDeltaAmp, using the same
        /// format and early return as btnGetMarkerAmp_Click.
        /// </summary>
        private void btnGetMarkerDeltaAmp_Click(object sender, EventArgs e)
        {
            double val = 0;
            int addr = currAddr;
            int idx = currMarkerIdx;
            int retVal = LB_API2_Declarations.PP_GetMarkerDeltaAmp(addr, idx, ref val);
            if (retVal < 1)
            {
                this.lblGetMarkerDeltaAmp.Text = MSG_FAILED;
                return;
            }

            this.lblGetMarkerDeltaAmp.Text = val.ToString("##0.0## dBm");
            this.tt.SetToolTip(this.lblGetMarkerDeltaAmp, "Amp = " + val.ToString("##0.0## dBm"));
        }

        /// <summary>
        /// Sets the current marker's position from the up-down control and reads it back to confirm
        /// that the library kept it.
        /// </summary>
        private void btnSetGetMarkerPosition_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            int idx = currMarkerIdx;
            // The decimal value is truncated to an int before it is sent, and the read-back is
            // compared with this truncated value.
            int pos = (int)udSetGetMarkerPosition.Value;

            int retVal = LB_API2_Declarations.PP_SetMarkerPosition(addr, idx, pos);
            if (retVal > 0)
            {
                int gPos = 0;
                //Actually get the position.
                retVal = LB_API2_Declarations.PP_GetMarkerPosition(addr, idx, ref gPos);

                // Three outcomes are possible: a failed read, a read that differs from the
                // requested position, or a match. The second has its own message so a position the
                // library adjusted can be told apart from a failed call.
                if (!(retVal > 0))
                {
                    lblSetGetMarkerPosition.Text = MSG_FAILED;
                }
                else if (gPos != pos)
                {
                    lblSetGetMarkerPosition.Text = "Failed: Set != Get";
                }
                else
                    lblSetGetMarkerPosition.Text = MSG_SUCCESS;
            }
            else
                lblSetGetMarkerPosition.Text = MSG_FAILED;
        }

        /// <summary>
        /// Sets the current marker's time, then reads back the time, amplitude and index position.
        /// Any failing call along the way leaves MSG_FAILED.
        /// </summary>
        private void btnSetGetMarkerTime_Click(object sender, EventArgs e)
        {
            double val = 0;
            int addr = currAddr;
            int idx = currMarkerIdx;
            double time = (double)udSetGetMarkerTime.Value;

            int retVal = LB_API2_Declarations.PP_SetMarkerPositionTime(addr, idx, time);
            if (retVal > 0)
            {
                double gTime = 0;
                retVal = LB_API2_Declarations.PP_GetMarkerPositionTime(addr, idx, ref gTime);

                if (!(retVal > 0))
                {
                    lblSetGetMarkerTime.Text = MSG_FAILED;
                }
                else
                {
                    retVal = LB_API2_Declarations.PP_GetMarkerAmp(addr, idx, ref val);
                    if (retVal > 0)
                    {
                        int gPos = 0;
                        retVal = LB_API2_Declarations.PP_GetMarkerPosition(addr, idx, ref gPos);
                        if (retVal > 0)
                        {
                            // The label shows the read-back index and amplitude, together with the
                            // time value taken from the up-down control.
                            lblSetGetMarkerTime.Text = gPos.ToString() + "  " + val.ToString("##0.0##") + "  " + time.ToString("##0.0##E+00");
                            tt.SetToolTip(lblSetGetMarkerTime, gPos.ToString() + "\nAmp = " + val.ToString("##0.0##") + "\nTime =  " + time.ToString("##0.0##E+00"));
                        }
                        else
                            lblSetGetMarkerTime.Text = MSG_FAILED;
                    }
                    else
                        lblSetGetMarkerTime.Text = MSG_FAILED;
                }
            }
            else
                lblSetGetMarkerTime.Text = MSG_FAILED;
        }

        /// <summary>
        /// Sets a delta time on the current marker, but only when that marker is already in
        /// DELTA_MKR mode. It then reads back the delta time, delta amplitude and position.
        /// </summary>
        private void btnSetGetDeltaMarkerTime_Click(object sender, EventArgs e)
        {
            double val = 0;
            int addr = currAddr;
            int idx = currMarkerIdx;

            LB_API2_Declarations.MARKER_MODE mode = LB_API2_Declarations.MARKER_MODE.MKR_OFF;
            //Check the mode of the delta marker.
            int retVal = LB_API2_Declarations.PP_GetMarkerMode(addr, idx, ref mode);
            // A failed mode read usually means the setup sequence has not run, so the message
            // lists the likely missing steps and the handler stops before changing anything.
            if (!(retVal > 0))
            {
                MessageBox.Show("Error in getting the marker mode, check address and marker...\n" +
                    "...did you forget to initialize the sensor?\n" +
                    "...take a sweep?\n" +
                    "...move the trace to analysis?");
                return;
            }
            // Any other mode stops the handler with a message showing both the required mode and
            // the actual mode.
            if (mode != LB_API2_Declarations.MARKER_MODE.DELTA_MKR)
            {
                MessageBox.Show(
                "Marker " + idx.ToString() + " mode must be: " + LB_API2_Declarations.MARKER_MODE.DELTA_MKR.ToString() +
                "\n" +
                "Marker " + idx.ToString() + " mode is: " + mode.ToString());
                return;
            }

            double time = (double)udSetGetDeltaMarkerTime.Value;

            retVal = LB_API2_Declarations.PP_SetMarkerDeltaTime(addr, idx, time);
            if (retVal > 0)
            {
                double gTime = 0;
                retVal = LB_API2_Declarations.PP_GetMarkerDeltaTime(addr, idx, ref gTime);

                if (!(retVal > 0))
                {
                    lblSetGetDeltaMarkerTime.Text = MSG_FAILED;
                }
                else
                {
                    // The delta amplitude is read here, not the plain amplitude, so the label
                    // reports the value relative to the reference marker.
                    retVal = LB_API2_Declarations.PP_GetMarkerDeltaAmp(addr, idx, ref val);
                    if (retVal > 0)
                    {
                        int gPos = 0;
                        retVal = LB_API2_Declarations.PP_GetMarkerPosition(addr, idx, ref gPos);
                        if (retVal > 0)
                        {
                            lblSetGetDeltaMarkerTime.Text = gPos.ToString() + "  " + val.ToString("##0.0##") + "  " + time.ToString("##0.0##E+00");
                            tt.SetToolTip(lblSetGetDeltaMarkerTime, "Idx = " + gPos.ToString() + "\nAmp = " + val.ToString("##0.0##") + "\nTime = " + time.ToString("##0.0##E+00"));
                        }
                        else
                            lblSetGetDeltaMarkerTime.Text = MSG_FAILED;
                    }
                    else
                        lblSetGetDeltaMarkerTime.Text = MSG_FAILED;
                }
            }
            else
                lblSetGetDeltaMarkerTime.Text = MSG_FAILED;
        }

        /// <summary>
        /// Asks whether the current marker's position is valid and shows Valid or Invalid based on
        /// the isValid output alone.
        /// </summary>
        private void btnPP_MarkerPosIsValid_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            int idx = currMarkerIdx;
            // isValid starts at 0, so the label reads "Invalid" unless the call writes a non-zero
            // value.
            int isValid = 0;
            int retVal = LB_API2_Declarations.PP_MarkerPosIsValid(addr, idx, ref isValid);

            if (isValid == 0)
                lblPP_MarkerPosIsValid.Text = "Pos = Invalid";
            else
                lblPP_MarkerPosIsValid.Text = "Pos = Valid";
        }

        /// <summary>
        /// Plots trAry on the pbTrace control with a black line and adds a dashed grey grid.
        /// Drawing goes straight to the control through CreateGraphics, so a later repaint of the
        /// control erases the plot.
        /// </summary>
        private void btnDraw_Click(object sender, System.EventArgs e)
        {
            int i;
            Graphics gC = null;
            Pen traceStyle = null;
            Pen guageStyle = null;

            try
            {
                gC = pbTrace.CreateGraphics();

                traceStyle = new Pen(Color.Black);
                guageStyle = new Pen(Color.Gray);

                gC.Clear(this.pbTrace.BackColor);
                // The two transforms are applied in order: a point (x, y) becomes (x * Width / N,
                // (y - 20) * Height / -100), where N is the trace length. This maps 20 dBm to the
                // top edge and -80 dBm to the bottom. For example, with Height 200, -30 dBm lands
                // at pixel row 100.
                gC.TranslateTransform(0, -20, System.Drawing.Drawing2D.MatrixOrder.Append);
                // If trAry is still null, reading its length throws here, and the catch block
                // turns that into the "did you take a trace?" message.
                gC.ScaleTransform((float)pbTrace.Width / trAry.GetLength(0),
                    (float)pbTrace.Height / -100, System.Drawing.Drawing2D.MatrixOrder.Append);// your range goes here

                // Each sample becomes one point, with its index as x and its amplitude as y. The
                // transform does the pixel scaling, so the values stay in trace units.
                PointF[] lines = new PointF[trAry.GetLength(0)];
                for (i = 0; i < trAry.GetLength(0); i++)
                {
                    lines[i].X = i;
                    lines[i].Y = (float)trAry[i];
                }

                gC.DrawLines(traceStyle, lines);

                float num = 0;

                guageStyle.Width = -1;
                guageStyle.DashPattern = new float[] { trAry.Length / 200.0f, trAry.Length / 200.0f };
                // Nine horizontal lines are drawn at 10, 0, -10 and so on down to -70 dBm, 10 dB
                // apart inside the 20 to -80 range.
                for (i = 1; i < 10; i++)
                {
                    num = 20F - i * 10;
                    gC.DrawLine(guageStyle, 0, num, trAry.GetLength(0), num);
                }
                guageStyle.DashPattern = new float[] { 1.0f, 1.0f };
                // Nine vertical lines split the trace into tenths. For example, with 1000 samples
                // they sit at indexes 100, 200 and so on up to 900, and each spans the full 20 to
                // -80 range.
                float space = trAry.GetLength(0) / 10.0f;
                for (i = 1; i < 10; i++)
                {
                    gC.DrawLine(guageStyle, space * i, 20, space * i, -80);
                }
            }
            catch (System.Exception)
            {
                MessageBox.Show("Error occurred while drawing trace...did you take a trace?");
            }
            finally
            {
                // The pens and the Graphics object are disposed in finally, so the GDI resources
                // are released even when drawing throws.
                if (traceStyle != null) traceStyle.Dispose();
                if (guageStyle != null) guageStyle.Dispose();
                if (gC != null) gC.Dispose();
            }
        }

        /// <summary>
        /// Shows the analysis trace's average power with three decimals. For example, -3.14159
        /// shows "-3.142 dBm".
        /// </summary>
        private void btnPP_GetTraceAvgPower_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            double avgP = 0;
            int retVal = LB_API2_Declarations.PP_GetTraceAvgPower(addr, ref avgP);

            if (retVal > 0)
                this.lblPP_GetTraceAvgPower.Text = String.Format("{0:F3} dBm", avgP);
            else
                this.lblPP_GetTraceAvgPower.Text = MSG_FAILED;
        }


        /// <summary>
        /// Shows the trace's pulse power in dBm with three decimals, or MSG_FAILED when the call
        /// returns 0 or less.
        /// </summary>
        private void btnPP_GetTracePulsePower_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            double pulseP = 0;
            int retVal = LB_API2_Declarations.PP_GetTracePulsePower(addr, ref pulseP);

            if (retVal > 0)
                this.lblPP_GetTracePulsePower.Text = String.Format("{0:F3} dBm", pulseP);
            else
                this.lblPP_GetTracePulsePower.Text = MSG_FAILED;
        }

        /// <summary>
        /// Shows the trace's crest factor. It is labelled in dB, not dBm, because it is a ratio
        /// between two power levels.
        /// </summary>
        private void btnPP_GetTraceCrestFactor_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            double crestFactor = 0;
            int retVal = LB_API2_Declarations.PP_GetTraceCrestFactor(addr, ref crestFactor);

            if (retVal > 0)
                this.lblPP_GetTraceCrestFactor.Text = String.Format("{0:F3} dB", crestFactor);
            else
                this.lblPP_GetTraceCrestFactor.Text = MSG_FAILED;
        }

        /// <summary>
        /// Shows the trace's peak power in dBm with three decimals, following the same return check
        /// as the other trace-power handlers.
        /// </summary>
        private void btnPP_GetTracePkPwr_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            double highP = 0;
            int retVal = LB_API2_Declarations.PP_GetTracePkPwr(addr, ref highP);

            if (retVal > 0)
                this.lblPP_GetTracePkPwr.Text = String.Format("{0:F3} dBm", highP);
            else
                this.lblPP_GetTracePkPwr.Text = MSG_FAILED;
        }
    }
}
