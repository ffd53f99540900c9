/*
 * Covers the diagnostic CW readings, sweep counters, raw coefficient buffers, burst measurements,
 * the factory-password refusal and the code window, all on sensor 123456. Readings are checked
 * against ranges worked out from that sensor's pulse: -10 dBm peak, a quarter duty cycle and a
 * floor 45 dB down. Timer-driven modes are checked by waiting for several readings, switching the
 * mode off and confirming that no more arrive. The code-window test disposes every open frmCode at
 * the end, because closing one only hides it.
 */
using System;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Xunit;

namespace Dallaren_TestHarness.Tests
{
    /// <summary>tabOptions, tabDiag (with burst) and the code window, on sensor row 0 (123456, -10 dBm peak).</summary>
    public class DiagTabTests
    {
        /// <summary>
        /// A DiagCW line: peak, min (dBm), avg W, avg W uncorrected, freq hi, lo, temp C, F, ...
        /// </summary>
        static void AssertDiagLine(string line)
        {
            // A reading must split into exactly 12 fields; field 0 is the peak, 1 the minimum, 6
            // and 7 the temperature in C and F.
            string[] w = PP.Split(line);
            Assert.Equal(12, w.Length);
            Assert.InRange(PP.Num(w[0]), -10.05, -9.95);        // the pulse peak
            // Peak minus minimum should be about 45 dB; the 43 to 50 range allows for noise on the
            // floor.
            Assert.InRange(PP.Num(w[0]) - PP.Num(w[1]), 43, 50); // the floor 45 dB down, with noise
            // The expected text is built with the same "##0.000" format and current culture,
            // giving "25.000" and "77.000" whatever the decimal separator.
            Assert.Equal(25.0.ToString("##0.000"), w[6]);
            Assert.Equal(77.0.ToString("##0.000"), w[7]);
        }

        [Fact]
        public void DiagnosticCWToTheListOnceAndContinuouslyThenCleared()
        {
            Ui.Run(null, f =>
            {
                PP.Sensor(f);
                ListBox l = Ui.Get<ListBox>(f, "lstDiagRslt");
                // File logging off and list logging on, so each reading adds exactly one list row;
                // averages go to the field's own Minimum.
                Ui.Check(f, "chkLog2File", false);
                Ui.Check(f, "chkLogToList", true);
                Ui.SetValue(f, "udAverages", Ui.Get<NumericUpDown>(f, "udAverages").Minimum);
                PP.Press(f, "btnLB_DiagCW");
                Assert.Single(l.Items);
                AssertDiagLine(l.Items[0].ToString());
                Ui.Check(f, "chkContinuousDiag", true);
                // Three or more rows show that the timer fired repeatedly, not only once.
                Assert.True(Ui.Until(() => l.Items.Count >= 3), "tmrDiagCW added no readings");
                Ui.Check(f, "chkContinuousDiag", false);
                int n = l.Items.Count;
                // After continuous mode is unticked the count must not grow during a 400 ms wait,
                // which shows the timer stopped.
                Ui.Pump(400);
                Assert.Equal(n, l.Items.Count);
                AssertDiagLine(l.Items[n - 1].ToString());
                PP.Press(f, "btnClrDiagList");
                Assert.Empty(l.Items);
            });
        }

