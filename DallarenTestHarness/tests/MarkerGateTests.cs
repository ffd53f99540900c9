/*
 * Checks the marker and gate jobs against a trace of five equal pulses, reading the trace values
 * back first so the expected amplitudes come from the same data. Peaks are compared in two orders,
 * by trace position and by descending amplitude, and each marker move must land on the peak that
 * ordering predicts. Pulse-edge tests use a shorter, finer trace so the 1 us edges span several
 * points.
 */
using System;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Xunit;

namespace Dallaren_TestHarness.Tests
{
    /// <summary>
    /// tabPPMarkers and tabPPGates on a 500 us trace (1 us a point) of five -10 dBm pulses, 25 us
    /// wide, rising at 0, 100, ... 400 us.
    /// </summary>
    public class MarkerTabTests
    {
        /// <summary>Trace indexes of the rows ("{idx,6}{dBm,10:0.00} dBm") of a peaks list.</summary>
        static int[] Peaks(Form f, string list)
        {
            // The first field of each row is the trace index of the peak.
            return Ui.Get<ListBox>(f, list).Items.Cast<object>().Select(o => int.Parse(PP.Split(o.ToString())[0])).ToArray();
        }

        /// <summary>Clicks a marker move; returns the index its label shows ("Idx = n  amp dBm  time").</summary>
        static int Move(Form f, string button, string label, double[] tr)
        {
            PP.Press(f, button);
            // The pattern needs exactly two spaces between fields, and the amplitude must match
            // the trace at that index within 0.02 dB, so label and trace are checked against each
            // other.
            Match m = Regex.Match(Ui.Text(f, label), @"^Idx = (\d+)  (\S+) dBm  \S+$");
            Assert.True(m.Success, button + ": " + Ui.Text(f, label));
            int idx = int.Parse(m.Groups[1].Value);
            Assert.Equal(tr[idx], PP.Num(m.Groups[2].Value), 0.02);
            return idx;
        }

        [Fact]
        public void AnalysisTracePlainAndWithMarkerSettingsAndItsLength()
        {
            Ui.Run(null, f =>
            {
                PP.Sweep(f);
                PP.Press(f, "btnPP_CurrTrace2AnalysisTrace");
                Assert.Equal("Success", Ui.Text(f, "lblPP_CurrTrace2AnalysisTrace"));
                PP.Press(f, "btnPP_GetAnalysisTraceLength");
                // 500 us at 1 us a point gives 500 points.
                Assert.Equal("500 : Success", Ui.Text(f, "lblPP_GetAnalysisTraceLength"));
                // The "_Mrks" copy also sends the peak criterion and threshold; the pulse-criteria
                // readback of 50 shows they arrived.
                Ui.SetValue(f, "udPP_GetPeaks_Idx_PkCrit_Mkrs", 50);
                Ui.SetValue(f, "udPP_GetPeaks_Idx_MeasThresh_Mkrs", -30);
                PP.Press(f, "btnPP_CurrTrace2AnalysisTrace_Mrks");
                Assert.Equal("Success", Ui.Text(f, "lblPP_CurrTrace2AnalysisTrace_Mrks"));
                // the marker settings went to the sensor: its pulse criteria reads 50 %
                PP.Press(f, "btnLB_GetPulseCriteria");
                Assert.Equal(50.0.ToString("F3") + " : Success", Ui.Text(f, "lblLB_GetPulseCriteria"));
            });
        }

        [Fact]
        public void PeaksByIndexAndByValue()
        {
            Ui.Run(null, f =>
            {
                PP.Analysis(f);
                double[] tr = PP.Listed(f);
                PP.Press(f, "btnPP_GetPeaks_Idx");
                PP.Press(f, "btnPP_GetPeaksFromTr_Val");
                Assert.Equal("Count = 5", Ui.Text(f, "lblPP_GetPeaks_Idx_Count"));
                Assert.Equal("Count = 5", Ui.Text(f, "lblPP_GetPeaks_Val_Count"));
                int[] byIdx = Peaks(f, "lstPP_GetPeaks_Idx"), byVal = Peaks(f, "lstPP_GetPeaks_Val");
                // one peak near the start of each pulse, in trace order; then highest first
                for (int i = 0; i < 5; i++)
                    Assert.InRange(byIdx[i], 100 * i + 1, 100 * i + 5);
                // The by-value list holds the same peaks sorted from highest trace amplitude down.
                Assert.Equal(byIdx.OrderByDescending(i => tr[i]), byVal);
                Assert.Equal(tr[byVal[0]], PP.Num(PP.Split(Ui.Get<ListBox>(f, "lstPP_GetPeaks_Val").Items[0].ToString())[1]), 0.02);
                // a threshold above the pulses: no peak
                Ui.SetValue(f, "udPP_GetPeaks_Idx_MeasThresh_Mkrs", 0);
                PP.Press(f, "btnPP_GetPeaks_Idx");
                Assert.Equal("Count = ?", Ui.Text(f, "lblPP_GetPeaks_Idx_Count"));
                Assert.Empty(Ui.Get<ListBox>(f, "lstPP_GetPeaks_Idx").Items);
            });
        }

