/*
 * Exercises initialization, frequency, units, averages and the single and timer-driven CW and
 * pulse readings of tabInitCW, plus pass/fail limits set on tabLimits and the close button.
 * Expected readings are exact label strings, so any change in rounding or layout fails them. Ready
 * puts 123456 into a known initialized state with chosen units; tests that change units or limits
 * put dBm or LIMITS_OFF back before they end.
 */
using System.Windows.Forms;
using Xunit;

namespace Dallaren_TestHarness.Tests
{
    /// <summary>
    /// tabInitCW on sensor 123456 (row 0, address 1, peak -10 dBm). The stand-in's pulse (25 us of
    /// 100 us, 1 us edges, 0.5 dB droop, floor 45 dB down) measures CW -16.43 dBm, pulse -10.38,
    /// peak -9.99 dBm and a 24.79 % duty cycle (pulse criteria 10 %).
    /// </summary>
    public class InitCWTabTests
    {
        /// <summary>
        /// The constants include the labels' exact spacing, unit text and trailing comma.
        /// </summary>
        const string CW = "-16.43 dBm";
        const string Pulse = "Pulse=-10.38 dBm,  Peak=-9.99 dBm, CW=-16.43 dBm, DC=24.79%,";

        /// <summary>Selects 123456, initializes it and sets the units combo's item units.</summary>
        static void Ready(Form f, int units = 0)
        {
            Ui.SelectSensor(f, 0);
            Ui.Click(f, "btnLB_InitializeSensor_Addr");
            // Combo index 0 gives dBm, the unit the CW and Pulse constants assume; index 4 gives
            // dBmV.
            Ui.Pick(f, "cboLB_SetMeasurementPowerUnits", units);
            Ui.Click(f, "btnLB_SetMeasurementPowerUnits");
        }

        [Fact]
        public void InitializeByIndexAddressAndSerial()
        {
            Ui.Run("tabInitCW", f =>
            {
                Ui.SelectSensor(f, 1);
                Ui.Click(f, "btnLB_InitializeSensor_Idx");
                Ui.Click(f, "btnLB_InitializeSensor_Addr");
                Ui.Click(f, "btnLB_InitializeSensor_SN");
                Assert.Equal(new[] { "Success", "Success", "Success" }, new[] { Ui.Text(f, "lblLB_InitializeSensor_Idx"),
                    Ui.Text(f, "lblLB_InitializeSensor_Addr"), Ui.Text(f, "lblLB_InitializeSensor_SN") });
                // After btnClear the index field is -1, so initialization by index must fail.
                Ui.Click(f, "btnClear");
                Ui.Click(f, "btnLB_InitializeSensor_Idx");
                Assert.Equal("Failed", Ui.Text(f, "lblLB_InitializeSensor_Idx"));
            });
        }

        [Fact]
        public void Frequency_SetThenGet()
        {
            Ui.Run("tabInitCW", f =>
            {
                Ui.SelectSensor(f, 0);
                Ui.SetText(f, "txtLB_SetFrequency", "2450000000");
                Ui.Click(f, "btnLB_SetFrequency");
                // A successful set rewrites the input with two decimals, and the get shows the
                // same text.
                Assert.Equal("2450000000.00", Ui.Text(f, "txtLB_SetFrequency"));
                Assert.Equal("Success", Ui.Text(f, "lblLB_SetFrequency"));
                Ui.Click(f, "btnLB_GetFrequency");
                Assert.Equal("2450000000.00", Ui.Text(f, "txtLB_GetFrequency"));
                Assert.Equal("Success", Ui.Text(f, "lblLB_GetFrequency"));
            });
        }

        /// <summary>The harmless mistake: a frequency that is no number is refused and nothing is sent.</summary>
        [Fact]
        public void Frequency_NotANumber_IsRefused()
        {
            Ui.Run("tabInitCW", f =>
            {
                Ui.SelectSensor(f, 0);
                Ui.Click(f, "btnLB_GetFrequency");
                // The current frequency is read first, so the check after the refused set can show
                // nothing changed.
                string before = Ui.Text(f, "txtLB_GetFrequency");
                Ui.SetText(f, "txtLB_SetFrequency", "2.4 GHz");
                Ui.Click(f, "btnLB_SetFrequency");
                Assert.Equal("Failed", Ui.Text(f, "txtLB_SetFrequency"));
                Assert.Equal("Failed", Ui.Text(f, "lblLB_SetFrequency"));
                Ui.Click(f, "btnLB_GetFrequency");
                Assert.Equal(before, Ui.Text(f, "txtLB_GetFrequency"));
            });
        }

        [Fact]
        public void Units_SetGet_AndReadingInThem()
        {
            Ui.Run("tabInitCW", f =>
            {
                Ready(f, 4);
                Assert.Equal("Success", Ui.Text(f, "lblLB_SetMeasurementPowerUnits"));
                Ui.Click(f, "btnLB_GetMeasurementPowerUnits");
                Assert.Equal("Units = DBMV", Ui.Text(f, "lblLB_GetMeasurementPowerUnits"));
                Ui.Click(f, "btnLB_MeasureCW");
                // Into 50 Ω, 0 dBm is 223.6 mV, or 46.99 dBmV, so -16.43 dBm + 46.99 gives 30.56
                // dBmV.
                Assert.Equal("30.56 dBmV", Ui.Text(f, "lblLB_MeasureCW"));
                // Units go back to dBm for the tests that compare against the dBm constants.
                Ready(f, 0);
            });
        }

