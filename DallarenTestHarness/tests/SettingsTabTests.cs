/*
 * Checks the measurement, limit, trigger and recorder settings by setting each value through the
 * form and reading it back. Settings selects sensor row 1 inside Ui.Run and then runs the test
 * body. OnOff and Value pair each set click with a get click and check both labels. The dialog
 * tests register a Ui.Answer handler before clicking the button that opens the dialog. They edit
 * the dialog there, then open it again with Cancel to record what it shows. Some tests reset
 * driver state directly through LB_API2_Declarations.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Xunit;

namespace Dallaren_TestHarness.Tests
{
    /// <summary>
    /// tabMeasSettings_1, tabLimits, tabTriggering and tabRecorderOut, on sensor 654321 (row 1):
    /// each setting set through its control and read back through its Get button.
    /// </summary>
    public class SettingsTabTests
    {
        /// <summary>Sets an ST_OFF/ST_ON combo to ON then OFF, reading each back.</summary>
        static void OnOff(Form f, string cbo, string set, string setLbl, string get, string getLbl, string tail = ": Success")
        {
            // Item 1 is set before item 0, so each combo ends on item 0 (ST_OFF).
            foreach (int st in new[] { 1, 0 })
            {
                Ui.Pick(f, cbo, st);
                Ui.Click(f, set);
                Assert.Equal("Success", Ui.Text(f, setLbl));
                Ui.Click(f, get);
                // With the default tail the expected text is, for example, "ST_ON: Success".
                // Recorder out passes " : Success" because its label differs.
                Assert.Equal((st == 1 ? "ST_ON" : "ST_OFF") + tail, Ui.Text(f, getLbl));
            }
        }

        /// <summary>Sets an up-down, clicks set and get, and checks both labels.</summary>
        static void Value(Form f, string ud, decimal v, string set, string setLbl, string get, string getLbl, string expected)
        {
            // The up-down is set before the set click, so the click sends v.
            Ui.SetValue(f, ud, v);
            Ui.Click(f, set);
            Assert.Equal("Success", Ui.Text(f, setLbl));
            Ui.Click(f, get);
            Assert.Equal(expected, Ui.Text(f, getLbl));
        }

        static void Settings(string tab, Action<Form> test)
        {
            // Sensor row 1 is selected before every test body.
            Ui.Run(tab, f => { Ui.SelectSensor(f, 1); test(f); });
        }

        [Fact]
        public void AntiAliasing() => Settings("tabMeasSettings_1", f =>
            OnOff(f, "cboLB_SetAntiAliasing", "btnLB_SetAntiAliasing", "lblLB_SetAntiAliasing", "btnLB_GetAntiAliasing", "lblLB_GetAntiAliasing"));

        [Fact]
        public void AutoPulse() => Settings("tabMeasSettings_1", f =>
            OnOff(f, "cboSetAutoPulseEnabled", "btnSetAutoPulseEnabled", "lblSetAutoPulseEnabled", "btnGetAutoPulseEnabled", "lblGetAutoPulseEnabled"));

        [Fact]
        public void PulseCriteria() => Settings("tabMeasSettings_1", f =>
        {
            // The finally block runs even when Value's assertions throw, so the pulse criteria is
            // always set back.
            try
            {
                Value(f, "udLB_SetPulseCriteria", 15.5m, "btnLB_SetPulseCriteria", "lblLB_SetPulseCriteria",
                    "btnLB_GetPulseCriteria", "lblLB_GetPulseCriteria", "15.500 : Success");
            }
            finally
            {
                LB_API2_Declarations.LB_SetPulseCriteria(2, 10);    // the stand-in's default, which pulse readings use
            }
        });

        [Fact]
        public void DutyCycle_EnabledAndPerCent() => Settings("tabMeasSettings_1", f =>
        {
            OnOff(f, "cboSetDutyCycleEnabled", "btnSetDutyCycleEnabled", "lblSetDutyCycleEnabled", "btnGetDutyCycleEnabled", "lblGetDutyCycleEnabled");
            Value(f, "udSetDutyCyclePerCent", 40, "btnSetDutyCyclePerCent", "lblSetDutyCyclePerCent",
                "btnGetDutyCyclePerCent", "lblGetDutyCyclePerCent", "40.000% :Success");
        });

        [Fact]
        public void Offset_EnabledAndValue() => Settings("tabMeasSettings_1", f =>
        {
            OnOff(f, "cboLB_SetOffsetEnabled", "btnLB_SetOffsetEnabled", "lblLB_SetOffsetEnabled", "btnLB_GetOffsetEnabled", "lblLB_GetOffsetEnabled");
            Value(f, "udLB_SetOffset", 3.5m, "btnLB_SetOffset", "lblLB_SetOffset", "btnLB_GetOffset", "lblLB_GetOffset", "3.500 dB :Success");
        });

        [Fact]
        public void CWReference() => Settings("tabMeasSettings_1", f =>
            Value(f, "udLB_SetCWReference", -7.5m, "btnLB_SetCWReference", "lblLB_SetCWReference",
                "btnLB_GetCWReference", "lblLB_GetCWReference", "-7.500 DBM: Success"));

        /// <summary>OK sends the dialog's edited values; the next opening shows them, and Cancel sends nothing.</summary>
        [Fact]
        public void PulseReference_ThroughItsDialog() => Settings("tabMeasSettings_1", f =>
        {
            // The handler edits the four up-downs on dialog d and clicks OK.
            // Assert.Null(box.Error) then requires that the answer recorded no error.
            Ui.Answers box = Ui.Answer(DialogResult.OK, d =>
            {
                Ui.On<NumericUpDown>(d, "udPulse").Value = -3;
                Ui.On<NumericUpDown>(d, "udPeak").Value = -1;
                Ui.On<NumericUpDown>(d, "udAvg").Value = -9;
                Ui.On<NumericUpDown>(d, "udDCRef").Value = 25;
                Ui.On<Button>(d, "btnOK").PerformClick();
            });
            Ui.Click(f, "btnLB_SetPulseReference");
            Assert.Null(box.Error);
            Assert.Equal("Success", Ui.Text(f, "lblLB_SetPulseReference"));

            var shown = new List<decimal>();
            // The Cancel pass records the four values the reopened dialog shows, in order, and
            // they must equal those sent with OK.
            box = Ui.Answer(DialogResult.Cancel, d =>
            {
                foreach (string ud in new[] { "udPulse", "udPeak", "udAvg", "udDCRef" })
                    shown.Add(Ui.On<NumericUpDown>(d, ud).Value);
            });
            Ui.Click(f, "btnLB_SetPulseReference");
            Assert.Null(box.Error);
            Assert.Equal(new decimal[] { -3, -1, -9, 25 }, shown);
            // Cancelling leaves "Cancelled" in the result label.
            Assert.Equal("Cancelled", Ui.Text(f, "lblLB_SetPulseReference"));
        });

        /// <summary>The dialog shows the sensor's response points; edited corrections go back on OK.</summary>
        [Fact]
        public void Response_ThroughItsDialog() => Settings("tabMeasSettings_1", f =>
        {
            Ui.Answers box = Ui.Answer(DialogResult.OK, d =>
            {
                DataGridView g = Ui.On<DataGridView>(d, "dgvResponse");
                // Column 1 of the first two rows holds the corrections that are edited.
                g.Rows[0].Cells[1].Value = 1.5;
                g.Rows[1].Cells[1].Value = 2.5;
                Ui.On<Button>(d, "btnOK").PerformClick();
            });
            Ui.Click(f, "btnLB_SetResponse");
            Assert.Null(box.Error);
            Assert.Equal("Success", Ui.Text(f, "lblLB_SetResponse"));

            var shown = new List<string>();
            box = Ui.Answer(DialogResult.Cancel, d =>
            {
                foreach (DataGridViewRow r in Ui.On<DataGridView>(d, "dgvResponse").Rows)
                    if (!r.IsNewRow)
                        shown.Add(Convert.ToDouble(r.Cells[0].Value) + ":" + Convert.ToDouble(r.Cells[1].Value));
            });
            Ui.Click(f, "btnLB_SetResponse");
            Assert.Null(box.Error);
            Assert.Equal(new[] { "1000000:1.5", "18000000000:2.5" }, shown);
            Assert.Equal("Cancelled", Ui.Text(f, "lblLB_SetResponse"));
        });

        [Fact]
        public void ResponseEnabled() => Settings("tabMeasSettings_1", f =>
            OnOff(f, "cboLB_SetResponseEnabled", "btnLB_SetResponseEnabled", "lblLB_SetResponseEnabled", "btnLB_GetResponseEnabled", "lblLB_GetResponseEnabled"));

        [Fact]
        public void Limits_StyleSingleAndDoubleSided() => Settings("tabLimits", f =>
        {
            Ui.Click(f, "btnLB_SetLimitEnabled");    // no style chosen: the driver refuses (enum)(-1)
            Assert.Equal("Failed", Ui.Text(f, "lblLB_SetLimitEnabled_Rslt"));
            // Item 2 of the state combo reads back as DOUBLE_SIDED.
            Ui.Pick(f, "cboLB_SetLimitEnabled_State", 2);
            Ui.Click(f, "btnLB_SetLimitEnabled");
            Assert.Equal("Success", Ui.Text(f, "lblLB_SetLimitEnabled_Rslt"));
            Ui.Click(f, "btnLB_GetLimitEnabled");
            Assert.Equal("DOUBLE_SIDED", Ui.Text(f, "lblLB_GetLimitEnabled_State"));
            Assert.Equal("Success", Ui.Text(f, "lblLB_GetLimitEnabled_Rslt"));

            // Rule item 3 reads back as PASS_GTE.
            Ui.Pick(f, "cboSetSingleSidedLimit_Rule", 3);
            Value(f, "udSetSingleSidedLimit", -12.5m, "btnSetSingleSidedLimit", "lblSetSingleSidedLimit",
                "btnLB_GetSingleSidedLimit", "lblGetSingleSidedLimit", "-12.50 DBM:  PASS_GTE");

            // The lower limit and the rule are set first, so the one set click inside Value sends
            // all three values.
            Ui.SetValue(f, "udLB_SetDoubleSidedLimit_Lower", -20);
            Ui.Pick(f, "cboLB_SetDoubleSidedLimit_Rule", 1);
            Value(f, "udLB_SetDoubleSidedLimit_Upper", -5, "btnSetDoubleSidedLimit", "lblLB_SetDoubleSidedLimit",
                "btnGetDoubleSidedLimit", "lblGetDoubleSidedLimit", "LL: -20.00  UL: -5.00  DBM  : PASS_BETWEEN_INC");
            // The double-sided get also has its own result label.
            Assert.Equal("Success", Ui.Text(f, "lblGetDoubleSidedLimit_Rslt"));
            // Turns limits off through the declarations directly once the checks have passed.
            LB_API2_Declarations.LB_SetLimitEnabled(2, LB_API2_Declarations.LIMIT_STYLE.LIMITS_OFF);
        });

        [Fact]
        public void TTLTriggerIn_EnabledInvertedTimeOut() => Settings("tabTriggering", f =>
        {
            OnOff(f, "cboSetTTLTriggerInEnabled", "btnSetTTLTriggerInEnabled", "lblSetTTLTriggerInEnabled", "btnGetTTLTriggerInEnabled", "lblGetTTLTriggerInEnabled");
            OnOff(f, "cboSetTTLTriggerInInverted", "btnSetTTLTriggerInInverted", "lblSetTTLTriggerInInverted", "btnGetTTLTriggerInInverted", "lblGetTTLTriggerInInverted");
            // The time-out reads back in milliseconds: "250 msec :Success".
            Value(f, "udSetTTLTriggerInTimeOut", 250, "btnSetTTLTriggerInTimeOut", "lblSetTTLTriggerInTimeOut",
                "btnGetTTLTriggerInTimeOut", "lblGetTTLTriggerInTimeOut", "250 msec :Success");
        });

        [Fact]
        public void TTLTriggerOut_EnabledInverted() => Settings("tabTriggering", f =>
        {
            OnOff(f, "cboSetTTLTriggerOutEnabled", "btnSetTTLTriggerOutEnabled", "lblSetTTLTriggerOutEnabled", "btnGetTTLTriggerOutEnabled", "lblGetTTLTriggerOutEnabled");
            OnOff(f, "cboSetTTLTriggerOutInverted", "btnSetTTLTriggerOutInverted", "lblSetTTLTriggerOutInverted", "btnGetTTLTriggerOutInverted", "lblGetTTLTriggerOutInverted");
        });

        [Fact]
        public void RecorderOut_SetupAndEnabled() => Settings("tabRecorderOut", f =>
        {
            // The zero level is set first, and Value then sets the one level and sends both,
            // reading back "-20.500 :10.000 :DBM: Success".
            Ui.SetValue(f, "udSetRecorderOutSetup_Zero", -20.5m);
            Value(f, "udSetRecorderOutSetup_One", 10, "btnSetRecorderOutSetup", "lblSetRecorderOutSetup",
                "btnGetRecorderOutSetup", "lblGetRecorderOutSetup", "-20.500 :10.000 :DBM: Success");
            OnOff(f, "cboSetRecorderOutEnabled", "btnSetRecorderOutEnabled", "lblSetRecorderOutEnabled",
                "btnGetRecorderOutEnabled", "lblGetRecorderOutEnabled", " : Success");
        });
    }
}
