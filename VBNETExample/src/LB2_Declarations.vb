' Global: RgrTest_Tabbed.vb imports it by this name.
Namespace Global
    ''' <summary>
    ''' Enums, structures and calls of the sensor driver "LB_API2.dll" that this program uses. Values,
    ''' layouts and prototypes follow the contract at the top of stubs/LB_API2.c.
    ''' </summary>
    Public Module LB2_Declarations

        ''' <summary>
        ''' Every enum here has the default Integer base, so each value crosses to the driver as a
        ''' 32-bit integer, and a ByRef enum parameter passes a pointer to one. The form casts a
        ''' combo's SelectedIndex straight to this type, so reordering or renumbering these members
        ''' changes which unit each combo row sends, and combo row 0 must stay DBM.
        ''' </summary>
        Public Enum PWR_UNITS
            DBM = 0
            DBW = 1
            DBKW = 2
            DBUV = 3
            DBMV = 4
            DBV = 5
            W = 6
            V = 7
            DBREL = 8
        End Enum

        ''' <summary>
        ''' ST_OFF must stay 0 and ST_ON 1 because the anti-aliasing combo's SelectedIndex is cast
        ''' to this type. The option list shows MSG_OPT_ON only for an exact ST_ON, so any other
        ''' value read from the driver is shown as off.
        ''' </summary>
        Public Enum FEATURE_STATE
            ST_OFF = 0
            ST_ON = 1
        End Enum

        ''' <summary>
        ''' The single-sided limit calls pair this with an SS_RULE and the double-sided calls with a
        ''' DS_RULE, so the style chosen here decides which rule type applies.
        ''' </summary>
        Public Enum LIMIT_STYLE
            LIMITS_OFF = 0
            SINGLE_SIDED = 1
            DOUBLE_SIDED = 2
        End Enum

        Public Enum SS_RULE
            PASS_LT = 0
            PASS_LTE = 1
            PASS_GT = 2
            PASS_GTE = 3
        End Enum

        Public Enum DS_RULE
            PASS_BETWEEN_EXC = 0
            PASS_BETWEEN_INC = 1
            PASS_OUTSIDE_EXC = 2
            PASS_OUTSIDE_INC = 3
        End Enum

        ''' <summary>
        ''' Make_CWMeas and Make_PulseMeas show this value with ToString, so renaming a member
        ''' changes the text users see. A value outside 0 to 2 is shown as its number instead.
        ''' </summary>
        Public Enum PASS_FAIL_RESULT
            NO_DETERMINATION = 0
            PASS = 1
            FAIL = 2
        End Enum

        Public Enum CONN_TYPES
            NOT_SET = 0
            N_TYPE = 1
            SMA_TYPE = 2
        End Enum

        ''' <summary>
        ''' Values run from 0 to 35 with no gaps. The model-number calls fill one through a ByRef
        ''' pointer and the form shows it with ToString, so a number the enum lacks is printed as
        ''' digits; for example, 36 shows as "36".
        ''' </summary>
        Public Enum MODEL_NUMBER
            MNUknwn = 0
            LB4xxA = 1
            LB478A = 2
            LB479A = 3
            LB480A = 4
            LB559A = 5
            LB579A = 6
            LB589A = 7
            LB679A = 8
            LB680A = 9
            GT8888A = 10
            GT8551A = 11
            GT8552A = 12
            GT8553A = 13
            GT8554A = 14
            GT8555A = 15
            GT8888B = 16
            GT8551B = 17
            GT8552B = 18
            GT8553B = 19
            GT8554B = 20
            GT8555B = 21
            SPS8 = 22
            PSM4110 = 23
            PSM4120 = 24
            PSM5110 = 25
            PSM5120 = 26
            PSM3110 = 27
            PSM3120 = 28
            PSM3310 = 29
            PSM3320 = 30
            PSM3510 = 31
            PSM4410 = 32
            PSM4320 = 33
            PSM5410 = 34
            PSM5320 = 35
        End Enum

        ''' <summary>
        ''' One entry of the sensor list. Blittable, so passing the first element of an array passes
        ''' the whole array. SerNo holds the 8 serial bytes: 6 characters, then 2 NULs.
        ''' </summary>
        Public Structure SDByte
            ''' <summary>
            ''' Two 4-byte Integers followed by the 8-byte Long make a 16-byte entry, with SerNo at
            ''' offset 8 and no padding. Each array entry the driver fills is therefore 16 bytes
            ''' apart. Adding or reordering fields shifts every entry after the first.
            ''' </summary>
            Public DeviceIndex As Integer
            Public DeviceAddress As Integer
            ''' <summary>
            ''' This is Private, so other code reads the serial only as text through SN and never
            ''' sees the raw bytes.
            ''' </summary>
            Private SerNo As Long

            Public ReadOnly Property SN As String
                Get
                    ' GetBytes returns the Long's bytes in machine order, which is the order they
                    ' sit in memory, and only the first six are decoded. ASCII turns any byte
                    ' above 127 into "?". Six bytes always give six characters, so an all-zero
                    ' entry gives six NULs rather than "".
                    Return System.Text.Encoding.ASCII.GetString(BitConverter.GetBytes(SerNo), 0, 6)
                End Get
            End Property
        End Structure

        ''' <summary>
        ''' One point of a frequency-response table: frequency in Hz and the correction in dB.
        ''' </summary>
        Public Structure ResponsePoints
            ''' <summary>
            ''' Two Doubles make each point 16 bytes, so a table of n points takes 16 × n bytes
            ''' starting at the element passed to LB_SetResponse or LB_GetResponse.
            ''' </summary>
            Public Freq As Double
            Public Corr As Double
        End Structure

        ''' <summary>
        ''' A Declare with no Ansi, Unicode or Auto modifier marshals every String parameter below
        ''' as ANSI. The form treats a count of zero or less as no sensors.
        ''' </summary>
        Public Declare Function LB_SensorCnt Lib "LB_API2.dll" () As Integer
        ''' <summary>
        ''' Passing sensDesc(0) ByRef hands over the start of the array, because SDByte is
        ''' blittable. maxCnt tells the callee how many 16-byte entries it may fill, so maxCnt must
        ''' not exceed the array length. btnLB_SensorList_Click treats a result of 1 or more as
        ''' entries read.
        ''' </summary>
        Public Declare Function LB_SensorList Lib "LB_API2.dll" (ByRef list As SDByte, ByVal maxCnt As Integer) As Integer
        Public Declare Function LB_GetAddress_Idx Lib "LB_API2.dll" (ByVal idx As Integer) As Integer
        Public Declare Function LB_GetAddress_SN Lib "LB_API2.dll" (ByVal sn As String) As Integer
        Public Declare Function LB_SetAddress_Idx Lib "LB_API2.dll" (ByVal idx As Integer, ByVal newAddr As Integer) As Integer
        Public Declare Function LB_SetAddress_SN Lib "LB_API2.dll" (ByVal sn As String, ByVal newAddr As Integer) As Integer
        Public Declare Function LB_ChangeAddress Lib "LB_API2.dll" (ByVal currAddr As Integer, ByVal newAddr As Integer) As Integer
        Public Declare Function LB_AddressConflictExists Lib "LB_API2.dll" () As Integer
        Public Declare Function LB_WillAddressConflict Lib "LB_API2.dll" (ByVal addr As Integer) As Integer
        Public Declare Function LB_GetIndex_Addr Lib "LB_API2.dll" (ByVal addr As Integer) As Integer
        Public Declare Function LB_GetIndex_SN Lib "LB_API2.dll" (ByVal sn As String) As Integer
        ''' <summary>
        ''' Here the String is an output buffer. The form passes 255 NUL characters and reads back
        ''' the first six after a positive result.
        ''' </summary>
        Public Declare Function LB_GetSerNo_Idx Lib "LB_API2.dll" (ByVal idx As Integer, ByVal sn As String) As Integer
        Public Declare Function LB_GetSerNo_Addr Lib "LB_API2.dll" (ByVal addr As Integer, ByVal sn As String) As Integer
        ''' <summary>
        ''' The model number comes back through the ByRef enum, which is a pointer to a 32-bit
        ''' integer. The return value only signals success, and the form treats it as success when
        ''' it is positive.
        ''' </summary>
        Public Declare Function LB_GetModelNumber_SN Lib "LB_API2.dll" (ByVal sn As String, ByRef mn As MODEL_NUMBER) As Integer
        Public Declare Function LB_GetModelNumber_Idx Lib "LB_API2.dll" (ByVal idx As Integer, ByRef mn As MODEL_NUMBER) As Integer
        Public Declare Function LB_GetModelNumber_Addr Lib "LB_API2.dll" (ByVal addr As Integer, ByRef mn As MODEL_NUMBER) As Integer
        ''' <summary>
        ''' buf is the first element of a Byte array and bufLen is the array's full length, which
        ''' tells the callee how many bytes it may fill. The form passes 21.
        ''' </summary>
        Public Declare Function LB_GetFirmwareVersion Lib "LB_API2.dll" (ByVal addr As Integer, ByRef buf As Byte, ByVal bufLen As Integer) As Integer
        Public Declare Function LB_DriverVersion Lib "LB_API2.dll" () As Integer
        Public Declare Function LB_BlinkLED_Idx Lib "LB_API2.dll" (ByVal idx As Integer) As Integer
        Public Declare Function LB_BlinkLED_Addr Lib "LB_API2.dll" (ByVal addr As Integer) As Integer
        Public Declare Function LB_BlinkLED_SN Lib "LB_API2.dll" (ByVal sn As String) As Integer
        Public Declare Function LB_IsSensorConnected_SN Lib "LB_API2.dll" (ByVal sn As String) As Integer
        Public Declare Function LB_IsSensorConnected_Addr Lib "LB_API2.dll" (ByVal addr As Integer) As Integer
        ''' <summary>
        ''' Each ByRef Integer is a pointer the callee writes. The form starts them at 0, reads them
        ''' only after a positive return, and prints them as month/day/year.
        ''' </summary>
        Public Declare Function LB_GetCalDueDate Lib "LB_API2.dll" (ByVal sn As String, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer) As Integer
        Public Declare Function LB_SetCalDueDate Lib "LB_API2.dll" (ByVal sn As String, ByVal year As Integer, ByVal month As Integer, ByVal day As Integer) As Integer
        Public Declare Function LB_GetFilterOpt Lib "LB_API2.dll" (ByVal sn As String, ByRef opt As FEATURE_STATE) As Integer
        Public Declare Function LB_GetTriggerOpt Lib "LB_API2.dll" (ByVal sn As String, ByRef opt As FEATURE_STATE) As Integer
        Public Declare Function LB_GetRecorderOutOption Lib "LB_API2.dll" (ByVal sn As String, ByRef opt As FEATURE_STATE) As Integer
        Public Declare Function LB_GetCalAndWtyOption Lib "LB_API2.dll" (ByVal sn As String, ByRef opt As FEATURE_STATE) As Integer
        Public Declare Function LB_GetCalOptExpDate Lib "LB_API2.dll" (ByVal sn As String, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer) As Integer
        Public Declare Function LB_GetWtyOptExpDate Lib "LB_API2.dll" (ByVal sn As String, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer) As Integer
        Public Declare Function LB_InitializeSensor_Idx Lib "LB_API2.dll" (ByVal idx As Integer) As Integer
        Public Declare Function LB_InitializeSensor_Addr Lib "LB_API2.dll" (ByVal addr As Integer) As Integer
        Public Declare Function LB_InitializeSensor_SN Lib "LB_API2.dll" (ByVal sn As String) As Integer
        Public Declare Function LB_UninitializeSensor_SN Lib "LB_API2.dll" (ByVal sn As String) As Integer
        Public Declare Function LB_IsDeviceInUse_Idx Lib "LB_API2.dll" (ByVal idx As Integer) As Integer
        Public Declare Function LB_IsDeviceMine_Idx Lib "LB_API2.dll" (ByVal idx As Integer) As Integer
        Public Declare Function LB_SetFrequency Lib "LB_API2.dll" (ByVal addr As Integer, ByVal hz As Double) As Integer
        Public Declare Function LB_GetFrequency Lib "LB_API2.dll" (ByVal addr As Integer, ByRef hz As Double) As Integer
        Public Declare Function LB_SetMeasurementPowerUnits Lib "LB_API2.dll" (ByVal addr As Integer, ByVal units As PWR_UNITS) As Integer
        Public Declare Function LB_GetMeasurementPowerUnits Lib "LB_API2.dll" (ByVal addr As Integer, ByRef units As PWR_UNITS) As Integer
        ''' <summary>
        ''' averages is an Integer, and Option Strict is off, so a Double argument is converted when
        ''' the call is made. That conversion rounds halves to even, so 2.5 is sent as 2, and a
        ''' value beyond the Integer range throws OverflowException before the call.
        ''' </summary>
        Public Declare Function LB_SetAverages Lib "LB_API2.dll" (ByVal addr As Integer, ByVal averages As Integer) As Integer
        Public Declare Function LB_GetAverages Lib "LB_API2.dll" (ByVal addr As Integer, ByRef averages As Integer) As Integer
        Public Declare Function LB_SetAntiAliasingEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByVal st As FEATURE_STATE) As Integer
        Public Declare Function LB_GetAntiAliasingEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByRef st As FEATURE_STATE) As Integer
        Public Declare Function LB_SetAutoPulseEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByVal st As FEATURE_STATE) As Integer
        Public Declare Function LB_GetAutoPulseEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByRef st As FEATURE_STATE) As Integer
        Public Declare Function LB_SetPulseCriteria Lib "LB_API2.dll" (ByVal addr As Integer, ByVal percent As Double) As Integer
        Public Declare Function LB_GetPulseCriteria Lib "LB_API2.dll" (ByVal addr As Integer, ByRef percent As Double) As Integer
        Public Declare Function LB_SetDutyCycleEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByVal st As FEATURE_STATE) As Integer
        Public Declare Function LB_GetDutyCycleEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByRef st As FEATURE_STATE) As Integer
        Public Declare Function LB_SetDutyCyclePerCent Lib "LB_API2.dll" (ByVal addr As Integer, ByVal percent As Double) As Integer
        Public Declare Function LB_GetDutyCyclePerCent Lib "LB_API2.dll" (ByVal addr As Integer, ByRef percent As Double) As Integer
        Public Declare Function LB_SetOffsetEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByVal st As FEATURE_STATE) As Integer
        Public Declare Function LB_GetOffsetEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByRef st As FEATURE_STATE) As Integer
        Public Declare Function LB_SetOffset Lib "LB_API2.dll" (ByVal addr As Integer, ByVal dB As Double) As Integer
        Public Declare Function LB_GetOffset Lib "LB_API2.dll" (ByVal addr As Integer, ByRef dB As Double) As Integer
        Public Declare Function LB_SetCWReference Lib "LB_API2.dll" (ByVal addr As Integer, ByVal ref As Double, ByVal units As PWR_UNITS) As Integer
        Public Declare Function LB_GetCWReference Lib "LB_API2.dll" (ByVal addr As Integer, ByRef ref As Double, ByRef units As PWR_UNITS) As Integer
        Public Declare Function LB_SetPulseReference Lib "LB_API2.dll" (ByVal addr As Integer, ByVal pulseRef As Double, ByVal peakRef As Double, ByVal avgRef As Double, ByVal dcRef As Double, ByVal units As PWR_UNITS) As Integer
        Public Declare Function LB_GetPulseReference Lib "LB_API2.dll" (ByVal addr As Integer, ByRef pulseRef As Double, ByRef peakRef As Double, ByRef avgRef As Double, ByRef dcRef As Double, ByRef units As PWR_UNITS) As Integer
        Public Declare Function LB_SetResponseEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByVal st As FEATURE_STATE) As Integer
        Public Declare Function LB_GetResponseEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByRef st As FEATURE_STATE) As Integer
        ''' <summary>
        ''' pts is the first element of a ResponsePoints array and count is the number of points to
        ''' read from it, at 16 bytes each.
        ''' </summary>
        Public Declare Function LB_SetResponse Lib "LB_API2.dll" (ByVal addr As Integer, ByRef pts As ResponsePoints, ByVal count As Integer) As Integer
        ''' <summary>
        ''' count is passed ByRef here, so any value the callee writes to it comes back to the
        ''' caller.
        ''' </summary>
        Public Declare Function LB_GetResponse Lib "LB_API2.dll" (ByVal addr As Integer, ByRef pts As ResponsePoints, ByRef count As Integer) As Integer
        Public Declare Function LB_SetLimitEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByVal style As LIMIT_STYLE) As Integer
        Public Declare Function LB_GetLimitEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByRef style As LIMIT_STYLE) As Integer
        Public Declare Function LB_SetSingleSidedLimit Lib "LB_API2.dll" (ByVal addr As Integer, ByVal limit As Double, ByVal units As PWR_UNITS, ByVal rule As SS_RULE) As Integer
        Public Declare Function LB_GetSingleSidedLimit Lib "LB_API2.dll" (ByVal addr As Integer, ByRef limit As Double, ByRef units As PWR_UNITS, ByRef rule As SS_RULE) As Integer
        Public Declare Function LB_SetDoubleSidedLimit Lib "LB_API2.dll" (ByVal addr As Integer, ByVal lower As Double, ByVal upper As Double, ByVal units As PWR_UNITS, ByVal rule As DS_RULE) As Integer
        Public Declare Function LB_GetDoubleSidedLimit Lib "LB_API2.dll" (ByVal addr As Integer, ByRef lower As Double, ByRef upper As Double, ByRef units As PWR_UNITS, ByRef rule As DS_RULE) As Integer
        Public Declare Function LB_SetTTLTriggerInEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByVal st As FEATURE_STATE) As Integer
        Public Declare Function LB_GetTTLTriggerInEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByRef st As FEATURE_STATE) As Integer
        Public Declare Function LB_SetTTLTriggerInInverted Lib "LB_API2.dll" (ByVal addr As Integer, ByVal st As FEATURE_STATE) As Integer
        Public Declare Function LB_GetTTLTriggerInInverted Lib "LB_API2.dll" (ByVal addr As Integer, ByRef st As FEATURE_STATE) As Integer
        ''' <summary>
        ''' ms is an Integer, so the largest timeout that can be expressed is Integer.MaxValue,
        ''' which is 2147483647 ms, or about 24.8 days.
        ''' </summary>
        Public Declare Function LB_SetTTLTriggerInTimeOut Lib "LB_API2.dll" (ByVal addr As Integer, ByVal ms As Integer) As Integer
        Public Declare Function LB_GetTTLTriggerInTimeOut Lib "LB_API2.dll" (ByVal addr As Integer, ByRef ms As Integer) As Integer
        Public Declare Function LB_SetTTLTriggerOutEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByVal st As FEATURE_STATE) As Integer
        Public Declare Function LB_GetTTLTriggerOutEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByRef st As FEATURE_STATE) As Integer
        Public Declare Function LB_SetTTLTriggerOutInverted Lib "LB_API2.dll" (ByVal addr As Integer, ByVal st As FEATURE_STATE) As Integer
        Public Declare Function LB_GetTTLTriggerOutInverted Lib "LB_API2.dll" (ByVal addr As Integer, ByRef st As FEATURE_STATE) As Integer
        Public Declare Function LB_SetRecorderOutSetup Lib "LB_API2.dll" (ByVal addr As Integer, ByVal level0V As Double, ByVal level1V As Double, ByVal units As PWR_UNITS) As Integer
        Public Declare Function LB_GetRecorderOutSetup Lib "LB_API2.dll" (ByVal addr As Integer, ByRef level0V As Double, ByRef level1V As Double, ByRef units As PWR_UNITS) As Integer
        Public Declare Function LB_SetRecorderOutEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByVal st As FEATURE_STATE) As Integer
        Public Declare Function LB_GetRecorderOutEnabled Lib "LB_API2.dll" (ByVal addr As Integer, ByRef st As FEATURE_STATE) As Integer
        ''' <summary>
        ''' Each measurement call returns its readings through ByRef Doubles. Make_CWMeas and
        ''' Make_PulseMeas display them only when the return value is positive.
        ''' </summary>
        Public Declare Function LB_MeasureCW Lib "LB_API2.dll" (ByVal addr As Integer, ByRef cw As Double) As Integer
        Public Declare Function LB_MeasureCW_PF Lib "LB_API2.dll" (ByVal addr As Integer, ByRef cw As Double, ByRef pf As PASS_FAIL_RESULT) As Integer
        Public Declare Function LB_MeasurePulse Lib "LB_API2.dll" (ByVal addr As Integer, ByRef pulse As Double, ByRef peak As Double, ByRef avg As Double, ByRef dutyCycle As Double) As Integer
        Public Declare Function LB_MeasurePulse_PF Lib "LB_API2.dll" (ByVal addr As Integer, ByRef pulse As Double, ByRef peak As Double, ByRef avg As Double, ByRef dutyCycle As Double, ByRef pf As PASS_FAIL_RESULT) As Integer
        ''' <summary>
        ''' This call takes its timing and trigger choice as inputs, unlike the other measurement
        ''' calls. trigExt is a plain Integer rather than a FEATURE_STATE.
        ''' </summary>
        Public Declare Function LB_MeasureBurst_DBM Lib "LB_API2.dll" (ByVal addr As Integer, ByVal delayUs As Integer, ByVal timeUs As Integer, ByVal trigExt As Integer, ByRef peak As Double, ByRef avg As Double, ByRef min As Double) As Integer

    End Module
End Namespace
