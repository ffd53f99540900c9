/*
 * Declares the field half of a tabbed Windows Forms form that drives sensor test calls: constant
 * message texts and format strings for result displays, a few working fields, and the controls for
 * each tab page. No methods appear here. The non-constant fields are shared state for any member
 * of the partial class that reads or writes them. None has an initializer, so every reference
 * field, including every control, is null until assigned. FMT_INDEX_POWER right-aligns an integer
 * index in 6 characters and a power rounded to two decimals in 10, so rows line up in a
 * fixed-width column; a value wider than its field widens that row instead of being cut.
 */
namespace Dallaren_TestHarness
{
    public partial class RgrTest_Tabbed : System.Windows.Forms.Form
    {
        #region constants used to construct result list box messages
        /// <summary>
        /// Every constant in this region is a compile-time literal copied into each place that uses
        /// it, so editing one changes every message built from it. Those holding {n:d} placeholders
        /// are composite format strings meant for string.Format. The "d" specifier accepts only
        /// integral arguments: passing a double or decimal throws FormatException at run time.
        /// </summary>
        private const string MSG_4_SPC = "    ";                    // 4 spaces

        /// <summary>
        /// Ends in " - " so that text concatenated after it reads as one line, e.g. MSG_ERROR_START
        /// + MSG_NO_SENSOR_CONNECTED gives "Error - No sensor connected".
        /// </summary>
        private const string MSG_ERROR_START = "Error - ";

        /// <summary>
        /// A plain pair of outcome words with no placeholders. They can be shown alone or appended
        /// after another message.
        /// </summary>
        private const string MSG_FAILED = "Failed";
        private const string MSG_SUCCESS = "Success";

        /// <summary>
        /// Leading dots and no placeholder, so it can be appended to an existing line as it stands.
        /// </summary>
        private const string MSG_PLEASE_WAIT = "...please wait...";
        /// <summary>
        /// MSG_COUNT_UNKNOWN is a complete text with a literal '?'. MSG_COUNT_KNOWN stops after "=
        /// " and needs a number appended: MSG_COUNT_KNOWN + 3 gives "Count = 3" through C# string
        /// concatenation.
        /// </summary>
        private const string MSG_COUNT_UNKNOWN = "Count = ?";
        private const string MSG_COUNT_KNOWN = "Count = ";

        /// <summary>
        /// Fixed text with no address, unlike MSG_SENSOR_IS_NOT_CONNECTED below, which names the
        /// address it checked.
        /// </summary>
        private const string MSG_NO_SENSOR_CONNECTED = "No sensor connected";

        /// <summary>
        /// Takes one integral argument. For example, string.Format(MSG_SENSOR_IS_NOT_CONNECTED, 5)
        /// gives "Sensor at address 5 is not connected". A NumericUpDown Value is a decimal, so it
        /// needs a cast to an integer type before it can go into this placeholder.
        /// </summary>
        private const string MSG_SENSOR_IS_NOT_CONNECTED = "Sensor at address {0:d} is not connected";

        /// <summary>
        /// Worded as a prompt that ends in "click OK", so it reads as the body of a message box
        /// with an OK button rather than a list box line.
        /// </summary>
        private const string MSG_DISCONNECT_RECONNECT_SENSOR = "Please disconnect and reconnect sensor...then click OK";

        /// <summary>
        /// A success/failure pair for an address change. Neither has a placeholder, so the address
        /// itself is not part of the text.
        /// </summary>
        private const string MSG_ADDRESS_CHANGE_SUCCESSFUL = "The new address was successfully changed";
        private const string MSG_ADDRESS_CHANGE_UNSUCCESSFUL = "The new address was not successfully changed";

        /// <summary>
        /// MSG_INITIALIZING_SENSOR is another "click OK" prompt. MSG_INITIALIZATION_FAILED is a
        /// fixed failure text with no address, unlike MSG_SENSOR_FAILED_INITIALIZATION further
        /// down.
        /// </summary>
        private const string MSG_INITIALIZING_SENSOR = "The sensor must be initialized...click OK then wait";
        private const string MSG_INITIALIZATION_FAILED = "Sensor initialization failed";

        /// <summary>
        /// The failure text for the address-conflict query is generic. The query's yes/no outcome
        /// uses the two short words that follow.
        /// </summary>
        private const string MSG_ADRESSCONFLICTEXISTS_FAILED = "Unknown error";
        private const string MSG_ADRESSCONFLICTEXISTS_TRUE = "Yes";    // well...maybe conflict may be a better word
        private const string MSG_ADRESSCONFLICTEXISTS_FALSE = "No";

        /// <summary>
        /// Takes one integral address. string.Format(MSG_SENSOR_TRYING_TO_INITALIZE, 3) gives
        /// "...initializing sensor at addr=3...".
        /// </summary>
        private const string MSG_SENSOR_TRYING_TO_INITALIZE = "...initializing sensor at addr={0:d}...";

        /// <summary>
        /// One integral placeholder for the address. The text reports that a sweep and a trace
        /// fetch could not both be completed.
        /// </summary>
        private const string MSG_GET_TRACE_ERROR = "Unable to take a sweep and get the trace from addr {0:d}";
        /// <summary>
        /// Three integral placeholders in this order: address, array size, points retrieved.
        /// string.Format(MSG_GET_TRACE_SUCCEEDED, 2, 500, 500) gives "Sweep taken at addr 2 array
        /// sized to 500 points and 500 points were retrived". Swapping the last two arguments would
        /// silently swap the reported numbers.
        /// </summary>
        private const string MSG_GET_TRACE_SUCCEEDED = "Sweep taken at addr {0:d} array sized to {1:d} points and {2:d} points were retrived";

        /// <summary>
        /// One integral placeholder, the address. It differs from MSG_INITIALIZATION_FAILED, which
        /// names no address.
        /// </summary>
        private const string MSG_SENSOR_FAILED_INITIALIZATION = "Sensor at address {0:d} had an error during initialization";

        /// <summary>
        /// A pair for the trace-length query. The success text takes the address and then the
        /// length: string.Format(MSG_TRACE_LENGTH, 1, 250) gives "Trace len at addr 1 is: 250
        /// points".
        /// </summary>
        private const string MSG_TRACE_LENGTH_ERROR = "Unable to determine trace len at addr {0:d}";
        private const string MSG_TRACE_LENGTH = "Trace len at addr {0:d} is: {1:d} points";
        #endregion
        
        // format list box message string for power vs marker index display
        // index:Power:
        // ex.   0     -59.85 dBm
        private const string FMT_INDEX_POWER = "{0,6:0}{1,10:0.00} dBm";

        /// <summary>
        /// An array whose elements are LB_API2_Declarations.SDByte. With no initializer it stays
        /// null until assigned, so indexing it or reading its Length before then throws
        /// NullReferenceException.
        /// </summary>
        private LB_API2_Declarations.SDByte[] sensDesc;
        /// <summary>
        /// A string field that is null, not empty, until assigned. Comparisons with == are safe on
        /// null, but calling members such as Length or Trim on it are not.
        /// </summary>
        private string currSN;

        /// <summary>
        /// A StringBuilder kept as a field rather than a local. If it is reused, text keeps
        /// accumulating across uses unless it is cleared first (Clear() or Length = 0). It is null
        /// until constructed.
        /// </summary>
        private System.Text.StringBuilder sb;

        /// <summary>
        /// A double array that is null until assigned. Once created, a .NET array has a fixed
        /// Length, so holding a trace of a different size means allocating a new array.
        /// MSG_GET_TRACE_SUCCEEDED reports an array size and a retrieved-point count as two
        /// separate numbers.
        /// </summary>
        private double[] trAry;

