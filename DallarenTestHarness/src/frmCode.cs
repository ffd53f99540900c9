using System;
using System.Windows.Forms;

namespace Dallaren_TestHarness
{
    public partial class frmCode : Form
    {
        public RgrTest_Tabbed MainForm;

        public frmCode()
        {
            InitializeComponent();
        }

        public void AppendText(string text)
        {
            txtCode.AppendText(text);
        }

        private void frmCode_FormClosing(object sender, FormClosingEventArgs e)
        {
            // The window is kept for reuse: closing it by hand only hides it.
            if (e.CloseReason == CloseReason.UserClosing)
            {
                e.Cancel = true;
                Hide();
                MainForm.DisableAddText();
            }
        }
    }
}