        [Fact]
        public void DiagnosticCWToAFileInTheBrowsedFolderOverwrittenThenAppended()
        {
            // A fresh folder with a GUID in its name keeps runs apart; it is deleted with its
            // contents in the finally block.
            string dir = Path.Combine(Path.GetTempPath(), "diag" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(dir);
            try
            {
                Ui.Run(null, f =>
                {
                    PP.Sensor(f);
                    // SelectedPath is set before btnBrowse and the dialog is answered OK, so
                    // txtPath must take exactly that folder.
                    Ui.Get<FolderBrowserDialog>(f, "brwsPath").SelectedPath = dir;
                    Ui.Answers a = Ui.Answer(DialogResult.OK);
                    PP.Press(f, "btnBrowse");
                    Assert.Single(a);
                    Assert.Equal(dir, Ui.Text(f, "txtPath"));
                    PP.Press(f, "btnNewDefault");
                    string name = Ui.Text(f, "txtFileName");
                    // The default name is serial, today's date as yyyyMMdd, six digits and ".txt".
                    Assert.Matches(@"^123456_" + DateTime.Now.ToString("yyyyMMdd") + @"_\d{6}\.txt$", name);

                    Ui.Check(f, "chkLogToList", false);
                    Ui.Check(f, "chkLog2File", true);
                    Ui.Check(f, "rbCreateOverwrite", true);
                    PP.Press(f, "btnLB_DiagCW");
                    PP.Press(f, "btnLB_DiagCW");
                    string file = Path.Combine(dir, name);
                    // In overwrite mode each reading recreates the file, so two readings leave one
                    // line.
                    Assert.Single(File.ReadAllLines(file));
                    Ui.Check(f, "rbAppend", true);
                    PP.Press(f, "btnLB_DiagCW");
                    string[] lines = File.ReadAllLines(file);
                    // Append mode adds the third reading as a second line.
                    Assert.Equal(2, lines.Length);
                    string[] p = lines[1].Split('\t');
                    // Lines are tab-separated: field 0 is the date in year/day/month order, field
                    // 2 the reading itself.
                    Assert.Equal(DateTime.Now.Date.ToString("yyyy/dd/MM"), p[0]);
                    AssertDiagLine(p[2]);
                    // List logging was off, so nothing reached the list.
                    Assert.Empty(Ui.Get<ListBox>(f, "lstDiagRslt").Items);
                });
            }
            finally
            {
                Directory.Delete(dir, true);
            }
        }

        [Fact]
        public void DiagnosticSweepsCountedSingleAndContinuous()
        {
            Ui.Run(null, f =>
            {
                PP.Sensor(f);
                // In single mode each press takes one sweep and the pass count accumulates, giving
                // "Success: 2".
                Ui.Check(f, "rbDiagSgl", true);
                PP.Press(f, "cmdDiagSweep");
                PP.Press(f, "cmdDiagSweep");
                Assert.Equal("Success: 2", Ui.Text(f, "lblDiagSweepPass"));
                // a sweep time (a whole number of us) and a delay of 1 to 10000 us were picked at random
                PP.Press(f, "btnGetSweepTime");
                // The label shows a whole number of microseconds, then the status.
                Assert.Matches(@"^\d+ usec : Success$", Ui.Text(f, "lblGetSweepTime"));
                Assert.InRange(Ui.Get<NumericUpDown>(f, "udPP_SetSweepDelay_Delay").Value, 1, 10000);

                PP.Show(f, "rbDiagCont");
                // Starting continuous mode resets the error count to 0 and disables the
                // single-sweep button while tmrContSweep runs.
                Ui.Fire(f, "rbDiagCont", "OnClick");
                Assert.Equal(" - error: 0", Ui.Text(f, "lblDiagSweepFail"));
                Assert.False(Ui.Get<Button>(f, "cmdDiagSweep").Enabled);
                Assert.True(Ui.Until(() => Ui.Text(f, "lblDiagSweepPass").StartsWith("Success: ")), "tmrContSweep took no sweeps");
                // Going back to single mode stops the timer and restarts the pass count, so the
                // next single sweep reads "Success: 1".
                Ui.Check(f, "rbDiagSgl", true);
                Assert.False(Ui.Get<Timer>(f, "tmrContSweep").Enabled);
                Assert.Equal(" - error: 0", Ui.Text(f, "lblDiagSweepFail"));
                PP.Press(f, "cmdDiagSweep");
                Assert.Equal("Success: 1", Ui.Text(f, "lblDiagSweepPass"));
            });
        }

        [Fact]
        public void CoefficientsStoredAndRawBuffersListedAndCopied()
        {
            Ui.Run(null, f =>
            {
                PP.Sensor(f);
                PP.Press(f, "button1");
                ListBox l = Ui.Get<ListBox>(f, "listBox1");
                PP.Press(f, "button48");
                // 126 values in rows of 8, low speed: one 100 us period in bins, high speed: 0.2 us apart
                Assert.Equal(35, l.Items.Count);
                Assert.Equal("LSTemp: 2500    2500", l.Items[0]);
                Assert.Equal("HSTemp: 2500    2500", l.Items[18]);
                int[] ls8 = Row(l, 2), ls40 = Row(l, 6), hs8 = Row(l, 20), hs120 = Row(l, 34);
                Assert.True(ls8.All(v => v > 90000 && v < 101000), "LS bins 8-15 are in the pulse (100000 nW)");
                Assert.True(ls40.All(v => v < 10), "LS bins 40-47 are on the floor");
                Assert.True(hs8.All(v => v > 90000 && v < 101000), "HS 1.6-3.0 us are in the pulse");
                // At 0.2 us a point, HS index 120 is 24 us and 125 is 25 us, the pulse's end, so
                // the first value must be high and the last on the floor.
                Assert.Equal(6, hs120.Length);
                Assert.True(hs120[0] > 85000 && hs120[5] < 10, "HS 24 us in (0.5 dB droop), 25 us out of the pulse");
                // the clipboard gets every eighth value
                string[] clip = Clipboard.GetText().Split(new[] { '\n' }, StringSplitOptions.RemoveEmptyEntries);
                Assert.Equal(36, clip.Length);
                Assert.Equal("2500", clip[0]);
                Assert.Equal("LS 8:    " + ls8[0], clip[3]);
                Assert.Equal(hs8[0].ToString(), clip[21]);
                PP.Press(f, "button47");
                // button47 empties the buffer list.
                Assert.Empty(l.Items);
            });
        }

        /// <summary>The numbers of listBox1's row i ("LSPwr008:     000123 ...").</summary>
        static int[] Row(ListBox l, int i)
        {
            return PP.Split(l.Items[i].ToString()).Skip(1).Select(int.Parse).ToArray();
        }

        [Fact]
        public void BurstPeakAverageAndMinimum()
        {
            Ui.Run(null, f =>
            {
                PP.Sensor(f);
                // With delay 0 and 100 us the window covers one whole period: a quarter duty cycle
                // at -10 dBm averages -10 + 10·log10(0.25) ≈ -16.0 dBm, pulled a little lower by
                // the edges and droop, hence -16.8 to -16.0; the minimum is near the floor, about
                // -55 dBm.
                Ui.Check(f, "chkBurstTrigExt", true);
                Ui.SetValue(f, "udBurstDelay", 0);
                Ui.SetValue(f, "udBurstTime", 100);
                PP.Press(f, "button49");
                // a whole period: the peak, a quarter duty cycle's average, the floor
                Assert.InRange(PP.Num(f, "lblBurstPeak"), -10.05, -9.95);
                Assert.InRange(PP.Num(f, "lblBurstAvg"), -16.8, -16.0);
                Assert.InRange(PP.Num(f, "lblBurstMin"), -58.5, -53);
                // 10 us from 10 us: inside the pulse
                Ui.Check(f, "chkBurstTrigExt", false);
                Ui.SetValue(f, "udBurstDelay", 10);
                Ui.SetValue(f, "udBurstTime", 10);
                PP.Press(f, "button49");
                // From 10 to 20 us the window lies on the pulse top, so minimum and average sit
                // just under -10 dBm because of the droop.
                Assert.InRange(PP.Num(f, "lblBurstMin"), -10.5, -10.1);
                Assert.InRange(PP.Num(f, "lblBurstAvg"), -10.4, -10.2);
            });
        }
    }

