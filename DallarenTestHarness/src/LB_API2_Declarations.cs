/*
 * Declares the harness's native interface to LB_API2.dll: enums, blittable structs and P/Invoke
 * entry points that the form's button handlers call directly. Each call returns an int that the
 * form treats as a status or a result: usually 1 or more means success, but address, index, count
 * and connection queries return the value itself. Outputs come back through ref parameters or
 * caller-owned buffers passed as a ref to their first element. Most calls take a bus address,
 * index or serial number that the form takes from its current-sensor fields, and there is no
 * shared state on the managed side.
 */
using System.Runtime.InteropServices;

namespace Dallaren_TestHarness
{
    /// <summary>
    /// Enums, structures and calls of the sensor driver library LB_API2.dll, as the harness uses
    /// them. Values and layouts follow the contract at the top of stubs/LB_API2.c.
    /// </summary>
    public static class LB_API2_Declarations
    {
        /// <summary>
        /// The form casts the units combo box's SelectedIndex straight to this enum, so the box's
        /// order must follow these numbers. MeasCW and MeasPulse switch on it with one case per
        /// member, so a new member needs a case there or no label is written.
        /// </summary>
        public enum PWR_UNITS { DBM = 0, DBW = 1, DBKW = 2, DBUV = 3, DBMV = 4, DBV = 5, W = 6, V = 7, DBREL = 8 }
        /// <summary>
        /// The underlying type is int, so every FEATURE_STATE argument or ref crosses to native
        /// code as a 4-byte integer, and a ref version as a pointer to one.
        /// </summary>
        public enum FEATURE_STATE { ST_OFF = 0, ST_ON = 1 }
        public enum LIMIT_STYLE { LIMITS_OFF = 0, SINGLE_SIDED = 1, DOUBLE_SIDED = 2 }
        public enum SS_RULE { PASS_LT = 0, PASS_LTE = 1, PASS_GT = 2, PASS_GTE = 3 }
        public enum DS_RULE { PASS_BETWEEN_EXC = 0, PASS_BETWEEN_INC = 1, PASS_OUTSIDE_EXC = 2, PASS_OUTSIDE_INC = 3 }
        /// <summary>
        /// The form preloads NO_DETERMINATION, which is 0, before each pass/fail call, so if the
        /// call leaves the ref untouched, that name is what gets appended to the label.
        /// </summary>
        public enum PASS_FAIL_RESULT { NO_DETERMINATION = 0, PASS = 1, FAIL = 2 }
        /// <summary>
        /// NOT_SET is the value the form starts with before querying the connector option.
        /// </summary>
        public enum CONN_TYPES { NOT_SET = 0, N_TYPE = 1, SMA_TYPE = 2 }
        public enum AVG_MODE { AVG_OFF = 0, AVG_ON = 1 }
        public enum TRIGGER_SOURCE { INT_AUTO_LEVEL = 0, INT_MAN_LEVEL = 1, EXT_TTL = 2 }
        public enum TRIGGER_OUT_MODE { TRG_OUT_DISABLED = 0, TRG_OUT_ENABLED = 1 }
        /// <summary>
        /// These are codes in sequence, not frequencies: FLT_1MHZ is the code 3, not a number of
        /// hertz.
        /// </summary>
        public enum FLT_CO_FREQ { FLT_UNK = 0, FLT_100KHZ = 1, FLT_300KHZ = 2, FLT_1MHZ = 3, FLT_3MHZ = 4, FLT_10MHZ = 5 }
        public enum FLT_POLES { ONE_POLE = 0, TWO_POLE = 1 }
        public enum MARKER_MODE { MKR_OFF = 0, NORMAL_MKR = 1, DELTA_MKR = 2 }
        /// <summary>
        /// The form shows a model by calling ToString. A returned number with no member here, such
        /// as 36, shows up as its digits.
        /// </summary>
        public enum MODEL_NUMBER
        {
            MNUknwn = 0, LB4xxA = 1, LB478A = 2, LB479A = 3, LB480A = 4, LB559A = 5, LB579A = 6, LB589A = 7,
            LB679A = 8, LB680A = 9, GT8888A = 10, GT8551A = 11, GT8552A = 12, GT8553A = 13, GT8554A = 14,
            GT8555A = 15, GT8888B = 16, GT8551B = 17, GT8552B = 18, GT8553B = 19, GT8554B = 20, GT8555B = 21,
            SPS8 = 22, PSM4110 = 23, PSM4120 = 24, PSM5110 = 25, PSM5120 = 26, PSM3110 = 27, PSM3120 = 28,
            PSM3310 = 29, PSM3320 = 30, PSM3510 = 31, PSM4410 = 32, PSM4320 = 33, PSM5410 = 34, PSM5320 = 35
        }

