/*
 * Dialog that shows an address in a label and lets the user edit four reference values, each
 * exposed as a double but held as a decimal by its up-down control.
 */
using System;
using System.Windows.Forms;

namespace Dallaren_TestHarness
{
    public partial class RgrTst_SetPulseRef : Form
    {
        public RgrTst_SetPulseRef()
        {
            InitializeComponent();
        }

        public int Addr
        {
            get { return addr; }
            // The field keeps the address, so reading it never parses the label text.
            set { addr = value; lblAddr.Text = "Address: " + value.ToString(); }
        }
        private int addr;

        public double Pulse
        {
            get { return (double)udPulse.Value; }
            // A value outside the control's Minimum and Maximum throws
            // ArgumentOutOfRangeException.
            set { udPulse.Value = (decimal)value; }
        }

        public double Peak
        {
            get { return (double)udPeak.Value; }
            set { udPeak.Value = (decimal)value; }
        }

        public double Avg
        {
            get { return (double)udAvg.Value; }
            set { udAvg.Value = (decimal)value; }
        }

        public double DCRef
        {
            get { return (double)udDCRef.Value; }
            set { udDCRef.Value = (decimal)value; }
        }
    }
}