    /// <summary>
    /// The password "1234" is expected to be wrong, so both factory writes must be refused and the
    /// sensor left unchanged.
    /// </summary>
    public class OptionsTabTests
    {
        [Fact]
        public void ModelAndSerialNumberAreRefusedWithoutTheFactoryPassword()
        {
            Ui.Run(null, f =>
            {
                PP.Sensor(f);
                PP.Show(f, "txtPassWord");
                Ui.SetText(f, "txtPassWord", "1234");
                PP.Pick(f, "cboLB_SetModelNumber", 1);
                PP.Press(f, "btnLB_SetModelNumber");
                Assert.Equal("Failed", Ui.Text(f, "lblLB_SetModelNumber"));
                Ui.SetText(f, "txtLB_SetSerialNumber", "999999");
                Ui.Answers a = Ui.Answer(DialogResult.OK);
                PP.Press(f, "btnLB_SetSerialNumber");
                // A refused serial number raises one error dialog, answered OK, as well as the
                // "Failed" label.
                Assert.Equal(new[] { "Error occurred while setting the serial number..." }, a);
                Assert.Equal("Failed", Ui.Text(f, "lblLB_SetSerialNumber"));
                // the sensor kept its serial number and model
                Ui.SelectSensor(f, 0);
                Assert.EndsWith("123456", Ui.Get<ListBox>(f, "lstLB_SensorList").Items[0].ToString());
                Assert.Equal("LB480A", Ui.Text(f, "lblCurrMN"));
            });
        }
    }