        [Fact]
        public void MarkerMovesBetweenPeaks()
        {
            Ui.Run(null, f =>
            {
                PP.Analysis(f);
                double[] tr = PP.Listed(f);
                PP.Press(f, "btnPP_GetPeaks_Idx");
                PP.Press(f, "btnPP_GetPeaksFromTr_Val");
                int[] byIdx = Peaks(f, "lstPP_GetPeaks_Idx"), byVal = Peaks(f, "lstPP_GetPeaks_Val");
                Ui.SetValue(f, "udMkrIdx", 3);
                // Value moves follow byVal: to the highest, one lower, one higher and to the
                // lowest; position moves follow byIdx: first, next, previous and last.
                Assert.Equal(byVal[0], Move(f, "btnPP_MarkerToPk", "lblPP_MarkerToPk", tr));
                Assert.Equal(byVal[1], Move(f, "btnPP_MarkerPkLower", "lblPP_MarkerPkLower", tr));
                Assert.Equal(byVal[0], Move(f, "btnPP_MarkerPkHigher", "lblPP_MarkerPkHigher", tr));
                Assert.Equal(byVal[4], Move(f, "btnPP_MarkerToLowestPk", "lblPP_MarkerToLowestPk", tr));
                Assert.Equal(byIdx[0], Move(f, "btnPP_MarkerToFirstPk", "lblPP_MarkerToFirstPk", tr));
                Assert.Equal(byIdx[1], Move(f, "btnPP_MarkerNextPk", "lblPP_MarkerNextPk", tr));
                Assert.Equal(byIdx[0], Move(f, "btnPP_MarkerPrevPk", "lblPP_MarkerPrevPk", tr));
                Assert.Equal(byIdx[4], Move(f, "btnPP_MarkerToLastPk", "lblPP_MarkerToLastPk", tr));
                // the moves went to marker 3 (udMkrIdx), which now reads the last peak
                PP.Press(f, "btnGetMarkerPosition");
                Assert.StartsWith(byIdx[4] + "  ", Ui.Text(f, "lblGetMarkerPosition"));
            });
        }

        [Fact]
        public void MarkerModePositionTimeAmplitudesAndValidity()
        {
            Ui.Run(null, f =>
            {
                PP.Analysis(f);
                double[] tr = PP.Listed(f);
                Ui.SetValue(f, "udMkrIdx", 1);
                PP.Pick(f, "cboPP_SetMarkerMode", 2);
                PP.Press(f, "btnPP_SetMarkerMode");
                Assert.Equal("Success", Ui.Text(f, "lblPP_SetMarkerMode"));
                PP.Press(f, "btnPP_GetMarkerMode");
                // The mode label must show the same text as combo item 2.
                Assert.Equal(Ui.Get<ComboBox>(f, "cboPP_SetMarkerMode").Items[2].ToString(), Ui.Text(f, "lblPP_GetMarkerMode"));

                Ui.SetValue(f, "udSetGetMarkerPosition", 10);
                PP.Press(f, "btnSetGetMarkerPosition");
                Assert.Equal("Success", Ui.Text(f, "lblSetGetMarkerPosition"));
                PP.Press(f, "btnGetMarkerPosition");
                // Point 10 is inside the first pulse; position and amplitude use the "##0.0##"
                // format.
                Assert.Equal("10  " + tr[10].ToString("##0.0##"), Ui.Text(f, "lblGetMarkerPosition"));
                PP.Press(f, "btnGetMarkerAmp");
                Assert.Equal(tr[10].ToString("##0.0## dBm"), Ui.Text(f, "lblGetMarkerAmp"));

                // 60 us is between the first two pulses: point 60 on the floor
                Ui.SetValue(f, "udSetGetMarkerTime", 60);
                PP.Press(f, "btnSetGetMarkerTime");
                Assert.StartsWith("60  " + tr[60].ToString("##0.0##") + "  ", Ui.Text(f, "lblSetGetMarkerTime"));
                PP.Press(f, "button2");
                // button2 reads the marker time back: 60 us and the floor level at point 60.
                Assert.Equal(60.0.ToString("##0.00### usec") + ":   " + tr[60].ToString("##0.0##"), Ui.Text(f, "lblGetMarkerTime"));

                // delta 50 us on: point 110, inside the second pulse, about 45 dB above the floor
                Ui.SetValue(f, "udSetGetDeltaMarkerTime", 50);
                PP.Press(f, "btnSetGetDeltaMarkerTime");
                double delta = tr[110] - tr[60];
                // Point 110 is 10 us into the second pulse and point 60 on the floor, so the
                // difference is about 45 dB.
                Assert.InRange(delta, 42, 50);
                string[] w = PP.Split(Ui.Text(f, "lblSetGetDeltaMarkerTime"));
                // The first field is still 60, the reference point the delta is measured from.
                Assert.Equal("60", w[0]);
                Assert.Equal(delta, PP.Num(w[1]), 0.02);
                PP.Press(f, "btnGetDeltaMarkerTime");
                Assert.StartsWith(50.0.ToString("##0.00### usec") + ":   ", Ui.Text(f, "lblGetDeltaMarkerTime"));
                Assert.Equal(delta, PP.Num(PP.Split(Ui.Text(f, "lblGetDeltaMarkerTime"))[2]), 0.02);
                PP.Press(f, "btnGetMarkerDeltaAmp");
                Assert.EndsWith(" dBm", Ui.Text(f, "lblGetMarkerDeltaAmp"));
                Assert.Equal(delta, PP.Num(f, "lblGetMarkerDeltaAmp"), 0.02);

                PP.Press(f, "btnPP_MarkerPosIsValid");
                Assert.Equal("Pos = Valid", Ui.Text(f, "lblPP_MarkerPosIsValid"));
                // Marker 2 in mode 0 is expected to report an invalid position.
                Ui.SetValue(f, "udMkrIdx", 2);
                PP.Pick(f, "cboPP_SetMarkerMode", 0);
                PP.Press(f, "btnPP_SetMarkerMode");
                PP.Press(f, "btnPP_MarkerPosIsValid");
                Assert.Equal("Pos = Invalid", Ui.Text(f, "lblPP_MarkerPosIsValid"));
            });
        }