        /// <summary>
        /// One entry of the sensor list: the 6 serial characters then 2 NUL bytes.
        /// </summary>
        [StructLayout(LayoutKind.Sequential)]
        public struct SDByte
        {
            /// <summary>
            /// The form prints this right-aligned in three columns and uses it as the current
            /// index.
            /// </summary>
            public int DeviceIndex;
            /// <summary>
            /// This becomes the current address, which most measurement and setup calls take as
            /// their first argument.
            /// </summary>
            public int DeviceAddress;
            /// <summary>
            /// Eight single bytes instead of a string keep the struct blittable and fixed at 16
            /// bytes (4 + 4 + 8), so an array of SDByte can be filled in place by native code.
            /// </summary>
            public byte SerNo0, SerNo1, SerNo2, SerNo3, SerNo4, SerNo5, SerNo6, SerNo7;

            /// <summary>
            /// Each byte is cast to a char of the same code, so a byte of 65 becomes 'A'. The last
            /// two bytes are never read, and a NUL inside the first six stays in the string.
            /// </summary>
            public string SN()
            {
                return new string(new char[] { (char)SerNo0, (char)SerNo1, (char)SerNo2, (char)SerNo3, (char)SerNo4, (char)SerNo5 });
            }
        }

        /// <summary>
        /// One point of a frequency-response table: frequency in Hz, correction in dB.
        /// </summary>
        [StructLayout(LayoutKind.Sequential)]
        public struct ResponsePoints
        {
            public double Freq;
            public double Corr;
        }

        /// <summary>
        /// With sequential layout, the double is aligned to 8 bytes, so 4 padding bytes follow
        /// trIdx and the struct is 16 bytes long. The native definition must use the same
        /// alignment.
        /// </summary>
        [StructLayout(LayoutKind.Sequential)]
        public struct Peak
        {
            /// <summary>
            /// This is an index into the trace, paired with the amplitude in value.
            /// </summary>
            public int trIdx;
            public double value;
        }

