using System;
using System.Windows.Forms;

namespace Dallaren_TestHarness
{
    public partial class RgrTst_SetGetResponse : Form
    {
        public RgrTst_SetGetResponse()
        {
            InitializeComponent();
        }

        /// <summary>
        /// One grid row per point; the user may add rows or delete them. Read back, the first
        /// numPts entries are the rows, and the array keeps at least the length it was given, so
        /// the caller can still pass its first element when every row was deleted.
        /// </summary>
        public LB_API2_Declarations.ResponsePoints[] Response
        {
            get
            {
                LB_API2_Declarations.ResponsePoints[] pts = new LB_API2_Declarations.ResponsePoints[Math.Max(numPts, bufLen)];
                for (int i = 0; i < numPts; i++)
                {
                    pts[i].Freq = Convert.ToDouble(dgvResponse.Rows[i].Cells[0].Value);
                    pts[i].Corr = Convert.ToDouble(dgvResponse.Rows[i].Cells[1].Value);
                }
                return pts;
            }
            set
            {
                bufLen = value.Length;
                dgvResponse.Rows.Clear();
                // The points end at the first unused (zero frequency) entry of the buffer.
                for (int i = 0; i < value.Length && value[i].Freq != 0; i++)
                    dgvResponse.Rows.Add(value[i].Freq, value[i].Corr);
            }
        }
        private int bufLen;

        public int numPts
        {
            get
            {
                int n = 0;
                foreach (DataGridViewRow row in dgvResponse.Rows)
                    if (!row.IsNewRow)
                        n++;
                return n;
            }
        }
    }
}
