using System.Runtime.InteropServices;

namespace Dallaren_TestHarness
{
    /// <summary>
    /// The driver calls that need the factory password.
    /// </summary>
    public static class LB_Proprietary
    {
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetModelNumber(string sn, int password, LB_API2_Declarations.MODEL_NUMBER mn);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetSerialNumber(int idx, int password, string newSn);
    }
}