        /// <summary>
        /// The form uses this result as the number of list entries to allocate. A result of zero or
        /// less is shown as no sensor connected.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_SensorCnt();
        /// <summary>
        /// Passing ref list[0] of a blittable array pins it and hands over the address of the first
        /// element, so the native side can write up to maxCnt consecutive entries. The form treats
        /// a result of 1 or more as success and then reads all maxCnt entries.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_SensorList(ref SDByte list, int maxCnt);
        /// <summary>
        /// The result is the address itself when greater than 0. The form also calls this after an
        /// address change to confirm that the new address took effect.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetAddress_Idx(int idx);
        /// <summary>
        /// With no CharSet given, the string is sent as a NUL-terminated ANSI copy. The form pads
        /// or cuts the serial to six characters before this lookup.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetAddress_SN(string sn);
        /// <summary>
        /// After a success, the form asks for the sensor to be reconnected before it reads the
        /// address back to check it.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetAddress_Idx(int idx, int newAddr);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetAddress_SN(string sn, int newAddr);
        /// <summary>
        /// This takes the current address rather than an index or serial. The form checks the
        /// result by reading the address back through the index.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_ChangeAddress(int currAddr, int newAddr);
        /// <summary>
        /// The form reads this three ways: negative means failure, 1 or more means a conflict, and
        /// 0 means none.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_AddressConflictExists();
        /// <summary>
        /// This tests a candidate address against the attached sensors without needing a selected
        /// sensor, and its result is read the same three ways.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_WillAddressConflict(int addr);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetIndex_Addr(int addr);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetIndex_SN(string sn);
        /// <summary>
        /// No length is passed, so the form's buffer starts at the referenced byte and must hold at
        /// least six bytes. The addressed variant below works the same way.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetSerNo_Idx(int idx, ref byte sn);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetSerNo_Addr(int addr, ref byte sn);
        /// <summary>
        /// A ref enum is sent as a pointer to a 4-byte int. The form presets MNUknwn so that an
        /// untouched value reads as unknown.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetModelNumber_SN(string sn, ref MODEL_NUMBER mn);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetModelNumber_Idx(int idx, ref MODEL_NUMBER mn);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetModelNumber_Addr(int addr, ref MODEL_NUMBER mn);
        /// <summary>
        /// bufLen tells the native side how many bytes it may write from the referenced byte. The
        /// form passes a 20-byte buffer and decodes all 20 bytes.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetFirmwareVersion(int addr, ref byte buf, int bufLen);
        /// <summary>
        /// The version comes back as the return value itself, not through a ref.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_DriverVersion();
        /// <summary>
        /// The form counts only an exact 1 as success for the three blink calls.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_BlinkLED_Idx(int idx);
        [DllImport("LB_API2.dll")]
        public static extern int LB_BlinkLED_Addr(int addr);
        [DllImport("LB_API2.dll")]
        public static extern int LB_BlinkLED_SN(string sn);
        /// <summary>
        /// The form accepts only 0 or 1 from these two calls and shows any other value as a
        /// failure.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_IsSensorConnected_SN(string sn);
        [DllImport("LB_API2.dll")]
        public static extern int LB_IsSensorConnected_Addr(int addr);
        /// <summary>
        /// Year, month and day are plain ints. The form sends only the last two digits of the year,
        /// so 2031 goes out as 31, and it prints the year as returned.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetCalDueDate(string sn, ref int year, ref int month, ref int day);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetCalDueDate(string sn, int year, int month, int day);
        /// <summary>
        /// Option flags are queried by serial number, not by address. The form resets its ref to
        /// ST_OFF before each query.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetFilterOpt(string sn, ref FEATURE_STATE opt);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetTriggerOpt(string sn, ref FEATURE_STATE opt);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetRecorderOutOption(string sn, ref FEATURE_STATE opt);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetCalAndWtyOption(string sn, ref FEATURE_STATE opt);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetBestMatchOpt(string sn, ref FEATURE_STATE opt);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetConnectorOption(string sn, ref CONN_TYPES conn);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetCalOptExpDate(string sn, ref int year, ref int month, ref int day);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetWtyOptExpDate(string sn, ref int year, ref int month, ref int day);
        /// <summary>
        /// This blocks until the sensor is initialised. The form repaints a wait message first, and
        /// it calls the addressed variant before every CW reading.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_InitializeSensor_Idx(int idx);
        [DllImport("LB_API2.dll")]
        public static extern int LB_InitializeSensor_Addr(int addr);
        [DllImport("LB_API2.dll")]
        public static extern int LB_InitializeSensor_SN(string sn);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetFrequency(int addr, double hz);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetFrequency(int addr, ref double hz);
        /// <summary>
        /// The form updates its CURR_UNITS copy only when this returns more than 0, so the
        /// measurement labels keep following the sensor.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetMeasurementPowerUnits(int addr, PWR_UNITS units);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetMeasurementPowerUnits(int addr, ref PWR_UNITS units);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetAverages(int addr, int averages);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetAverages(int addr, ref int averages);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetAntiAliasingEnabled(int addr, FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetAntiAliasingEnabled(int addr, ref FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetAutoPulseEnabled(int addr, FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetAutoPulseEnabled(int addr, ref FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetPulseCriteria(int addr, double percent);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetPulseCriteria(int addr, ref double percent);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetDutyCycleEnabled(int addr, FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetDutyCycleEnabled(int addr, ref FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetDutyCyclePerCent(int addr, double percent);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetDutyCyclePerCent(int addr, ref double percent);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetOffsetEnabled(int addr, FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetOffsetEnabled(int addr, ref FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetOffset(int addr, double dB);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetOffset(int addr, ref double dB);
        /// <summary>
        /// The reference value carries its own units argument, separately from the sensor's
        /// measurement units.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetCWReference(int addr, double refValue, PWR_UNITS units);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetCWReference(int addr, ref double refValue, ref PWR_UNITS units);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetPulseReference(int addr, double pulseRef, double peakRef, double avgRef, double dcRef, PWR_UNITS units);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetPulseReference(int addr, ref double pulseRef, ref double peakRef, ref double avgRef, ref double dcRef, ref PWR_UNITS units);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetResponseEnabled(int addr, FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetResponseEnabled(int addr, ref FEATURE_STATE st);
        /// <summary>
        /// pts is the first element of a caller-owned array, and count says how many consecutive
        /// points follow it.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetResponse(int addr, ref ResponsePoints pts, int count);
        /// <summary>
        /// count is passed by reference, so its value after the call can be read back together with
        /// the points written into the array.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetResponse(int addr, ref ResponsePoints pts, ref int count);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetLimitEnabled(int addr, LIMIT_STYLE style);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetLimitEnabled(int addr, ref LIMIT_STYLE style);
        /// <summary>
        /// The limit value carries its own units. The double-sided form below takes both bounds in
        /// those same units.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetSingleSidedLimit(int addr, double limit, PWR_UNITS units, SS_RULE rule);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetSingleSidedLimit(int addr, ref double limit, ref PWR_UNITS units, ref SS_RULE rule);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetDoubleSidedLimit(int addr, double lower, double upper, PWR_UNITS units, DS_RULE rule);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetDoubleSidedLimit(int addr, ref double lower, ref double upper, ref PWR_UNITS units, ref DS_RULE rule);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetTTLTriggerInEnabled(int addr, FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetTTLTriggerInEnabled(int addr, ref FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetTTLTriggerInInverted(int addr, FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetTTLTriggerInInverted(int addr, ref FEATURE_STATE st);
        /// <summary>
        /// The timeout is a whole number of milliseconds.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetTTLTriggerInTimeOut(int addr, int ms);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetTTLTriggerInTimeOut(int addr, ref int ms);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetTTLTriggerOutEnabled(int addr, FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetTTLTriggerOutEnabled(int addr, ref FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetTTLTriggerOutInverted(int addr, FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetTTLTriggerOutInverted(int addr, ref FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetRecorderOutSetup(int addr, double level0V, double level1V, PWR_UNITS units);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetRecorderOutSetup(int addr, ref double level0V, ref double level1V, ref PWR_UNITS units);
        [DllImport("LB_API2.dll")]
        public static extern int LB_SetRecorderOutEnabled(int addr, FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int LB_GetRecorderOutEnabled(int addr, ref FEATURE_STATE st);
        /// <summary>
        /// The value comes back in the sensor's current units. The form labels it using CURR_UNITS,
        /// with fixed-point format for dB units and exponent format for V and W.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_MeasureCW(int addr, ref double cw);
        [DllImport("LB_API2.dll")]
        public static extern int LB_MeasureCW_PF(int addr, ref double cw, ref PASS_FAIL_RESULT pf);
        /// <summary>
        /// The form treats dutyCycle as a fraction and shows it times 100, so 0.25 appears as
        /// "25.00%".
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_MeasurePulse(int addr, ref double pulse, ref double peak, ref double avg, ref double dutyCycle);
        [DllImport("LB_API2.dll")]
        public static extern int LB_MeasurePulse_PF(int addr, ref double pulse, ref double peak, ref double avg, ref double dutyCycle, ref PASS_FAIL_RESULT pf);
        [DllImport("LB_API2.dll")]
        public static extern int LB_MeasureBurst_DBM(int addr, int delayUs, int timeUs, int trigExt, ref double peak, ref double avg, ref double min);
        /// <summary>
        /// Every output is a separate ref double, so each argument needs its own variable, or the
        /// later writes overwrite the earlier ones.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_DiagCW(int addr, int numAvgs, ref double avgW, ref double avgNoCorrW, ref double freqHiHz, ref double freqLoHz, ref double peakDbm, ref double minDbm, ref double txSensW, ref double freqStdDevHiHz, ref double freqStdDevLoHz, ref double freqStdDevDiffHz, ref double tempC, ref double tempF);
        /// <summary>
        /// Blittable double arrays are pinned and passed as pointers, and no lengths go with them.
        /// Each array must therefore already be as long as the native side writes.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int LB_DiagGetRawBuff(int addr, double[] lsTemp, double[] lsPwr, double[] hsTemp, double[] hsPwr);
        [DllImport("LB_API2.dll")]
        public static extern int LB_DiagStoreCoeff(int addr);
        /// <summary>
        /// The trace length is returned directly as the result, not through a ref parameter.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetTraceLength(int addr);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetTraceAvgs(int addr, int avgs);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetTraceAvgs(int addr, ref int avgs);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetAvgMode(int addr, AVG_MODE mode);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetAvgMode(int addr, ref AVG_MODE mode);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetTriggerLevel(int addr, double dBm);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetTriggerLevel(int addr, ref double dBm);
        /// <summary>
        /// Without an EntryPoint setting, the method name is the export that gets looked up, so
        /// this name must stay spelled exactly as the DLL exports it.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetTriggerSoure(int addr, TRIGGER_SOURCE src);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetTriggerSoure(int addr, ref TRIGGER_SOURCE src);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetFilter(int addr, FLT_CO_FREQ flt);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetFilter(int addr, ref FLT_CO_FREQ flt);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetPoles(int addr, FLT_POLES poles);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetPoles(int addr, ref FLT_POLES poles);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetSweepDelay(int addr, int us);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetSweepDelay(int addr, ref int us);
        /// <summary>
        /// The mode is a plain int with no enum on this side.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetSweepDelayMode(int addr, int mode);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetSweepDelayMode(int addr, ref int mode);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetSweepTime(int addr, int us);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetSweepTime(int addr, ref int us);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetTriggerOut(int addr, TRIGGER_OUT_MODE mode);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetTriggerOut(int addr, ref TRIGGER_OUT_MODE mode);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetTimeOut(int addr, int ms);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetTimeOut(int addr, ref int ms);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetAutoTimeOutMode(int addr, FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetAutoTimeOutMode(int addr, ref FEATURE_STATE st);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetMeasurementThreshold(int addr, double dBm);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetMeasurementThreshold(int addr, ref double dBm);
        /// <summary>
        /// trace is the first element of a caller-owned array of at least maxPts doubles. numPts
        /// comes back by reference.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetTrace(int addr, ref double trace, int maxPts, ref int numPts);
        /// <summary>
        /// buf is filled from its first element up to maxPts values, the same way PP_GetTrace fills
        /// its array.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int PP_CurrTrace2AnalysisTrace(int addr, ref double buf, int maxPts);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetAnalysisTraceLength(int addr);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetTraceAvgPower(int addr, ref double dBm);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetTracePulsePower(int addr, ref double dBm);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetTracePkPwr(int addr, ref double dBm);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetTraceCrestFactor(int addr, ref double dB);
        /// <summary>
        /// peaks is the first element of an array of Peak of at least maxPks entries. count comes
        /// back by reference. The _Val variant below has the same signature.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetPeaks_Idx(int addr, ref Peak peaks, int maxPks, ref int count);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetPeaks_Val(int addr, ref Peak peaks, int maxPks, ref int count);
        /// <summary>
        /// mkr selects the marker. The form keeps its own marker index, which starts at 0.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetMarkerMode(int addr, int mkr, MARKER_MODE mode);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetMarkerMode(int addr, int mkr, ref MARKER_MODE mode);
        [DllImport("LB_API2.dll")]
        public static extern int PP_MarkerToPk(int addr, int mkr);
        [DllImport("LB_API2.dll")]
        public static extern int PP_MarkerToLowestPk(int addr, int mkr);
        [DllImport("LB_API2.dll")]
        public static extern int PP_MarkerPkHigher(int addr, int mkr);
        [DllImport("LB_API2.dll")]
        public static extern int PP_MarkerPkLower(int addr, int mkr);
        [DllImport("LB_API2.dll")]
        public static extern int PP_MarkerToFirstPk(int addr, int mkr);
        [DllImport("LB_API2.dll")]
        public static extern int PP_MarkerToLastPk(int addr, int mkr);
        [DllImport("LB_API2.dll")]
        public static extern int PP_MarkerPrevPk(int addr, int mkr);
        [DllImport("LB_API2.dll")]
        public static extern int PP_MarkerNextPk(int addr, int mkr);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetMarkerAmp(int addr, int mkr, ref double dBm);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetMarkerDeltaAmp(int addr, int mkr, ref double dB);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetMarkerPosition(int addr, int mkr, int pos);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetMarkerPosition(int addr, int mkr, ref int pos);
        /// <summary>
        /// Marker positions are set either as a trace index through PP_SetMarkerPosition or as a
        /// time in microseconds here.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetMarkerPositionTime(int addr, int mkr, double us);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetMarkerPositionTime(int addr, int mkr, ref double us);
        [DllImport("LB_API2.dll")]
        public static extern int PP_SetMarkerDeltaTime(int addr, int mkr, double us);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetMarkerDeltaTime(int addr, int mkr, ref double us);
        /// <summary>
        /// Validity comes back through isValid, separately from the call's own status result.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int PP_MarkerPosIsValid(int addr, int mkr, ref int isValid);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetPulseEdgesPosition(int addr, int levelDb, ref int leftPos, ref int rightPos);
        /// <summary>
        /// This is the time version of the edge query: it takes a double level and returns both
        /// edges in microseconds.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetPulseEdgesTime(int addr, double levelDb, ref double leftUs, ref double rightUs);
        /// <summary>
        /// gate selects the gate. The form keeps a gate index that starts at 0.
        /// </summary>
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetGateOverShoot(int addr, int gate, ref double dB);
        [DllImport("LB_API2.dll")]
        public static extern int PP_GetGatePulsePower(int addr, int gate, ref double dBm);
    }
}