        /// <summary>
        /// The TabPage fields declared here are tabIndexAddress, tabInitCW, tabLimits,
        /// tabMeasSettings_1, tabTriggering, tabRecorderOut, tabPPSetup, tabPPMarkers, tabPPGates,
        /// tabGetTrace, tabOptions and tabDiag. Controls keep their field values whichever page is
        /// showing, because a TabControl only hides the pages that are not selected.
        /// </summary>
        private System.Windows.Forms.TabControl tabMain;
        private System.Windows.Forms.TabPage tabIndexAddress;
        private System.Windows.Forms.TabPage tabInitCW;
        /// <summary>
        /// Most controls below follow a naming scheme: btnX is the action button, lblX shows its
        /// result, and inputs for the same X use ud (NumericUpDown), cbo (ComboBox), txt (TextBox),
        /// dt (DateTimePicker) or chk/ck/cb (CheckBox). An LB or PP in the middle of a name is kept
        /// as it stands.
        /// </summary>
        private System.Windows.Forms.Button btnCloseAll;
        /// <summary>
        /// ListBox.Items stores objects and displays each one through ToString(). Rows added here
        /// stay until they are removed or the collection is cleared.
        /// </summary>
        private System.Windows.Forms.ListBox lstLB_SensorList;
        private System.Windows.Forms.Button btnLB_SensorList;
        /// <summary>
        /// A count label paired with its button. MSG_COUNT_UNKNOWN and MSG_COUNT_KNOWN are the
        /// texts shaped for such a count.
        /// </summary>
        private System.Windows.Forms.Label lblLB_SensorCount;
        private System.Windows.Forms.Button btnLB_SensorCount;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label lblLB_WillAddressConflict;
        /// <summary>
        /// NumericUpDown.Value is a decimal, limited to the control's Minimum and Maximum. Setting
        /// it outside that range throws ArgumentOutOfRangeException, and it needs a cast before use
        /// as an int address.
        /// </summary>
        private System.Windows.Forms.NumericUpDown udLB_WillAddressConflict;
        private System.Windows.Forms.Button btnLB_WillAddressConflict;
        private System.Windows.Forms.Label lblLB_AddressConflictExists;
        private System.Windows.Forms.Button btnLB_AddressConflictExists;
        /// <summary>
        /// Separate NumericUpDown inputs exist for changing an address and for setting an address
        /// by index or by serial number, so each operation keeps its own value.
        /// </summary>
        private System.Windows.Forms.NumericUpDown udLB_ChangeAddress_NewAddress;
        private System.Windows.Forms.Button btnLB_ChangeAddress;
        private System.Windows.Forms.NumericUpDown udLB_SetAddress_Idx_Address;
        private System.Windows.Forms.Button btnLB_SetAddress_Idx;
        private System.Windows.Forms.Label lblLB_GetAddress_Idx;
        private System.Windows.Forms.Button btnLB_GetAddress_Idx;
        private System.Windows.Forms.Label lblLB_GetAddress_SN;
        private System.Windows.Forms.Button btnLB_GetAddress_SN;
        private System.Windows.Forms.Label lblVersion;
        private System.Windows.Forms.Button btnLB_GetFirmwareVersion;
        private System.Windows.Forms.Label lblLB_GetIndex_SN;
        private System.Windows.Forms.Button btnLB_GetIndex_SN;
        private System.Windows.Forms.Label lblLB_GetIndex_Addr;
        private System.Windows.Forms.Button btnLB_GetIndex_Addr;
        /// <summary>
        /// Three blink buttons select a sensor by serial number, by address or by index. Each has
        /// its own result label declared further down.
        /// </summary>
        private System.Windows.Forms.Button btnLB_BlinkLED_SN;
        private System.Windows.Forms.Button btnLB_BlinkLED_Addr;
        private System.Windows.Forms.Button btnLB_BlinkLED_Idx;
        /// <summary>
        /// A CheckBox read through Checked. With no initializer shown here, its starting state is
        /// whatever is set when the control is created.
        /// </summary>
        private System.Windows.Forms.CheckBox chkAutoFill;
        /// <summary>
        /// udAddress and udIndex are NumericUpDown controls, so their Values are decimals. txtSerNo
        /// is a TextBox, whose Text reads as an empty string rather than null when blank.
        /// </summary>
        private System.Windows.Forms.GroupBox grpCurrentDevice;
        private System.Windows.Forms.ListBox lstOptions;
        private System.Windows.Forms.Label lblCurrMN;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.NumericUpDown udAddress;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.NumericUpDown udIndex;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.TextBox txtSerNo;
        private System.Windows.Forms.Label label21;
        /// <summary>
        /// A button field with no paired result label among these declarations.
        /// </summary>
        private System.Windows.Forms.Button btnClear;
        private System.Windows.Forms.Label lblLB_SetAddress_Idx;
        private System.Windows.Forms.Label lblLB_SetAddress_SN;
        private System.Windows.Forms.NumericUpDown udLB_SetAddress_SN_Addr;
        private System.Windows.Forms.Button btnLB_SetAddress_SN;
        private System.Windows.Forms.Label lblLB_ChangeAddress;
        private System.Windows.Forms.Label lblLB_BlinkLED_SN;
        private System.Windows.Forms.Label lblLB_BlinkLED_Addr;
        private System.Windows.Forms.Label lblLB_BlinkLED_Idx;
        private System.Windows.Forms.Label lblLB_GetCalDueDate;
        private System.Windows.Forms.Button btnLB_GetCalDueDate;
        /// <summary>
        /// DateTimePicker.Value is a DateTime that carries a time of day as well as a date. Code
        /// comparing due dates should take .Date if only the day matters.
        /// </summary>
        private System.Windows.Forms.DateTimePicker dtLB_SetCalDueDate;
        private System.Windows.Forms.Button btnLB_SetCalDueDate;
        private System.Windows.Forms.Label lblLB_SetCalDueDate;
        private System.Windows.Forms.Label lblLB_GetSerNo_Addr;
        private System.Windows.Forms.Button btnLB_GetSerNo_Addr;
        private System.Windows.Forms.Label lblLB_GetSerNo_Idx;
        private System.Windows.Forms.Button btnLB_GetSerNo_Idx;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.Label label10;
        /// <summary>
        /// An is-connected check by address uses a NumericUpDown input. The check by serial number
        /// uses a TextBox, so that path starts from free text that can be empty.
        /// </summary>
        private System.Windows.Forms.Label lblLB_IsSensorConnected_Addr;
        private System.Windows.Forms.NumericUpDown udLB_IsSensorConnected_Addr;
        private System.Windows.Forms.Button btnLB_IsSensorConnected_Addr;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.TextBox txtLB_IsSensorConnected_SN;
        private System.Windows.Forms.Label lblLB_IsSensorConnected_SN;
        private System.Windows.Forms.Button btnLB_IsSensorConnected_SN;
        /// <summary>
        /// Model-number queries come in three selectors (address, index, serial number), each with
        /// its own button and label.
        /// </summary>
        private System.Windows.Forms.Label lblLB_GetModelNumber_Addr;
        private System.Windows.Forms.Button btnLB_GetModelNumber_Addr;
        private System.Windows.Forms.Label lblLB_GetModelNumber_Idx;
        private System.Windows.Forms.Button btnLB_GetModelNumber_Idx;
        private System.Windows.Forms.Label lblLB_GetModelNumber_SN;
        private System.Windows.Forms.Button btnLB_GetModelNumber_SN;
        /// <summary>
        /// Initialization, like several other operations, has one button and one label per
        /// selector: serial number, address and index.
        /// </summary>
        private System.Windows.Forms.Label lblLB_InitializeSensor_SN;
        private System.Windows.Forms.Label lblLB_InitializeSensor_Addr;
        private System.Windows.Forms.Label lblLB_InitializeSensor_Idx;
        private System.Windows.Forms.Button btnLB_InitializeSensor_SN;
        private System.Windows.Forms.Button btnLB_InitializeSensor_Addr;
        private System.Windows.Forms.Button btnLB_InitializeSensor_Idx;
        /// <summary>
        /// Two CheckBoxes whose Checked values are independent. Nothing in these declarations makes
        /// them exclusive.
        /// </summary>
        private System.Windows.Forms.CheckBox ckPulsePF;
        private System.Windows.Forms.CheckBox ckCWPF;
        /// <summary>
        /// A ComboBox reports SelectedIndex -1 and SelectedItem null when nothing is chosen. Code
        /// reading it must handle that case before casting or indexing.
        /// </summary>
        private System.Windows.Forms.ComboBox cboLB_SetMeasurementPowerUnits;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label lblLB_GetMeasurementPowerUnits;
        private System.Windows.Forms.Button btnLB_GetMeasurementPowerUnits;
        private System.Windows.Forms.Label lblLB_SetMeasurementPowerUnits;
        private System.Windows.Forms.Button btnLB_SetMeasurementPowerUnits;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label4;
        /// <summary>
        /// Averages are entered and shown as plain text. Converting that text with int.Parse throws
        /// FormatException on non-numeric or empty input, while int.TryParse returns false instead.
        /// </summary>
        private System.Windows.Forms.TextBox txtLB_GetAverages;
        private System.Windows.Forms.TextBox txtLB_SetAverages;
        private System.Windows.Forms.Button btnLB_GetAverages;
        private System.Windows.Forms.Label lblLB_SetAverages;
        private System.Windows.Forms.Button btnLB_SetAverages;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label label5;
        /// <summary>
        /// Frequency, like averages, is text on both the get and set side. The same parsing rules
        /// apply, and a decimal separator is read by the current culture unless a culture is
        /// passed.
        /// </summary>
        private System.Windows.Forms.TextBox txtLB_GetFrequency;
        private System.Windows.Forms.TextBox txtLB_SetFrequency;
        private System.Windows.Forms.Label lblLB_GetFrequency;
        private System.Windows.Forms.Button btnLB_GetFrequency;
        private System.Windows.Forms.Button btnLB_SetFrequency;
        /// <summary>
        /// Each of the CW and pulse measurements has a CheckBox, a result label and a button, plus
        /// a timer of its own declared just below.
        /// </summary>
        private System.Windows.Forms.CheckBox cbLB_MeasurePulse;
        private System.Windows.Forms.Label lblLB_MeasurePulse;
        private System.Windows.Forms.Button btnLB_MeasurePulse;
        private System.Windows.Forms.CheckBox cbLB_MeasureCW;
        private System.Windows.Forms.Label lblLB_MeasureCW;
        private System.Windows.Forms.Button btnLB_MeasureCW;
        private System.Windows.Forms.Label lblLB_SetFrequency;
        private System.Windows.Forms.Label lblLB_GetAverages;
        /// <summary>
        /// System.Windows.Forms.Timer raises Tick on the UI thread. Tick handlers can therefore
        /// update these controls directly, but a slow handler freezes the form while it runs.
        /// Enabled or Start/Stop control each timer independently.
        /// </summary>
        private System.Windows.Forms.Timer tmrLB_MeasureCW;
        private System.Windows.Forms.Timer tmrLB_MeasurePulse;
        /// <summary>
        /// The limits page uses two NumericUpDown bounds for a double-sided limit and one for a
        /// single-sided limit, each paired with a rule ComboBox.
        /// </summary>
        private System.Windows.Forms.TabPage tabLimits;
        private System.Windows.Forms.NumericUpDown udLB_SetDoubleSidedLimit_Lower;
        private System.Windows.Forms.NumericUpDown udLB_SetDoubleSidedLimit_Upper;
        private System.Windows.Forms.Button btnLB_GetSingleSidedLimit;
        private System.Windows.Forms.Label lblGetSingleSidedLimit;
        private System.Windows.Forms.Button btnSetSingleSidedLimit;
        private System.Windows.Forms.Label lblSetSingleSidedLimit;
        private System.Windows.Forms.NumericUpDown udSetSingleSidedLimit;
        private System.Windows.Forms.Label lblLB_SetDoubleSidedLimit;
        private System.Windows.Forms.Label lblGetDoubleSidedLimit;
        private System.Windows.Forms.Button btnSetDoubleSidedLimit;
        private System.Windows.Forms.Button btnGetDoubleSidedLimit;
        /// <summary>
        /// Limit-enabled has two labels: one for the call result and one for the reported state.
        /// They can be shown side by side.
        /// </summary>
        private System.Windows.Forms.Label lblLB_GetLimitEnabled_Rslt;
        private System.Windows.Forms.Label lblLB_SetLimitEnabled_Rslt;
        private System.Windows.Forms.Button btnLB_GetLimitEnabled;
        private System.Windows.Forms.Button btnLB_SetLimitEnabled;
        private System.Windows.Forms.Label lblLB_GetLimitEnabled_State;
        private System.Windows.Forms.ComboBox cboLB_SetLimitEnabled_State;
        private System.Windows.Forms.ComboBox cboSetSingleSidedLimit_Rule;
        private System.Windows.Forms.ComboBox cboLB_SetDoubleSidedLimit_Rule;
        private System.Windows.Forms.Label lblGetDoubleSidedLimit_Rslt;
        /// <summary>
        /// On the measurement-settings page, most settings come as a Set/Get pair. An enabled
        /// setting uses a ComboBox, while a numeric one uses a NumericUpDown.
        /// </summary>
        private System.Windows.Forms.TabPage tabMeasSettings_1;
        private System.Windows.Forms.Label lblLB_GetAntiAliasing;
        private System.Windows.Forms.Button btnLB_GetAntiAliasing;
        private System.Windows.Forms.Button btnLB_SetAntiAliasing;
        private System.Windows.Forms.ComboBox cboLB_SetAntiAliasing;
        private System.Windows.Forms.Label lblLB_SetAntiAliasing;
        private System.Windows.Forms.ComboBox cboSetAutoPulseEnabled;
        private System.Windows.Forms.Label lblSetAutoPulseEnabled;
        private System.Windows.Forms.Label lblGetAutoPulseEnabled;
        private System.Windows.Forms.Button btnGetAutoPulseEnabled;
        private System.Windows.Forms.Button btnSetAutoPulseEnabled;
        private System.Windows.Forms.Button btnLB_SetPulseCriteria;
        private System.Windows.Forms.Label lblLB_SetPulseCriteria;
        private System.Windows.Forms.NumericUpDown udLB_SetPulseCriteria;
        private System.Windows.Forms.Button btnLB_GetPulseCriteria;
        private System.Windows.Forms.Label lblLB_GetPulseCriteria;
        private System.Windows.Forms.Button btnSetDutyCyclePerCent;
        private System.Windows.Forms.Label lblSetDutyCyclePerCent;
        private System.Windows.Forms.NumericUpDown udSetDutyCyclePerCent;
        private System.Windows.Forms.ComboBox cboSetDutyCycleEnabled;
        private System.Windows.Forms.Label lblSetDutyCycleEnabled;
        private System.Windows.Forms.Label lblGetDutyCycleEnabled;
        private System.Windows.Forms.Button btnGetDutyCycleEnabled;
        private System.Windows.Forms.Button btnSetDutyCycleEnabled;
        private System.Windows.Forms.Button btnGetDutyCyclePerCent;
        private System.Windows.Forms.Label lblGetDutyCyclePerCent;
        private System.Windows.Forms.Button btnLB_GetOffset;
        private System.Windows.Forms.Label lblLB_GetOffset;
        private System.Windows.Forms.Button btnLB_SetOffset;
        private System.Windows.Forms.Label lblLB_SetOffset;
        private System.Windows.Forms.NumericUpDown udLB_SetOffset;
        private System.Windows.Forms.ComboBox cboLB_SetOffsetEnabled;
        private System.Windows.Forms.Label lblLB_SetOffsetEnabled;
        private System.Windows.Forms.Label lblLB_GetOffsetEnabled;
        private System.Windows.Forms.Button btnLB_GetOffsetEnabled;
        private System.Windows.Forms.Button btnLB_SetOffsetEnabled;
        /// <summary>
        /// CW and pulse references each have a set button. A separate enable ComboBox and get/set
        /// pair also exists for the response setting.
        /// </summary>
        private System.Windows.Forms.Button btnLB_GetCWReference;
        private System.Windows.Forms.Label lblLB_GetCWReference;
        private System.Windows.Forms.Button btnLB_SetCWReference;
        private System.Windows.Forms.Label lblLB_SetCWReference;
        private System.Windows.Forms.NumericUpDown udLB_SetCWReference;
        private System.Windows.Forms.Button btnLB_SetPulseReference;
        private System.Windows.Forms.Button btnLB_SetResponse;
        private System.Windows.Forms.ComboBox cboLB_SetResponseEnabled;
        private System.Windows.Forms.Label lblLB_SetResponseEnabled;
        private System.Windows.Forms.Label lblLB_GetResponseEnabled;
        private System.Windows.Forms.Button btnLB_GetResponseEnabled;
        private System.Windows.Forms.Button btnLB_SetResponseEnabled;
        private System.Windows.Forms.Label lblLB_SetResponse;
        private System.Windows.Forms.Label lblLB_SetPulseReference;
        /// <summary>
        /// Trigger in and trigger out each have an enabled ComboBox and an inverted ComboBox. The
        /// trigger-in side also has a NumericUpDown timeout, read as a decimal like the other
        /// numeric inputs.
        /// </summary>
        private System.Windows.Forms.TabPage tabTriggering;
        private System.Windows.Forms.ComboBox cboSetTTLTriggerOutInverted;
        private System.Windows.Forms.Label lblSetTTLTriggerOutInverted;
        private System.Windows.Forms.Label lblGetTTLTriggerOutInverted;
        private System.Windows.Forms.Button btnGetTTLTriggerOutInverted;
        private System.Windows.Forms.Button btnSetTTLTriggerOutInverted;
        private System.Windows.Forms.ComboBox cboSetTTLTriggerOutEnabled;
        private System.Windows.Forms.Label lblSetTTLTriggerOutEnabled;
        private System.Windows.Forms.Label lblGetTTLTriggerOutEnabled;
        private System.Windows.Forms.Button btnGetTTLTriggerOutEnabled;
        private System.Windows.Forms.Button btnSetTTLTriggerOutEnabled;
        private System.Windows.Forms.ComboBox cboSetTTLTriggerInInverted;
        private System.Windows.Forms.Label lblSetTTLTriggerInInverted;
        private System.Windows.Forms.Label lblGetTTLTriggerInInverted;
        private System.Windows.Forms.Button btnGetTTLTriggerInInverted;
        private System.Windows.Forms.Button btnSetTTLTriggerInInverted;
        private System.Windows.Forms.ComboBox cboSetTTLTriggerInEnabled;
        private System.Windows.Forms.Label lblSetTTLTriggerInEnabled;
        private System.Windows.Forms.Label lblGetTTLTriggerInEnabled;
        private System.Windows.Forms.Button btnGetTTLTriggerInEnabled;
        private System.Windows.Forms.Button btnSetTTLTriggerInEnabled;
        private System.Windows.Forms.Button btnGetTTLTriggerInTimeOut;
        private System.Windows.Forms.Label lblGetTTLTriggerInTimeOut;
        private System.Windows.Forms.Button btnSetTTLTriggerInTimeOut;
        private System.Windows.Forms.Label lblSetTTLTriggerInTimeOut;
        private System.Windows.Forms.NumericUpDown udSetTTLTriggerInTimeOut;
        /// <summary>
        /// The recorder-out setup takes two NumericUpDown values whose names end in _Zero and _One,
        /// plus an enabled ComboBox with its own get/set pair.
        /// </summary>
        private System.Windows.Forms.TabPage tabRecorderOut;
        private System.Windows.Forms.Button btnGetRecorderOutSetup;
        private System.Windows.Forms.Label lblGetRecorderOutSetup;
        private System.Windows.Forms.Button btnSetRecorderOutSetup;
        private System.Windows.Forms.Label lblSetRecorderOutSetup;
        private System.Windows.Forms.NumericUpDown udSetRecorderOutSetup_Zero;
        private System.Windows.Forms.NumericUpDown udSetRecorderOutSetup_One;
        private System.Windows.Forms.ComboBox cboSetRecorderOutEnabled;
        private System.Windows.Forms.Label lblSetRecorderOutEnabled;
        private System.Windows.Forms.Label lblGetRecorderOutEnabled;
        private System.Windows.Forms.Button btnGetRecorderOutEnabled;
        private System.Windows.Forms.Button btnSetRecorderOutEnabled;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.TabPage tabPPSetup;
        private System.Windows.Forms.TabPage tabPPMarkers;
        private System.Windows.Forms.TabPage tabPPGates;
        /// <summary>
        /// This group has its own initialize-by-address button and label, separate from
        /// btnLB_InitializeSensor_Addr, so the two can report results independently.
        /// </summary>
        private System.Windows.Forms.Label lblPPInitializeSensor_Addr;
        private System.Windows.Forms.Button btnPPInitializeSensor_Addr;
        private System.Windows.Forms.Button btnPP_SetSweepTime;
        private System.Windows.Forms.ComboBox cboSetSweepTime;
        private System.Windows.Forms.Label lblSetSweepTime;
        private System.Windows.Forms.Button btnGetSweepTime;
        private System.Windows.Forms.Label lblGetSweepTime;
        /// <summary>
        /// Trace length has several separate queries: btnPP_GetTraceLength here, plus
        /// btnPP_GetTraceLength_Tr and btnPP_GetAnalysisTraceLength further down. Each writes to
        /// its own label.
        /// </summary>
        private System.Windows.Forms.Button btnPP_GetTraceLength;
        private System.Windows.Forms.Label lblPP_GetTraceLength;
        /// <summary>
        /// The trigger-source get button is named bntPP_GetTriggerSoure, and code must refer to it
        /// by that exact name.
        /// </summary>
        private System.Windows.Forms.Button bntPP_GetTriggerSoure;
        private System.Windows.Forms.Label lblPP_GetTriggerSoure;
        private System.Windows.Forms.Button btnPP_SetTriggerSoure;
        private System.Windows.Forms.ComboBox cboPP_SetTriggerSoure;
        private System.Windows.Forms.Label lblPP_SetTriggerSoure;
        private System.Windows.Forms.Label lblPP_GetTriggerLevel;
        private System.Windows.Forms.Button btnPP_GetTriggerLevel;
        /// <summary>
        /// The trigger level, sweep delay and trace averages are NumericUpDown inputs, so each
        /// value arrives as a decimal constrained by that control's own Minimum, Maximum and
        /// DecimalPlaces.
        /// </summary>
        private System.Windows.Forms.NumericUpDown udPP_SetTriggerLevel_Level;
        private System.Windows.Forms.Button btnPP_SetTriggerLevel;
        private System.Windows.Forms.Label lblPP_SetTriggerLevel;
        private System.Windows.Forms.Label lblPP_GetAvgMode;
        private System.Windows.Forms.Label lblPP_SetAvgMode;
        private System.Windows.Forms.Button btnPP_GetAvgMode;
        private System.Windows.Forms.Button btnPP_SetAvgMode;
        private System.Windows.Forms.ComboBox cboPP_SetAvgMode;
        private System.Windows.Forms.NumericUpDown udPP_SetSweepDelay_Delay;
        private System.Windows.Forms.Button btnPP_SetSweepDelay;
        private System.Windows.Forms.Label lblPP_SetSweepDelay;
        private System.Windows.Forms.Button btnPP_SetPoles;
        private System.Windows.Forms.ComboBox cboPP_SetPoles;
        private System.Windows.Forms.Label lblPP_SetPoles;
        private System.Windows.Forms.Button btnPP_SetFilter;
        private System.Windows.Forms.ComboBox cboPP_SetFilter;
        private System.Windows.Forms.Label lblPP_SetFilter;
        private System.Windows.Forms.Button btnPP_GetSweepDelay;
        private System.Windows.Forms.Button btnPP_GetPoles;
        private System.Windows.Forms.Button btnPP_GetFilter;
        private System.Windows.Forms.Button btnPP_GetTraceAvgs;
        private System.Windows.Forms.NumericUpDown udPP_SetTraceAvgs_Avgs;
        private System.Windows.Forms.Button btnPP_SetTraceAvgs;
        private System.Windows.Forms.Label lblPP_SetTraceAvgs;
        private System.Windows.Forms.Label lblPP_GetTraceAvgs;
        private System.Windows.Forms.Label lblPP_GetSweepDelay;
        private System.Windows.Forms.Label lblPP_GetPoles;
        private System.Windows.Forms.Label lblPP_GetFilter;
        /// <summary>
        /// The trace page has a button, a label and a ListBox. ListBox rows accumulate until
        /// removed, so repeated fetches add rows rather than replace them unless the list is
        /// cleared first.
        /// </summary>
        private System.Windows.Forms.TabPage tabGetTrace;
        private System.Windows.Forms.Button btnPP_GetTrace;
        private System.Windows.Forms.Label lblPP_GetTrace;
        private System.Windows.Forms.ListBox lstPP_GetTrace;
        private System.Windows.Forms.Button btnGetSweepDelayMode;
        private System.Windows.Forms.Label lblGetSweepDelayMode;
        private System.Windows.Forms.Button btnSetSweepDelayMode;
        private System.Windows.Forms.Label lblSetSweepDelayMode;
        private System.Windows.Forms.Label label30;
        private System.Windows.Forms.Label label31;
        /// <summary>
        /// Peak-search threshold and criterion inputs for the markers page. A second, independent
        /// pair with the _Gates suffix exists for the gates page, so the values on one page do not
        /// follow the other.
        /// </summary>
        private System.Windows.Forms.NumericUpDown udPP_GetPeaks_Idx_MeasThresh_Mkrs;
        private System.Windows.Forms.NumericUpDown udPP_GetPeaks_Idx_PkCrit_Mkrs;
        private System.Windows.Forms.Label lblPP_CurrTrace2AnalysisTrace_Mrks;
        private System.Windows.Forms.Button btnPP_CurrTrace2AnalysisTrace_Mrks;
        /// <summary>
        /// Peaks by index and peaks by value each have their own ListBox and count label.
        /// </summary>
        private System.Windows.Forms.Label lblPP_GetPeaks_Val_Count;
        private System.Windows.Forms.Label lblPP_GetPeaks_Idx_Count;
        private System.Windows.Forms.ListBox lstPP_GetPeaks_Idx;
        private System.Windows.Forms.Button btnPP_GetPeaks_Idx;
        private System.Windows.Forms.ListBox lstPP_GetPeaks_Val;
        private System.Windows.Forms.Button btnPP_GetPeaksFromTr_Val;
        /// <summary>
        /// Marker navigation actions (next, previous, first, last, highest, lowest, to peak) each
        /// have their own button and result label.
        /// </summary>
        private System.Windows.Forms.Label lblPP_MarkerNextPk;
        private System.Windows.Forms.Button btnPP_MarkerNextPk;
        private System.Windows.Forms.Label lblPP_MarkerToLowestPk;
        private System.Windows.Forms.Button btnPP_MarkerToLowestPk;
        private System.Windows.Forms.Label lblPP_MarkerPrevPk;
        private System.Windows.Forms.Button btnPP_MarkerPrevPk;
        private System.Windows.Forms.Label lblPP_MarkerToLastPk;
        private System.Windows.Forms.Button btnPP_MarkerToLastPk;
        private System.Windows.Forms.Label lblPP_MarkerToFirstPk;
        private System.Windows.Forms.Button btnPP_MarkerToFirstPk;
        private System.Windows.Forms.Label lblPP_MarkerPkHigher;
        private System.Windows.Forms.Button btnPP_MarkerPkHigher;
        private System.Windows.Forms.Label lblPP_MarkerPkLower;
        private System.Windows.Forms.Button btnPP_MarkerPkLower;
        private System.Windows.Forms.Label lblPP_SetMarkerMode;
        private System.Windows.Forms.Label lblPP_MarkerToPk;
        private System.Windows.Forms.Button btnPP_MarkerToPk;
        private System.Windows.Forms.Label label36;
        private System.Windows.Forms.Label lblPP_GetMarkerMode;
        private System.Windows.Forms.Button btnPP_GetMarkerMode;
        private System.Windows.Forms.ComboBox cboPP_SetMarkerMode;
        /// <summary>
        /// udMkrIdx selects a marker by number. The position, time and delta-time inputs after it
        /// are separate NumericUpDown controls, each with its own decimal Value and range.
        /// </summary>
        private System.Windows.Forms.NumericUpDown udMkrIdx;
        private System.Windows.Forms.Button btnPP_SetMarkerMode;
        private System.Windows.Forms.NumericUpDown udSetGetMarkerPosition;
        private System.Windows.Forms.Label lblSetGetMarkerPosition;
        private System.Windows.Forms.Button btnSetGetMarkerPosition;
        private System.Windows.Forms.NumericUpDown udSetGetMarkerTime;
        private System.Windows.Forms.Label lblSetGetMarkerTime;
        private System.Windows.Forms.Button btnSetGetMarkerTime;
        private System.Windows.Forms.Label lblGetMarkerAmp;
        private System.Windows.Forms.Button btnGetMarkerAmp;
        private System.Windows.Forms.Label lblGetMarkerDeltaAmp;
        private System.Windows.Forms.Button btnGetMarkerDeltaAmp;
        private System.Windows.Forms.NumericUpDown udSetGetDeltaMarkerTime;
        private System.Windows.Forms.Label lblSetGetDeltaMarkerTime;
        private System.Windows.Forms.Button btnSetGetDeltaMarkerTime;
        /// <summary>
        /// The sweep-delay mode ComboBox follows the same rule as the other ComboBoxes:
        /// SelectedIndex is -1 until something is chosen.
        /// </summary>
        private System.Windows.Forms.ComboBox cboSetSweepDelayMode;
        private System.Windows.Forms.Button btnPP_GetTraceLength_Tr;
        private System.Windows.Forms.Label lblPP_GetTraceLength_Tr;
        private System.Windows.Forms.Button btnPP_GetAnalysisTraceLength;
        private System.Windows.Forms.Label lblPP_GetAnalysisTraceLength;
        private System.Windows.Forms.Label lblPP_CurrTrace2AnalysisTrace;
        /// <summary>
        /// A copy-current-trace button exists here and also with _Mrks and _Gates suffixes. Each is
        /// a different control with its own label.
        /// </summary>
        private System.Windows.Forms.Button btnPP_CurrTrace2AnalysisTrace;
        /// <summary>
        /// A button with no paired label among these declarations.
        /// </summary>
        private System.Windows.Forms.Button btnCopy;
        /// <summary>
        /// A single ToolTip component can provide tips for any number of controls through
        /// SetToolTip(control, text).
        /// </summary>
        private System.Windows.Forms.ToolTip tt;
        /// <summary>
        /// Gate start and end can each be set by time or by position, individually or as a
        /// start/end pair, with the gate chosen by udGateIdx.
        /// </summary>
        private System.Windows.Forms.NumericUpDown udGateEndTime;
        private System.Windows.Forms.Label lblGateEndTime;
        private System.Windows.Forms.Button btnGateEndTime;
        private System.Windows.Forms.NumericUpDown udGateStartTime;
        private System.Windows.Forms.Label lblGateStartTime;
        private System.Windows.Forms.Button btnGateStartTime;
        private System.Windows.Forms.Label lblGatePositionIsValid;
        private System.Windows.Forms.Button btnGatePositionIsValid;
        private System.Windows.Forms.NumericUpDown udGateEndPosition_Pos;
        private System.Windows.Forms.Label lblGateEndPosition;
        private System.Windows.Forms.Button btnGateEndPosition;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.NumericUpDown udGateStartPosition_Pos;
        private System.Windows.Forms.Label lblGateStartPosition;
        private System.Windows.Forms.Button btnGateStartPosition;
        private System.Windows.Forms.Label lblPP_SetGateMode;
        private System.Windows.Forms.ComboBox cboPP_SetGateMode_Mode;
        private System.Windows.Forms.Button btnPP_SetGateMode;
        private System.Windows.Forms.NumericUpDown udStartEndTime_End;
        private System.Windows.Forms.NumericUpDown udStartEndTime_Start;
        private System.Windows.Forms.Label lblStartEndTime;
        private System.Windows.Forms.Button btnStartEndTime;
        private System.Windows.Forms.NumericUpDown udStartEndPos_End;
        private System.Windows.Forms.NumericUpDown udStartEndPos_Start;
        private System.Windows.Forms.Label lblStartEndPos;
        private System.Windows.Forms.Button btnStartEndPos;
        private System.Windows.Forms.Label lblStartTime;
        private System.Windows.Forms.Button btnStartTime;
        private System.Windows.Forms.Label lblStartPos;
        private System.Windows.Forms.Button btnStartPos;
        private System.Windows.Forms.Label lblEndTime;
        private System.Windows.Forms.Button btnEndTime;
        private System.Windows.Forms.Label lblEndPos;
        private System.Windows.Forms.Button btnEndPos;
        private System.Windows.Forms.Label label17;
        /// <summary>
        /// A NumericUpDown gate number, read as a decimal. It is independent of udMkrIdx.
        /// </summary>
        private System.Windows.Forms.NumericUpDown udGateIdx;
        private System.Windows.Forms.Label lblPP_CurrTrace2AnalysisTrace_Gates;
        private System.Windows.Forms.Button btnPP_CurrTrace2AnalysisTrace_Gates;
        private System.Windows.Forms.Label lblPP_MarkerPosIsValid;
        private System.Windows.Forms.Button btnPP_MarkerPosIsValid;
        /// <summary>
        /// Gate measurements (droop, duty cycle, PRF, PRT, pulse width, fall/rise time, crest
        /// factor, average/peak/pulse power, overshoot) each pair one button with one result label.
        /// </summary>
        private System.Windows.Forms.Label lblPP_GetGateDroop;
        private System.Windows.Forms.Button btnPP_GetGateDroop;
        private System.Windows.Forms.Label lblPP_GetGateDutyCycle;
        private System.Windows.Forms.Button btnPP_GetGateDutyCycle;
        private System.Windows.Forms.Label lblPP_GetGatePRF;
        private System.Windows.Forms.Button btnPP_GetGatePRF;
        private System.Windows.Forms.Label lblPP_GetGatePRT;
        private System.Windows.Forms.Button btnPP_GetGatePRT;
        private System.Windows.Forms.Label lblPP_GetGatePulseWidth;
        private System.Windows.Forms.Button btnPP_GetGatePulseWidth;
        private System.Windows.Forms.Label lblPP_GetGateFallTime;
        private System.Windows.Forms.Button btnPP_GetGateFallTime;
        private System.Windows.Forms.Label lblPP_GetGateRiseTime;
        private System.Windows.Forms.Button btnPP_GetGateRiseTime;
        private System.Windows.Forms.Label lblPP_GetGateCrestFactor;
        private System.Windows.Forms.Button btnPP_GetGateCrestFactor;
        private System.Windows.Forms.Label lblPP_GetGateAveragePower;
        private System.Windows.Forms.Button btnPP_GetGateAveragePower;
        private System.Windows.Forms.Label lblPP_GetGatePeakPower;
        private System.Windows.Forms.Button btnPP_GetGatePeakPower;
        /// <summary>
        /// From here the controls carry default numbered names (button3 onward, label23 onward,
        /// numericUpDown3 to numericUpDown6). Their role has to be read from the text and handlers
        /// given to them, not from the name.
        /// </summary>
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.Button button3;
        private System.Windows.Forms.Label label24;
        private System.Windows.Forms.Button button4;
        private System.Windows.Forms.Label label25;
        private System.Windows.Forms.Button button5;
        private System.Windows.Forms.Label label26;
        private System.Windows.Forms.Button button6;
        private System.Windows.Forms.Label label27;
        private System.Windows.Forms.Button button7;
        private System.Windows.Forms.Label label28;
        private System.Windows.Forms.Button button8;
        private System.Windows.Forms.Label label29;
        private System.Windows.Forms.Button button9;
        private System.Windows.Forms.Label label32;
        private System.Windows.Forms.Label label33;
        private System.Windows.Forms.Button button10;
        private System.Windows.Forms.Label label34;
        /// <summary>
        /// A numbered NumericUpDown. Like the named ones, its Value is a decimal.
        /// </summary>
        private System.Windows.Forms.NumericUpDown numericUpDown3;
        private System.Windows.Forms.Label label35;
        private System.Windows.Forms.Button button11;
        private System.Windows.Forms.Button button12;
        private System.Windows.Forms.Label label37;
        private System.Windows.Forms.Button button13;
        private System.Windows.Forms.Label label38;
        private System.Windows.Forms.Button button14;
        private System.Windows.Forms.Label label39;
        private System.Windows.Forms.Button button15;
        private System.Windows.Forms.Label label40;
        private System.Windows.Forms.Button button16;
        private System.Windows.Forms.Label label41;
        private System.Windows.Forms.Button button17;
        private System.Windows.Forms.Label label42;
        private System.Windows.Forms.Button button18;
        private System.Windows.Forms.Label label43;
        private System.Windows.Forms.Button button19;
        private System.Windows.Forms.Label label44;
        private System.Windows.Forms.Button button20;
        private System.Windows.Forms.Label label45;
        private System.Windows.Forms.Label label46;
        private System.Windows.Forms.Button button21;
        private System.Windows.Forms.Label label47;
        /// <summary>
        /// Another numbered NumericUpDown in the same run of default-named controls.
        /// </summary>
        private System.Windows.Forms.NumericUpDown numericUpDown4;
        private System.Windows.Forms.Label label48;
        private System.Windows.Forms.Button button22;
        private System.Windows.Forms.Button button23;
        private System.Windows.Forms.Label label49;
        private System.Windows.Forms.Button button24;
        private System.Windows.Forms.Label label50;
        private System.Windows.Forms.Button button25;
        private System.Windows.Forms.Label label51;
        private System.Windows.Forms.Button button26;
        private System.Windows.Forms.Label label52;
        private System.Windows.Forms.Button button27;
        private System.Windows.Forms.Label label53;
        private System.Windows.Forms.Button button28;
        private System.Windows.Forms.Label label54;
        private System.Windows.Forms.Button button29;
        private System.Windows.Forms.Label label55;
        private System.Windows.Forms.Button button30;
        private System.Windows.Forms.Label label56;
        private System.Windows.Forms.Button button31;
        private System.Windows.Forms.Label label57;
        private System.Windows.Forms.Label label58;
        private System.Windows.Forms.Button button32;
        private System.Windows.Forms.Label label59;
        /// <summary>
        /// numericUpDown5 repeats the pattern of numericUpDown3 and numericUpDown4: a numeric input
        /// placed among default-named label/button pairs.
        /// </summary>
        private System.Windows.Forms.NumericUpDown numericUpDown5;
        private System.Windows.Forms.Label label60;
        private System.Windows.Forms.Button button33;
        private System.Windows.Forms.Button button34;
        private System.Windows.Forms.Label label61;
        private System.Windows.Forms.Button button35;
        private System.Windows.Forms.Label label62;
        private System.Windows.Forms.Button button36;
        private System.Windows.Forms.Label label63;
        private System.Windows.Forms.Button button37;
        private System.Windows.Forms.Label label64;
        private System.Windows.Forms.Button button38;
        private System.Windows.Forms.Label label65;
        private System.Windows.Forms.Button button39;
        private System.Windows.Forms.Label label66;
        private System.Windows.Forms.Button button40;
        private System.Windows.Forms.Label label67;
        private System.Windows.Forms.Button button41;
        private System.Windows.Forms.Label label68;
        private System.Windows.Forms.Button button42;
        private System.Windows.Forms.Label label69;
        private System.Windows.Forms.Button button43;
        private System.Windows.Forms.Label label70;
        private System.Windows.Forms.Label label71;
        /// <summary>
        /// The last numbered NumericUpDown in this run. The default-named controls continue to
        /// button46.
        /// </summary>
        private System.Windows.Forms.NumericUpDown numericUpDown6;
        private System.Windows.Forms.Label label72;
        private System.Windows.Forms.Button button44;
        private System.Windows.Forms.Button button45;
        private System.Windows.Forms.Label label73;
        private System.Windows.Forms.Button button46;
        /// <summary>
        /// PictureBox shows whatever Image is assigned to it. Assigning a new Image does not
        /// dispose the previous one, so repeatedly replacing images without disposing them holds
        /// their memory until they are collected.
        /// </summary>
        private System.Windows.Forms.PictureBox pbTrace;
        private System.Windows.Forms.Button btnDraw;
        /// <summary>
        /// Trace-wide results (duty cycle, peak power, crest factor, pulse power, average power)
        /// each have a button and a label.
        /// </summary>
        private System.Windows.Forms.Button btnPP_GetTraceDC;
        private System.Windows.Forms.Button btnPP_GetTracePkPwr;
        private System.Windows.Forms.Button btnPP_GetTraceCrestFactor;
        private System.Windows.Forms.Button btnPP_GetTracePulsePower;
        private System.Windows.Forms.Button btnPP_GetTraceAvgPower;
        private System.Windows.Forms.Label lblPP_GetTraceDC;
        private System.Windows.Forms.Label lblPP_GetTracePkPwr;
        private System.Windows.Forms.Label lblPP_GetTraceCrestFactor;
        private System.Windows.Forms.Label lblPP_GetTracePulsePower;
        private System.Windows.Forms.Label lblPP_GetTraceAvgPower;
        /// <summary>
        /// Trigger out and trigger edge use the ComboBox-plus-get/set pattern. Each reading of
        /// SelectedIndex can be -1.
        /// </summary>
        private System.Windows.Forms.ComboBox cboPP_SetTriggerOut;
        private System.Windows.Forms.Button btnPP_GetTriggerOut;
        private System.Windows.Forms.Label lblPP_GetTriggerOut;
        private System.Windows.Forms.Button btnPP_SetTriggerOut;
        private System.Windows.Forms.Label lblPP_SetTriggerOut;
        private System.Windows.Forms.ComboBox cboPP_SetTriggerEdge;
        private System.Windows.Forms.Button btnPP_GetTriggerEdge;
        private System.Windows.Forms.Label lblPP_GetTriggerEdge;
        private System.Windows.Forms.Button btnPP_SetTriggerEdge;
        private System.Windows.Forms.Label lblPP_SetTriggerEdge;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.Label label75;
        /// <summary>
        /// Peak-search inputs for the gates page. They mirror the _Mkrs pair but are separate
        /// controls holding separate values.
        /// </summary>
        private System.Windows.Forms.NumericUpDown udPP_GetPeaks_Idx_MeasThresh_Gates;
        private System.Windows.Forms.NumericUpDown udPP_GetPeaks_Idx_PkCrit_Gates;
        /// <summary>
        /// The options page uses ComboBoxes and DateTimePickers for each option and expiry date, a
        /// TextBox for a new serial number, and a MaskedTextBox.
        /// </summary>
        private System.Windows.Forms.TabPage tabOptions;
        private System.Windows.Forms.Label lblLB_SetCalOptExpDate;
        private System.Windows.Forms.ComboBox cboLB_SetCalAndWtyOption;
        private System.Windows.Forms.Button btnLB_SetCalOptExpDate;
        private System.Windows.Forms.Label lblLB_SetCalAndWtyOption;
        private System.Windows.Forms.DateTimePicker dtLB_SetCalOptExpDate;
        private System.Windows.Forms.Button btnLB_SetCalAndWtyOption;
        private System.Windows.Forms.Label lblLB_SetConnectorOption;
        private System.Windows.Forms.ComboBox cboLB_SetConnectorOption;
        private System.Windows.Forms.Button btnLB_SetConnectorOption;
        private System.Windows.Forms.Label lblLB_SetRecorderOutOption;
        private System.Windows.Forms.ComboBox cboLB_SetRecorderOutOption;
        private System.Windows.Forms.Button btnLB_SetRecorderOutOption;
        private System.Windows.Forms.Label lblLB_SetModelNumber;
        private System.Windows.Forms.ComboBox cboLB_SetModelNumber;
        private System.Windows.Forms.Button btnLB_SetModelNumber;
        private System.Windows.Forms.Label lblLB_SetTriggerOpt;
        private System.Windows.Forms.ComboBox cboLB_SetTriggerOpt;
        private System.Windows.Forms.Button btnLB_SetTriggerOpt;
        private System.Windows.Forms.Label lblLB_SetFilterOpt;
        private System.Windows.Forms.Button btnLB_SetFilterOpt;
        private System.Windows.Forms.Label lblLB_SetBestMatchOpt;
        private System.Windows.Forms.ComboBox cboLB_SetBestMatchOpt;
        private System.Windows.Forms.Button btnLB_SetBestMatchOpt;
        private System.Windows.Forms.ComboBox cboLB_SetFilterOpt;
        private System.Windows.Forms.Label lblLB_SetSerialNumber;
        private System.Windows.Forms.Button btnLB_SetSerialNumber;
        private System.Windows.Forms.DateTimePicker dtLB_SetWtyOptExpDate;
        private System.Windows.Forms.Label lblLB_SetWtyOptExpDate;
        private System.Windows.Forms.Button btnLB_SetWtyOptExpDate;
        private System.Windows.Forms.Label label86;
        /// <summary>
        /// A MaskedTextBox returns its Text according to its TextMaskFormat setting, which can
        /// include or exclude mask literals and prompt characters.
        /// </summary>
        private System.Windows.Forms.MaskedTextBox txtPassWord;
        private System.Windows.Forms.TextBox txtLB_SetSerialNumber;
        private System.Windows.Forms.Label lblPP_GetGateOverShoot;
        private System.Windows.Forms.Button btnPP_GetGateOverShoot;
        /// <summary>
        /// A driver-version button and label, separate from lblVersion and btnLB_GetFirmwareVersion
        /// above.
        /// </summary>
        private System.Windows.Forms.Label lblLB_DriverVersion;
        private System.Windows.Forms.Button btnLB_DriverVersion;
        private System.Windows.Forms.Label lblPP_GetGatePulsePower;
        private System.Windows.Forms.Button btnPP_GetGatePulsePower;
        /// <summary>
        /// A third UI-thread timer. Like the others, its Tick handler runs between UI messages,
        /// never alongside another handler.
        /// </summary>
        private System.Windows.Forms.Timer tmrDiagCW;
        /// <summary>
        /// FolderBrowserDialog.ShowDialog returns a DialogResult. SelectedPath is meaningful only
        /// after an OK result; a cancelled dialog leaves the earlier path unchanged.
        /// </summary>
        private System.Windows.Forms.FolderBrowserDialog brwsPath;
        private System.Windows.Forms.TabPage tabDiag;
        /// <summary>
        /// For logging to a file, txtPath and txtFileName are TextBoxes, so either can be empty.
        /// Path.Combine joins a folder and a name with the right separator.
        /// </summary>
        private System.Windows.Forms.CheckBox chkLog2File;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.TextBox txtFileName;
        private System.Windows.Forms.Button btnNewDefault;
        private System.Windows.Forms.Label label74;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.Button btnBrowse;
        private System.Windows.Forms.TextBox txtPath;
        /// <summary>
        /// WinForms radio buttons in the same container uncheck each other automatically. Whether
        /// these two form such a pair depends on the container they are placed in.
        /// </summary>
        private System.Windows.Forms.RadioButton rbCreateOverwrite;
        private System.Windows.Forms.RadioButton rbAppend;
        private System.Windows.Forms.Label label9;
        /// <summary>
        /// An averages input as a NumericUpDown. This differs from txtLB_SetAverages, which takes
        /// the same kind of value as free text.
        /// </summary>
        private System.Windows.Forms.NumericUpDown udAverages;
        private System.Windows.Forms.CheckBox chkLogToList;
        private System.Windows.Forms.CheckBox chkContinuousDiag;
        private System.Windows.Forms.Button btnClrDiagList;
        /// <summary>
        /// A result ListBox with a clear button beside it. Without clearing, Items keeps every
        /// added row, so a continuous run grows it without limit.
        /// </summary>
        private System.Windows.Forms.ListBox lstDiagRslt;
        private System.Windows.Forms.Button btnLB_DiagCW;
        private System.Windows.Forms.Label label76;
        /// <summary>
        /// Pulse edges can be requested by time or by position, each from its own NumericUpDown.
        /// </summary>
        private System.Windows.Forms.NumericUpDown udPulseEdgesTime;
        private System.Windows.Forms.Label lblPulseEdgesTime;
        private System.Windows.Forms.Button btnPP_GetPulseEdgesTime;
        private System.Windows.Forms.NumericUpDown udPulseEdgesPos;
        private System.Windows.Forms.Label lblPulseEdgesPos;
        private System.Windows.Forms.Button btnPP_GetPulseEdgesPosition;
        /// <summary>
        /// Marker time, position and delta time each have a get label and button alongside the
        /// set/get controls above.
        /// </summary>
        private System.Windows.Forms.Label lblGetMarkerTime;
        private System.Windows.Forms.Button button2;
        private System.Windows.Forms.Label lblGetMarkerPosition;
        private System.Windows.Forms.Button btnGetMarkerPosition;
        private System.Windows.Forms.Button button1;
        private System.Windows.Forms.Button button48;
        private System.Windows.Forms.Button button47;
        /// <summary>
        /// A default-named ListBox beside default-named buttons.
        /// </summary>
        private System.Windows.Forms.ListBox listBox1;
        private System.Windows.Forms.Label lblGetDeltaMarkerTime;
        private System.Windows.Forms.Button btnGetDeltaMarkerTime;
        /// <summary>
        /// A sweep command with separate pass and fail labels, so the two counts or results are
        /// shown apart.
        /// </summary>
        private System.Windows.Forms.Button cmdDiagSweep;
        private System.Windows.Forms.Label lblDiagSweepPass;
        private System.Windows.Forms.GroupBox groupBox2;
        /// <summary>
        /// Continuous or single mode is chosen by radio button, and udDiagSweepInterval is a
        /// NumericUpDown. A WinForms Timer.Interval is an int in milliseconds and rejects values
        /// below 1, so a decimal of 0 would need handling before being used there.
        /// </summary>
        private System.Windows.Forms.RadioButton rbDiagCont;
        private System.Windows.Forms.RadioButton rbDiagSgl;
        private System.Windows.Forms.NumericUpDown udDiagSweepInterval;
        /// <summary>
        /// A timer named for continuous sweeping, separate from tmrContSweep2 at the end of the
        /// list.
        /// </summary>
        private System.Windows.Forms.Timer tmrContSweep;
        private System.Windows.Forms.Label lblDiagSweepFail;
        /// <summary>
        /// These five labels are internal rather than private, so any code in the same assembly can
        /// reach them through a form reference.
        /// </summary>
        internal System.Windows.Forms.Label label77;
        internal System.Windows.Forms.Label label78;
        internal System.Windows.Forms.Label label79;
        internal System.Windows.Forms.Label label80;
        internal System.Windows.Forms.Label label81;
        /// <summary>
        /// The burst controls are min/avg/peak result labels, an external-trigger CheckBox, and
        /// NumericUpDown time and delay inputs.
        /// </summary>
        private System.Windows.Forms.Label lblBurstMin;
        private System.Windows.Forms.CheckBox chkBurstTrigExt;
        private System.Windows.Forms.Label lblBurstAvg;
        private System.Windows.Forms.NumericUpDown udBurstTime;
        private System.Windows.Forms.NumericUpDown udBurstDelay;
        private System.Windows.Forms.Label lblBurstPeak;
        private System.Windows.Forms.Button button49;
        /// <summary>
        /// Timeout value and timeout mode each have their own get/set pair. The value is a decimal
        /// from a NumericUpDown, and the mode is a ComboBox selection.
        /// </summary>
        private System.Windows.Forms.Label lblPP_GetTimeOut;
        private System.Windows.Forms.Button btnPP_GetTimeOut;
        private System.Windows.Forms.NumericUpDown udPP_SetTimeOut;
        private System.Windows.Forms.Button btnPP_SetTimeOut;
        private System.Windows.Forms.Label lblPP_SetTimeOut;
        private System.Windows.Forms.Button button50;
        /// <summary>
        /// A CheckBox named for adding code, set next to a default-named button.
        /// </summary>
        private System.Windows.Forms.CheckBox chkAddCode;
        private System.Windows.Forms.ComboBox cboPP_SetTimeOutMode;
        private System.Windows.Forms.Label lblPP_GetTimeOutMode;
        private System.Windows.Forms.Label lblPP_SetTimeOutMode;
        private System.Windows.Forms.Button btnPP_GetTimeOutMode;
        private System.Windows.Forms.Button btnPP_SetTimeOutMode;
        /// <summary>
        /// Automatic draw and automatic copy-to-list are separate CheckBoxes, read independently
        /// through Checked, beside a default-named checkBox1.
        /// </summary>
        private System.Windows.Forms.CheckBox chkAutoDraw;
        private System.Windows.Forms.CheckBox chkAutoCopy2List;
        private System.Windows.Forms.CheckBox checkBox1;
        /// <summary>
        /// A second continuous-sweep timer. Both sweep timers raise Tick on the UI thread, so their
        /// handlers run one at a time, but each keeps its own Interval and Enabled state.
        /// </summary>
        private System.Windows.Forms.Timer tmrContSweep2;
    }
}
