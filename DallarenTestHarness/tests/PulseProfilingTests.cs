/*
 * Drives the harness's pulse-profiling controls through the Ui helpers and checks what they
 * produce: label texts, listed trace values, clipboard rows and dark pixels on screen. PP chains
 * the setup steps. Sensor resets offset and response and initializes by address. Sweep adds sweep
 * delay, a sweep time and one trace. Analysis builds on Sweep. Tests call the deepest step they
 * need so that their checks start from a fresh 500-point trace. Listed, Num and MeanDbm turn
 * displayed text into numbers, and the expected values are computed from those numbers rather than
 * written as constants.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace Dallaren_TestHarness.Tests
{
    /// <summary>
    /// Steps the pulse-profiling tests share. Sensor row 0 is 123456: a -10 dBm pulse, 25 us wide
    /// every 100 us, its rising edge at t = 0, a noise floor 45 dB down (stubs/LB_API2.c); a trace
    /// has 500 points over the sweep time.
    /// </summary>
    static class PP
    {
        /// <summary>Selects the tab page that holds the named control.</summary>
        public static void Show(Form f, string name)
        {
            // Walks up the parent chain until a TabPage is reached. A control that sits on no tab
            // leaves c null, and then no tab is selected.
            Control c = Ui.Get<Control>(f, name);
            while (c != null && !(c is TabPage))
                c = c.Parent;
            if (c != null)
                Ui.Tab(f, c.Name);
        }

        /// <summary>Selects the control's tab and clicks it.</summary>
        public static void Press(Form f, string name)
        {
            // Show runs before the click so that the control's own page is the selected one when
            // it is clicked.
            Show(f, name);
            Ui.Click(f, name);
        }

        /// <summary>
        /// Selects the combo's tab, then picks item index in it through Ui.Pick.
        /// </summary>
        public static void Pick(Form f, string name, int index)
        {
            Show(f, name);
            Ui.Pick(f, name, index);
        }

        /// <summary>
        /// Sensor row 0 selected, its offset and frequency response off (left by other tests
        /// perhaps), initialized by address on tabPPSetup.
        /// </summary>
        public static void Sensor(Form f)
        {
            // Item 0 of each enable combo is picked and applied before initializing, so offset or
            // response settings left behind by other tests cannot shift the amplitudes.
            Ui.SelectSensor(f, 0);
            Pick(f, "cboLB_SetOffsetEnabled", 0);
            Press(f, "btnLB_SetOffsetEnabled");
            Pick(f, "cboLB_SetResponseEnabled", 0);
            Press(f, "btnLB_SetResponseEnabled");
            Press(f, "btnPPInitializeSensor_Addr");
            // Later steps assume an initialized sensor, so initialization must report exactly
            // "Success".
            Assert.Equal("Success", Ui.Text(f, "lblPPInitializeSensor_Addr"));
        }

        /// <summary>Sweep time sweepUs picked in cboSetSweepTime and set.</summary>
        public static void SweepTime(Form f, int sweepUs)
        {
            ComboBox c = Ui.Get<ComboBox>(f, "cboSetSweepTime");
            // FindIndex compares each item's integer value with sweepUs and returns -1 when none
            // matches, which the assertion reports. For example, sweepUs 500 picks whichever index
            // holds 500.
            int i = c.Items.Cast<object>().ToList().FindIndex(o => Convert.ToInt32(o) == sweepUs);
            Assert.True(i >= 0, "no sweep time " + sweepUs);
            Pick(f, "cboSetSweepTime", i);
            Press(f, "btnPP_SetSweepTime");
        }

        /// <summary>Sensor ready, sweep delay off, sweep time sweepUs, a trace taken by btnPP_GetTrace.</summary>
        public static void Sweep(Form f, int sweepUs = 500)
        {
            Sensor(f);
            Pick(f, "cboSetSweepDelayMode", 0);
            Press(f, "btnSetSweepDelayMode");
            SweepTime(f, sweepUs);
            // Both boxes are cleared before the trace is taken. The drawing test shows that auto
            // draw would draw the trace, and that checkBox1 would start the continuous-sweep
            // timer.
            Ui.Check(f, "chkAutoDraw", false);
            Ui.Check(f, "checkBox1", false);
            Press(f, "btnPP_GetTrace");
        }

        /// <summary>A trace, then the analysis trace with pulse criteria 10 % and threshold -40 dBm (btnPP_CurrTrace2AnalysisTrace_Mrks).</summary>
        public static void Analysis(Form f, int sweepUs = 500)
        {
            Sweep(f, sweepUs);
            // The -40 dBm threshold lies between the -10 dBm pulse top and the floor about 45 dB
            // lower, so only pulse points count.
            Ui.SetValue(f, "udPP_GetPeaks_Idx_PkCrit_Mkrs", 10);
            Ui.SetValue(f, "udPP_GetPeaks_Idx_MeasThresh_Mkrs", -40);
            Press(f, "btnPP_CurrTrace2AnalysisTrace_Mrks");
            Assert.Equal("Success", Ui.Text(f, "lblPP_CurrTrace2AnalysisTrace_Mrks"));
        }

        /// <summary>The amplitudes btnCopy lists in lstPP_GetTrace (after its header row).</summary>
        public static double[] Listed(Form f)
        {
            // btnCopy fills lstPP_GetTrace. The first row must be the header, and each later row's
            // index must equal its position, with i counting from 0 after Skip(1).
            Press(f, "btnCopy");
            ListBox l = Ui.Get<ListBox>(f, "lstPP_GetTrace");
            Assert.Equal("  Idx      Amp(dBm)", l.Items[0]);
            return l.Items.Cast<object>().Skip(1).Select((o, i) =>
            {
                // A row splits into its index and its amplitude; Num parses the second piece.
                string[] p = Split(o.ToString());
                Assert.Equal(i.ToString(), p[0]);
                return Num(p[1]);
            }).ToArray();
        }

        public static string[] Split(string s)
        {
            // Splits on spaces, tabs and colons and drops empty pieces, so "500 : Success" gives
            // "500" and "Success".
            return s.Split(new[] { ' ', '\t', ':' }, StringSplitOptions.RemoveEmptyEntries);
        }

        public static double Num(string s)
        {
            // Parses with the current culture, the same culture in which the expected strings
            // below are formatted, for example with ToString("F3").
            return double.Parse(s, CultureInfo.CurrentCulture);
        }

        /// <summary>The first number in the named label's text.</summary>
        public static double Num(Form f, string label)
        {
            string t = Ui.Text(f, label);
            // Takes the first word that parses as a float, so "-16.4 dBm" gives -16.4. First
            // throws if the label holds no number at all.
            return Num(Split(t).First(w => double.TryParse(w, NumberStyles.Float, CultureInfo.CurrentCulture, out double v)));
        }

        /// <summary>Power sum of dBm values, as a dBm mean.</summary>
        public static double MeanDbm(IEnumerable<double> dbm)
        {
            // Converts each dBm value to milliwatts (10^(d/10)), averages them linearly, and
            // converts back. Example: 0 and -10 dBm give the mean of 1 and 0.1, which is 0.55 mW,
            // about -2.6 dBm.
            return 10 * Math.Log10(dbm.Average(d => Math.Pow(10, d / 10)));
        }

        /// <summary>Dark (trace-coloured) pixels on screen inside the named control.</summary>
        public static int Dark(Form f, string name)
        {
            Control c = Ui.Get<Control>(f, name);
            // Lets pending paint messages run before the screen is captured.
            Application.DoEvents();
            // Only the part of the control that lies on the primary screen is copied and counted.
            Rectangle r = Rectangle.Intersect(c.RectangleToScreen(c.ClientRectangle), Screen.PrimaryScreen.Bounds);
            using (var b = new Bitmap(r.Width, r.Height))
            {
                using (Graphics g = Graphics.FromImage(b))
                    g.CopyFromScreen(r.Location, Point.Empty, r.Size);
                int n = 0;
                for (int x = 0; x < r.Width; x++)
                    for (int y = 0; y < r.Height; y++)
                    {
                        Color p = b.GetPixel(x, y);
                        // Counts every pixel whose three channels are all below 60; the pixel's
                        // colour is not otherwise matched.
                        if (p.R < 60 && p.G < 60 && p.B < 60)
                            n++;
                    }
                return n;
            }
        }
    }

    /// <summary>
    /// Each test opens on tabPPSetup, readies sensor row 0, and checks one group of settings by
    /// setting them and reading them back.
    /// </summary>
    public class PulseProfilingSetupTabTests
    {
        /// <summary>
        /// Presses set and requires "Success", then presses get and compares the full text of the
        /// get label.
        /// </summary>
        static void SetGet(Form f, string set, string setLbl, string get, string getLbl, string expected)
        {
            PP.Press(f, set);
            Assert.Equal("Success", Ui.Text(f, setLbl));
            PP.Press(f, get);
            Assert.Equal(expected, Ui.Text(f, getLbl));
        }

        [Fact]
        public void InitializeByAddressAndTraceLength()
        {
            Ui.Run("tabPPSetup", f =>
            {
                PP.Sensor(f);
                // The trace length of 500 matches the point count of a trace.
                PP.Press(f, "btnPP_GetTraceLength");
                Assert.Equal("500 : Success", Ui.Text(f, "lblPP_GetTraceLength"));
                // Initializing again at address 9 must fail, which shows that the result depends
                // on the address used.
                Ui.SetValue(f, "udAddress", 9);
                PP.Press(f, "btnPPInitializeSensor_Addr");
                Assert.Equal("Failed", Ui.Text(f, "lblPPInitializeSensor_Addr"));
            });
        }

        [Fact]
        public void AveragingTriggerAndTriggerOutAreSetAndReadBack()
        {
            Ui.Run("tabPPSetup", f =>
            {
                PP.Sensor(f);
                Ui.SetValue(f, "udPP_SetTraceAvgs_Avgs", 8);
                SetGet(f, "btnPP_SetTraceAvgs", "lblPP_SetTraceAvgs", "btnPP_GetTraceAvgs", "lblPP_GetTraceAvgs", "8 : Success");
                PP.Pick(f, "cboPP_SetAvgMode", 1);
                SetGet(f, "btnPP_SetAvgMode", "lblPP_SetAvgMode", "btnPP_GetAvgMode", "lblPP_GetAvgMode", "AVG_ON : Success");
                Ui.SetValue(f, "udPP_SetTriggerLevel_Level", -15);
                SetGet(f, "btnPP_SetTriggerLevel", "lblPP_SetTriggerLevel", "btnPP_GetTriggerLevel", "lblPP_GetTriggerLevel",
                    (-15.0).ToString("F3") + " dBm : Success");
                PP.Pick(f, "cboPP_SetTriggerSoure", 2);
                // The control names are used as they stand, including "Soure" and "bnt".
                SetGet(f, "btnPP_SetTriggerSoure", "lblPP_SetTriggerSoure", "bntPP_GetTriggerSoure", "lblPP_GetTriggerSoure", "EXT_TTL : Success");
                PP.Pick(f, "cboPP_SetTriggerOut", 1);
                // The trigger-out get label puts "Success" before the state.
                SetGet(f, "btnPP_SetTriggerOut", "lblPP_SetTriggerOut", "btnPP_GetTriggerOut", "lblPP_GetTriggerOut", "Success: TRG_OUT_ENABLED");
            });
        }

        [Fact]
        public void FilterAndPolesAreSetAndReadBack()
        {
            Ui.Run("tabPPSetup", f =>
            {
                PP.Sensor(f);
                // item 1 is the second filter: the handler adds 1 (FLT_UNK is 0)
                PP.Pick(f, "cboPP_SetFilter", 1);
                SetGet(f, "btnPP_SetFilter", "lblPP_SetFilter", "btnPP_GetFilter", "lblPP_GetFilter", "FLT_300KHZ : Success");
                PP.Pick(f, "cboPP_SetPoles", 1);
                SetGet(f, "btnPP_SetPoles", "lblPP_SetPoles", "btnPP_GetPoles", "lblPP_GetPoles", "TWO_POLE : Success");
            });
        }

        [Fact]
        public void SweepDelayDelayModeAndSweepTimeAreSetAndReadBack()
        {
            Ui.Run("tabPPSetup", f =>
            {
                PP.Sensor(f);
                Ui.SetValue(f, "udPP_SetSweepDelay_Delay", 1234);
                SetGet(f, "btnPP_SetSweepDelay", "lblPP_SetSweepDelay", "btnPP_GetSweepDelay", "lblPP_GetSweepDelay", "1234 : Success");
                PP.Pick(f, "cboSetSweepDelayMode", 1);
                SetGet(f, "btnSetSweepDelayMode", "lblSetSweepDelayMode", "btnGetSweepDelayMode", "lblGetSweepDelayMode", "ON : Success");
                PP.Pick(f, "cboSetSweepDelayMode", 0);
                SetGet(f, "btnSetSweepDelayMode", "lblSetSweepDelayMode", "btnGetSweepDelayMode", "lblGetSweepDelayMode", "OFF : Success");
                ComboBox c = Ui.Get<ComboBox>(f, "cboSetSweepTime");
                // Uses the last sweep time in the combo, read back as its integer value followed
                // by " usec".
                int last = c.Items.Count - 1;
                PP.Pick(f, "cboSetSweepTime", last);
                SetGet(f, "btnPP_SetSweepTime", "lblSetSweepTime", "btnGetSweepTime", "lblGetSweepTime",
                    Convert.ToInt32(c.Items[last]) + " usec : Success");
            });
        }

        [Fact]
        public void TimeOutAndAutoTimeOutModeAreSetAndReadBack()
        {
            Ui.Run("tabPPSetup", f =>
            {
                PP.Sensor(f);
                // Both time-out labels show only the number, with no status text.
                Ui.SetValue(f, "udPP_SetTimeOut", 2500);
                PP.Press(f, "btnPP_SetTimeOut");
                Assert.Equal("2500", Ui.Text(f, "lblPP_SetTimeOut"));
                PP.Press(f, "btnPP_GetTimeOut");
                Assert.Equal("2500", Ui.Text(f, "lblPP_GetTimeOut"));
                PP.Pick(f, "cboPP_SetTimeOutMode", 1);
                SetGet(f, "btnPP_SetTimeOutMode", "lblPP_SetTimeOutMode", "btnPP_GetTimeOutMode", "lblPP_GetTimeOutMode", "ST_ON : Success");
            });
        }
    }

    /// <summary>
    /// Trace tests start on no particular tab; the PP steps select each control's tab themselves.
    /// </summary>
    public class TraceTabTests
    {
        [Fact]
        public void TraceIsTakenListedCopiedAndItsLengthShown()
        {
            Ui.Run(null, f =>
            {
                PP.Sweep(f);
                int addr = (int)Ui.Get<NumericUpDown>(f, "udAddress").Value;
                // The message is compared character for character, including its spelling, and
                // includes the address read from udAddress.
                Assert.Equal("Sweep taken at addr " + addr + " array sized to 500 points and 500 points were retrived", Ui.Text(f, "lblPP_GetTrace"));
                double[] tr = PP.Listed(f);
                Assert.Equal(500, tr.Length);
                // 500 us at 1 us a point: five 25 us pulses at -10 dBm over a floor 45 dB down
                double max = tr.Max();
                Assert.InRange(max, -10.1, -9.9);
                Assert.InRange(max - tr.Min(), 45, 52);
                // Five pulses of 25 points give 125 points near the peak. The lower bound of 115
                // allows edge points that fall more than 1 dB below max.
                Assert.InRange(tr.Count(v => v > max - 1), 115, 125);
                // Index 10 lies inside the first pulse (points 0 to 24), index 60 in the gap (25
                // to 99), and index 110 inside the second pulse (100 to 124).
                Assert.True(tr[10] > max - 1 && tr[60] < max - 40 && tr[110] > max - 1);
                // the clipboard gets "index<TAB>amplitude" rows, once however often it is copied
                PP.Press(f, "btnCopy");
                // Listed has already pressed btnCopy once, so exactly 500 non-empty rows here
                // means the two copies did not add up.
                string[] rows = Clipboard.GetText().Split(new[] { '\n' }, StringSplitOptions.RemoveEmptyEntries);
                Assert.Equal(500, rows.Length);
                for (int i = 0; i < 500; i += 50)
                {
                    string[] p = rows[i].Split('\t');
                    Assert.Equal(i.ToString(), p[0]);
                    // The clipboard amplitude must agree with the listed one to within 0.002.
                    Assert.Equal(tr[i], PP.Num(p[1]), 0.002);
                }
                PP.Press(f, "btnPP_GetTraceLength_Tr");
                Assert.Equal("500 : Success", Ui.Text(f, "lblPP_GetTraceLength_Tr"));
            });
        }

        [Fact]
        public void TraceIsDrawnByButtonByAutoDrawAndNextSweepsByTimer()
        {
            Ui.Run(null, f =>
            {
                PP.Sweep(f);
                // Moving the form to the screen origin keeps the picture box on the primary
                // screen, so Dark can capture it.
                f.Location = Point.Empty;
                PictureBox pb = Ui.Get<PictureBox>(f, "pbTrace");
                PP.Show(f, "pbTrace");
                // The refresh clears the box so that no dark pixels are present before anything is
                // drawn.
                pb.Refresh();
                Assert.Equal(0, PP.Dark(f, "pbTrace"));
                PP.Press(f, "btnDraw");
                Assert.True(PP.Dark(f, "pbTrace") > 100, "btnDraw drew no trace");

                pb.Refresh();
                Ui.Check(f, "chkAutoDraw", true);
                // With auto draw checked, btnDraw is disabled.
                Assert.False(Ui.Get<Button>(f, "btnDraw").Enabled);
                PP.Press(f, "btnPP_GetTrace");
                Assert.True(PP.Dark(f, "pbTrace") > 100, "auto draw drew no trace");

                // checkBox1: each trace starts tmrContSweep2, whose tick takes (and draws) the next
                Timer t = Ui.Get<Timer>(f, "tmrContSweep2");
                Ui.Check(f, "checkBox1", true);
                PP.Press(f, "btnPP_GetTrace");
                Assert.True(t.Enabled);
                // The array reference is kept, and a new sweep is detected when the trAry field
                // holds a different array object.
                double[] taken = Ui.Get<double[]>(f, "trAry");
                Assert.True(Ui.Until(() => Ui.Get<double[]>(f, "trAry") != taken), "no next sweep");
                Ui.Check(f, "checkBox1", false);
                // Once checkBox1 is cleared, the timer must end up disabled.
                Assert.True(Ui.Until(() => !t.Enabled), "sweeps went on");
            });
        }

        [Fact]
        public void TraceAveragePulseAndPeakPowerAndCrestFactor()
        {
            Ui.Run(null, f =>
            {
                PP.Sweep(f);
                double[] tr = PP.Listed(f);
                // The expected average is the power mean of the listed trace, and the expected
                // peak is its largest point.
                double avg = PP.MeanDbm(tr), pk = tr.Max();
                PP.Press(f, "btnPP_GetTraceAvgPower");
                Assert.EndsWith(" dBm", Ui.Text(f, "lblPP_GetTraceAvgPower"));
                Assert.Equal(avg, PP.Num(f, "lblPP_GetTraceAvgPower"), 0.02);
                // 10·log10(0.25) is about -6.02 dB, and -10 - 6.02 gives about -16.0 dBm. Rising
                // and falling edges can pull the average a little lower.
                Assert.InRange(avg, -16.8, -16.0);      // a quarter duty cycle: about 6 dB below the peak
                PP.Press(f, "btnPP_GetTracePkPwr");
                Assert.Equal(pk, PP.Num(f, "lblPP_GetTracePkPwr"), 0.002);
                PP.Press(f, "btnPP_GetTraceCrestFactor");
                Assert.EndsWith(" dB", Ui.Text(f, "lblPP_GetTraceCrestFactor"));
                // The crest factor is the peak minus the average, both in dB.
                Assert.Equal(pk - avg, PP.Num(f, "lblPP_GetTraceCrestFactor"), 0.02);
                PP.Press(f, "btnPP_GetTracePulsePower");
                // Pulse power must lie within 1 dB below the trace peak.
                Assert.InRange(PP.Num(f, "lblPP_GetTracePulsePower"), pk - 1, pk);
            });
        }

        [Fact]
        public void DrawingBeforeAnyTraceAsksForOne()
        {
            Ui.Run("tabGetTrace", f =>
            {
                Ui.Check(f, "chkAutoDraw", false);
                // The answers object is compared as a sequence and must hold exactly one message
                // text, the drawing error.
                Ui.Answers a = Ui.Answer(DialogResult.OK);
                PP.Press(f, "btnDraw");
                Assert.Equal(new[] { "Error occurred while drawing trace...did you take a trace?" }, a);
            });
        }
    }
}