        [Fact]
        public void PulseEdgesByPositionAndByTime()
        {
            Ui.Run(null, f =>
            {
                // 100 us, 0.2 us a point: the first pulse's 1 us linear rise and fall cross 3 dB
                // down between 0.4 and 0.6 us and 24.4 and 24.6 us, 6 dB down (droop 0.5 dB at
                // the fall) between 0.2 and 0.4 us and 24.6 and 24.8 us
                PP.Analysis(f, 100);
                // 100 us at 0.2 us a point: left index 3 is 0.6 us and right index 122 is 24.4 us,
                // the first points inside the 3 dB crossings.
                Ui.SetValue(f, "udPulseEdgesPos", 3);
                PP.Press(f, "btnPP_GetPulseEdgesPosition");
                Assert.Equal("Left: 3    Right: 122", Ui.Text(f, "lblPulseEdgesPos"));
                Ui.SetValue(f, "udPulseEdgesTime", 6);
                // For 6 dB the crossings are reported as times, 0.4 us on the left and 24.6 us on
                // the right.
                PP.Press(f, "btnPP_GetPulseEdgesTime");
                Assert.Equal("Left: " + 0.4.ToString("#####0.000") + "usec    Right: " + 24.6.ToString("#####0.000") + "usec",
                    Ui.Text(f, "lblPulseEdgesTime"));
            });
        }
    }

    /// <summary>
    /// Gate results must agree with the whole-trace pulse and peak powers read just before.
    /// </summary>
    public class GateTabTests
    {
        [Fact]
        public void GateOverShootAndPulsePowerOfTheAnalysisTrace()
        {
            Ui.Run(null, f =>
            {
                PP.Analysis(f);
                PP.Press(f, "btnPP_GetTracePulsePower");
                PP.Press(f, "btnPP_GetTracePkPwr");
                double pulse = PP.Num(f, "lblPP_GetTracePulsePower"), pk = PP.Num(f, "lblPP_GetTracePkPwr");
                PP.Press(f, "btnPP_GetGatePulsePower");
                // The gate's pulse power must equal the trace pulse power, written with three
                // decimals and "dB".
                Assert.Equal("Success: " + pulse.ToString("F3") + " dB", Ui.Text(f, "lblPP_GetGatePulsePower"));
                // overshoot: peak over pulse power, the 0.5 dB droop across the top making most of it
                PP.Press(f, "btnPP_GetGateOverShoot");
                Assert.StartsWith("Success: ", Ui.Text(f, "lblPP_GetGateOverShoot"));
                double os = PP.Num(f, "lblPP_GetGateOverShoot");
                // Overshoot must be peak minus pulse power within 0.02 dB, and with at most 0.5 dB
                // droop it lies between 0.1 and 0.5 dB.
                Assert.Equal(pk - pulse, os, 0.02);
                Assert.InRange(os, 0.1, 0.5);
            });
        }
    }
}