    /// <summary>
    /// Checks that the code window is created once, fills only while chkAddCode is ticked, and
    /// hides rather than closes.
    /// </summary>
    public class CodeWindowTests
    {
        [Fact]
        public void CodeWindowShowsTheTimeOutModeCodeAndClosingItUnticksAddCode()
        {
            Ui.Run(null, f =>
            {
                PP.Sensor(f);
                try
                {
                    // button50 must show the harness's frmCode with MainForm pointing back to the
                    // main form, read-only, multiline and empty.
                    PP.Press(f, "button50");
                    frmCode code = Ui.Get<frmCode>(f, "frm");
                    Assert.True(code.Visible);
                    Assert.Same(f, code.MainForm);
                    TextBox txt = Ui.On<TextBox>(code, "txtCode");
                    Assert.True(txt.ReadOnly && txt.Multiline);
                    Assert.Equal("", txt.Text);

                    PP.Show(f, "chkAddCode");
                    Ui.Check(f, "chkAddCode", true);
                    // Ticking chkAddCode reuses the existing window instead of creating a second
                    // one.
                    Assert.Same(code, Ui.Get<frmCode>(f, "frm"));
                    PP.Pick(f, "cboPP_SetTimeOutMode", 0);
                    PP.Press(f, "btnPP_SetTimeOutMode");
                    // While adding code is on, each API call appends the source line of that call
                    // to txtCode.
                    Assert.Contains("LB_API2_Declarations.PP_SetAutoTimeOutMode(addr, swpTimeOutMode);", txt.Text);
                    PP.Press(f, "btnPP_GetTimeOutMode");
                    Assert.Equal("ST_OFF : Success", Ui.Text(f, "lblPP_GetTimeOutMode"));
                    Assert.Contains("LB_API2_Declarations.PP_GetAutoTimeOutMode(addr, ref timeOutState);", txt.Text);

                    // Close raises FormClosing with UserClosing, which frmCode cancels: it hides
                    // itself and calls MainForm.DisableAddText, so the window is not disposed and
                    // chkAddCode is unticked.
                    code.Close();
                    Application.DoEvents();
                    Assert.False(code.Visible);
                    Assert.False(code.IsDisposed);
                    Assert.False(Ui.Get<CheckBox>(f, "chkAddCode").Checked);
                    int n = txt.TextLength;
                    PP.Press(f, "btnPP_SetTimeOutMode");
                    // With chkAddCode off, a further call must append nothing.
                    Assert.Equal(n, txt.TextLength);
                    PP.Show(f, "chkAddCode");
                    Ui.Check(f, "chkAddCode", true);
                    // Ticking chkAddCode again shows the same hidden instance.
                    Assert.True(code.Visible);
                    Assert.Same(code, Ui.Get<frmCode>(f, "frm"));
                }
                finally
                {
                    // Hidden windows stay open, so every frmCode is disposed here to keep it from
                    // leaking into other tests.
                    foreach (frmCode c in Application.OpenForms.OfType<frmCode>().ToList())
                        c.Dispose();
                }
            });
        }
    }
}