        [Fact]
        public void Averages_SetThenGet()
        {
            Ui.Run("tabInitCW", f =>
            {
                Ui.SelectSensor(f, 0);
                Ui.SetText(f, "txtLB_SetAverages", "16");
                Ui.Click(f, "btnLB_SetAverages");
                Assert.Equal("Success", Ui.Text(f, "lblLB_SetAverages"));
                Ui.Click(f, "btnLB_GetAverages");
                Assert.Equal("16", Ui.Text(f, "txtLB_GetAverages"));
                Assert.Equal("Success", Ui.Text(f, "lblLB_GetAverages"));
            });
        }

        [Fact]
        public void CWAndPulse_Single()
        {
            Ui.Run("tabInitCW", f =>
            {
                Ready(f);
                Ui.Check(f, "ckCWPF", false);
                Ui.Check(f, "ckPulsePF", false);
                Ui.Click(f, "btnLB_MeasureCW");
                Assert.Equal(CW, Ui.Text(f, "lblLB_MeasureCW"));
                Ui.Click(f, "btnLB_MeasurePulse");
                Assert.Equal(Pulse, Ui.Text(f, "lblLB_MeasurePulse"));
            });
        }

        /// <summary>A single-sided limit "pass above -12 dBm": CW (-16.43) fails, the pulse (-10.38) passes.</summary>
        [Fact]
        public void CWAndPulse_PassFail()
        {
            Ui.Run("tabLimits", f =>
            {
                Ui.SelectSensor(f, 0);
                try
                {
                    // Limit -12 dBm with rule index 2 (PASS_GT): -16.43 is below it and fails,
                    // -10.38 is above it and passes.
                    Ui.SetValue(f, "udSetSingleSidedLimit", -12);
                    Ui.Pick(f, "cboSetSingleSidedLimit_Rule", 2);   // PASS_GT
                    Ui.Click(f, "btnSetSingleSidedLimit");
                    Ui.Pick(f, "cboLB_SetLimitEnabled_State", 1);   // SINGLE_SIDED
                    Ui.Click(f, "btnLB_SetLimitEnabled");

                    Ui.Tab(f, "tabInitCW");
                    Ready(f);
                    Ui.Check(f, "ckCWPF", true);
                    Ui.Check(f, "ckPulsePF", true);
                    Ui.Click(f, "btnLB_MeasureCW");
                    Assert.Equal(CW + " - FAIL", Ui.Text(f, "lblLB_MeasureCW"));
                    Ui.Click(f, "btnLB_MeasurePulse");
                    Assert.Equal(Pulse + " - PASS", Ui.Text(f, "lblLB_MeasurePulse"));
                }
                finally
                {
                    // Limits are switched off at address 1, 123456's address, so later readings
                    // carry no PASS or FAIL suffix.
                    LB_API2_Declarations.LB_SetLimitEnabled(1, LB_API2_Declarations.LIMIT_STYLE.LIMITS_OFF);
                }
            });
        }

        [Fact]
        public void CloseButtonClosesTheWindow()
        {
            Ui.Run(null, f =>
            {
                Ui.Click(f, "btnCloseAll");
                // btnCloseAll must dispose the main form.
                Assert.True(f.IsDisposed);
            });
        }

        [Fact]
        public void CWAndPulse_ContinuousByTimer()
        {
            Ui.Run("tabInitCW", f =>
            {
                Ready(f);
                Label cw = Ui.Get<Label>(f, "lblLB_MeasureCW"), pulse = Ui.Get<Label>(f, "lblLB_MeasurePulse");
                Timer tCW = Ui.Get<Timer>(f, "tmrLB_MeasureCW"), tPulse = Ui.Get<Timer>(f, "tmrLB_MeasurePulse");
                // Both labels are blanked so the wait below only succeeds on fresh readings from
                // the timers.
                cw.Text = pulse.Text = "";

                Ui.Check(f, "cbLB_MeasureCW", true);
                Ui.Check(f, "cbLB_MeasurePulse", true);
                Assert.True(tCW.Enabled && tPulse.Enabled);
                Assert.True(Ui.Until(() => cw.Text == CW && pulse.Text == Pulse), cw.Text + " | " + pulse.Text);

                Ui.Check(f, "cbLB_MeasureCW", false);
                Ui.Check(f, "cbLB_MeasurePulse", false);
                Assert.False(tCW.Enabled || tPulse.Enabled);
                cw.Text = pulse.Text = "";
                // Waiting twice the longer timer interval plus 100 ms covers at least two ticks of
                // each timer; empty labels show neither fired.
                Ui.Pump(System.Math.Max(tCW.Interval, tPulse.Interval) * 2 + 100);
                Assert.Equal("", cw.Text + pulse.Text);
            });
        }
    }
}
