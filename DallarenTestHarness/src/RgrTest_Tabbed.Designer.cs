namespace Dallaren_TestHarness
{
    partial class RgrTest_Tabbed
    {
        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.grpCurrentDevice = new System.Windows.Forms.GroupBox();
            this.btnClear = new System.Windows.Forms.Button();
            this.lstOptions = new System.Windows.Forms.ListBox();
            this.lblCurrMN = new System.Windows.Forms.Label();
            this.udAddress = new System.Windows.Forms.NumericUpDown();
            this.udIndex = new System.Windows.Forms.NumericUpDown();
            this.txtSerNo = new System.Windows.Forms.TextBox();
            this.chkAutoFill = new System.Windows.Forms.CheckBox();
            this.lstLB_SensorList = new System.Windows.Forms.ListBox();
            this.btnLB_SensorList = new System.Windows.Forms.Button();
            this.lblLB_SensorCount = new System.Windows.Forms.Label();
            this.btnLB_SensorCount = new System.Windows.Forms.Button();
            this.btnCloseAll = new System.Windows.Forms.Button();
            this.tabMain = new System.Windows.Forms.TabControl();
            this.tabIndexAddress = new System.Windows.Forms.TabPage();
            this.lblLB_DriverVersion = new System.Windows.Forms.Label();
            this.btnLB_DriverVersion = new System.Windows.Forms.Button();
            this.lblLB_GetSerNo_Addr = new System.Windows.Forms.Label();
            this.btnLB_GetSerNo_Addr = new System.Windows.Forms.Button();
            this.lblLB_GetSerNo_Idx = new System.Windows.Forms.Label();
            this.btnLB_GetSerNo_Idx = new System.Windows.Forms.Button();
            this.lblLB_IsSensorConnected_Addr = new System.Windows.Forms.Label();
            this.udLB_IsSensorConnected_Addr = new System.Windows.Forms.NumericUpDown();
            this.btnLB_IsSensorConnected_Addr = new System.Windows.Forms.Button();
            this.txtLB_IsSensorConnected_SN = new System.Windows.Forms.TextBox();
            this.lblLB_IsSensorConnected_SN = new System.Windows.Forms.Label();
            this.btnLB_IsSensorConnected_SN = new System.Windows.Forms.Button();
            this.lblLB_GetModelNumber_Addr = new System.Windows.Forms.Label();
            this.btnLB_GetModelNumber_Addr = new System.Windows.Forms.Button();
            this.lblLB_GetModelNumber_Idx = new System.Windows.Forms.Label();
            this.btnLB_GetModelNumber_Idx = new System.Windows.Forms.Button();
            this.lblLB_GetModelNumber_SN = new System.Windows.Forms.Label();
            this.btnLB_GetModelNumber_SN = new System.Windows.Forms.Button();
            this.lblLB_SetCalDueDate = new System.Windows.Forms.Label();
            this.lblLB_GetCalDueDate = new System.Windows.Forms.Label();
            this.btnLB_GetCalDueDate = new System.Windows.Forms.Button();
            this.dtLB_SetCalDueDate = new System.Windows.Forms.DateTimePicker();
            this.btnLB_SetCalDueDate = new System.Windows.Forms.Button();
            this.lblLB_BlinkLED_SN = new System.Windows.Forms.Label();
            this.lblLB_BlinkLED_Addr = new System.Windows.Forms.Label();
            this.lblLB_BlinkLED_Idx = new System.Windows.Forms.Label();
            this.lblLB_ChangeAddress = new System.Windows.Forms.Label();
            this.lblLB_SetAddress_SN = new System.Windows.Forms.Label();
            this.udLB_SetAddress_SN_Addr = new System.Windows.Forms.NumericUpDown();
            this.btnLB_SetAddress_SN = new System.Windows.Forms.Button();
            this.lblLB_SetAddress_Idx = new System.Windows.Forms.Label();
            this.lblVersion = new System.Windows.Forms.Label();
            this.btnLB_GetFirmwareVersion = new System.Windows.Forms.Button();
            this.lblLB_GetIndex_SN = new System.Windows.Forms.Label();
            this.btnLB_GetIndex_SN = new System.Windows.Forms.Button();
            this.lblLB_GetIndex_Addr = new System.Windows.Forms.Label();
            this.btnLB_GetIndex_Addr = new System.Windows.Forms.Button();
            this.btnLB_BlinkLED_SN = new System.Windows.Forms.Button();
            this.btnLB_BlinkLED_Addr = new System.Windows.Forms.Button();
            this.btnLB_BlinkLED_Idx = new System.Windows.Forms.Button();
            this.lblLB_WillAddressConflict = new System.Windows.Forms.Label();
            this.udLB_WillAddressConflict = new System.Windows.Forms.NumericUpDown();
            this.btnLB_WillAddressConflict = new System.Windows.Forms.Button();
            this.lblLB_AddressConflictExists = new System.Windows.Forms.Label();
            this.btnLB_AddressConflictExists = new System.Windows.Forms.Button();
            this.udLB_ChangeAddress_NewAddress = new System.Windows.Forms.NumericUpDown();
            this.btnLB_ChangeAddress = new System.Windows.Forms.Button();
            this.udLB_SetAddress_Idx_Address = new System.Windows.Forms.NumericUpDown();
            this.btnLB_SetAddress_Idx = new System.Windows.Forms.Button();
            this.lblLB_GetAddress_Idx = new System.Windows.Forms.Label();
            this.btnLB_GetAddress_Idx = new System.Windows.Forms.Button();
            this.lblLB_GetAddress_SN = new System.Windows.Forms.Label();
            this.btnLB_GetAddress_SN = new System.Windows.Forms.Button();
            this.tabInitCW = new System.Windows.Forms.TabPage();
            this.lblLB_GetAverages = new System.Windows.Forms.Label();
            this.lblLB_SetFrequency = new System.Windows.Forms.Label();
            this.ckPulsePF = new System.Windows.Forms.CheckBox();
            this.ckCWPF = new System.Windows.Forms.CheckBox();
            this.cboLB_SetMeasurementPowerUnits = new System.Windows.Forms.ComboBox();
            this.lblLB_GetMeasurementPowerUnits = new System.Windows.Forms.Label();
            this.btnLB_GetMeasurementPowerUnits = new System.Windows.Forms.Button();
            this.lblLB_SetMeasurementPowerUnits = new System.Windows.Forms.Label();
            this.btnLB_SetMeasurementPowerUnits = new System.Windows.Forms.Button();
            this.txtLB_GetAverages = new System.Windows.Forms.TextBox();
            this.txtLB_SetAverages = new System.Windows.Forms.TextBox();
            this.btnLB_GetAverages = new System.Windows.Forms.Button();
            this.lblLB_SetAverages = new System.Windows.Forms.Label();
            this.btnLB_SetAverages = new System.Windows.Forms.Button();
            this.txtLB_GetFrequency = new System.Windows.Forms.TextBox();
            this.txtLB_SetFrequency = new System.Windows.Forms.TextBox();
            this.lblLB_GetFrequency = new System.Windows.Forms.Label();
            this.btnLB_GetFrequency = new System.Windows.Forms.Button();
            this.btnLB_SetFrequency = new System.Windows.Forms.Button();
            this.cbLB_MeasurePulse = new System.Windows.Forms.CheckBox();
            this.lblLB_MeasurePulse = new System.Windows.Forms.Label();
            this.btnLB_MeasurePulse = new System.Windows.Forms.Button();
            this.cbLB_MeasureCW = new System.Windows.Forms.CheckBox();
            this.lblLB_MeasureCW = new System.Windows.Forms.Label();
            this.btnLB_MeasureCW = new System.Windows.Forms.Button();
            this.lblLB_InitializeSensor_SN = new System.Windows.Forms.Label();
            this.lblLB_InitializeSensor_Addr = new System.Windows.Forms.Label();
            this.lblLB_InitializeSensor_Idx = new System.Windows.Forms.Label();
            this.btnLB_InitializeSensor_SN = new System.Windows.Forms.Button();
            this.btnLB_InitializeSensor_Addr = new System.Windows.Forms.Button();
            this.btnLB_InitializeSensor_Idx = new System.Windows.Forms.Button();
            this.tabMeasSettings_1 = new System.Windows.Forms.TabPage();
            this.lblLB_SetResponse = new System.Windows.Forms.Label();
            this.lblLB_SetPulseReference = new System.Windows.Forms.Label();
            this.cboLB_SetResponseEnabled = new System.Windows.Forms.ComboBox();
            this.lblLB_SetResponseEnabled = new System.Windows.Forms.Label();
            this.lblLB_GetResponseEnabled = new System.Windows.Forms.Label();
            this.btnLB_GetResponseEnabled = new System.Windows.Forms.Button();
            this.btnLB_SetResponseEnabled = new System.Windows.Forms.Button();
            this.btnLB_SetResponse = new System.Windows.Forms.Button();
            this.btnLB_SetPulseReference = new System.Windows.Forms.Button();
            this.btnLB_GetCWReference = new System.Windows.Forms.Button();
            this.lblLB_GetCWReference = new System.Windows.Forms.Label();
            this.btnLB_SetCWReference = new System.Windows.Forms.Button();
            this.lblLB_SetCWReference = new System.Windows.Forms.Label();
            this.udLB_SetCWReference = new System.Windows.Forms.NumericUpDown();
            this.btnLB_GetOffset = new System.Windows.Forms.Button();
            this.lblLB_GetOffset = new System.Windows.Forms.Label();
            this.btnLB_SetOffset = new System.Windows.Forms.Button();
            this.lblLB_SetOffset = new System.Windows.Forms.Label();
            this.udLB_SetOffset = new System.Windows.Forms.NumericUpDown();
            this.cboLB_SetOffsetEnabled = new System.Windows.Forms.ComboBox();
            this.lblLB_SetOffsetEnabled = new System.Windows.Forms.Label();
            this.lblLB_GetOffsetEnabled = new System.Windows.Forms.Label();
            this.btnLB_GetOffsetEnabled = new System.Windows.Forms.Button();
            this.btnLB_SetOffsetEnabled = new System.Windows.Forms.Button();
            this.btnGetDutyCyclePerCent = new System.Windows.Forms.Button();
            this.lblGetDutyCyclePerCent = new System.Windows.Forms.Label();
            this.cboSetDutyCycleEnabled = new System.Windows.Forms.ComboBox();
            this.lblSetDutyCycleEnabled = new System.Windows.Forms.Label();
            this.lblGetDutyCycleEnabled = new System.Windows.Forms.Label();
            this.btnGetDutyCycleEnabled = new System.Windows.Forms.Button();
            this.btnSetDutyCycleEnabled = new System.Windows.Forms.Button();
            this.btnSetDutyCyclePerCent = new System.Windows.Forms.Button();
            this.lblSetDutyCyclePerCent = new System.Windows.Forms.Label();
            this.udSetDutyCyclePerCent = new System.Windows.Forms.NumericUpDown();
            this.btnLB_GetPulseCriteria = new System.Windows.Forms.Button();
            this.lblLB_GetPulseCriteria = new System.Windows.Forms.Label();
            this.btnLB_SetPulseCriteria = new System.Windows.Forms.Button();
            this.lblLB_SetPulseCriteria = new System.Windows.Forms.Label();
            this.udLB_SetPulseCriteria = new System.Windows.Forms.NumericUpDown();
            this.cboSetAutoPulseEnabled = new System.Windows.Forms.ComboBox();
            this.lblSetAutoPulseEnabled = new System.Windows.Forms.Label();
            this.lblGetAutoPulseEnabled = new System.Windows.Forms.Label();
            this.btnGetAutoPulseEnabled = new System.Windows.Forms.Button();
            this.btnSetAutoPulseEnabled = new System.Windows.Forms.Button();
            this.cboLB_SetAntiAliasing = new System.Windows.Forms.ComboBox();
            this.lblLB_SetAntiAliasing = new System.Windows.Forms.Label();
            this.lblLB_GetAntiAliasing = new System.Windows.Forms.Label();
            this.btnLB_GetAntiAliasing = new System.Windows.Forms.Button();
            this.btnLB_SetAntiAliasing = new System.Windows.Forms.Button();
            this.tabLimits = new System.Windows.Forms.TabPage();
            this.lblGetDoubleSidedLimit_Rslt = new System.Windows.Forms.Label();
            this.cboLB_SetDoubleSidedLimit_Rule = new System.Windows.Forms.ComboBox();
            this.cboSetSingleSidedLimit_Rule = new System.Windows.Forms.ComboBox();
            this.lblLB_GetLimitEnabled_State = new System.Windows.Forms.Label();
            this.cboLB_SetLimitEnabled_State = new System.Windows.Forms.ComboBox();
            this.lblLB_GetLimitEnabled_Rslt = new System.Windows.Forms.Label();
            this.lblLB_SetLimitEnabled_Rslt = new System.Windows.Forms.Label();
            this.btnLB_GetLimitEnabled = new System.Windows.Forms.Button();
            this.btnLB_SetLimitEnabled = new System.Windows.Forms.Button();
            this.lblLB_SetDoubleSidedLimit = new System.Windows.Forms.Label();
            this.lblGetDoubleSidedLimit = new System.Windows.Forms.Label();
            this.btnSetDoubleSidedLimit = new System.Windows.Forms.Button();
            this.btnGetDoubleSidedLimit = new System.Windows.Forms.Button();
            this.btnSetSingleSidedLimit = new System.Windows.Forms.Button();
            this.lblSetSingleSidedLimit = new System.Windows.Forms.Label();
            this.udSetSingleSidedLimit = new System.Windows.Forms.NumericUpDown();
            this.udLB_SetDoubleSidedLimit_Lower = new System.Windows.Forms.NumericUpDown();
            this.udLB_SetDoubleSidedLimit_Upper = new System.Windows.Forms.NumericUpDown();
            this.btnLB_GetSingleSidedLimit = new System.Windows.Forms.Button();
            this.lblGetSingleSidedLimit = new System.Windows.Forms.Label();
            this.tabTriggering = new System.Windows.Forms.TabPage();
            this.btnGetTTLTriggerInTimeOut = new System.Windows.Forms.Button();
            this.lblGetTTLTriggerInTimeOut = new System.Windows.Forms.Label();
            this.btnSetTTLTriggerInTimeOut = new System.Windows.Forms.Button();
            this.lblSetTTLTriggerInTimeOut = new System.Windows.Forms.Label();
            this.udSetTTLTriggerInTimeOut = new System.Windows.Forms.NumericUpDown();
            this.cboSetTTLTriggerOutInverted = new System.Windows.Forms.ComboBox();
            this.lblSetTTLTriggerOutInverted = new System.Windows.Forms.Label();
            this.lblGetTTLTriggerOutInverted = new System.Windows.Forms.Label();
            this.btnGetTTLTriggerOutInverted = new System.Windows.Forms.Button();
            this.btnSetTTLTriggerOutInverted = new System.Windows.Forms.Button();
            this.cboSetTTLTriggerOutEnabled = new System.Windows.Forms.ComboBox();
            this.lblSetTTLTriggerOutEnabled = new System.Windows.Forms.Label();
            this.lblGetTTLTriggerOutEnabled = new System.Windows.Forms.Label();
            this.btnGetTTLTriggerOutEnabled = new System.Windows.Forms.Button();
            this.btnSetTTLTriggerOutEnabled = new System.Windows.Forms.Button();
            this.cboSetTTLTriggerInInverted = new System.Windows.Forms.ComboBox();
            this.lblSetTTLTriggerInInverted = new System.Windows.Forms.Label();
            this.lblGetTTLTriggerInInverted = new System.Windows.Forms.Label();
            this.btnGetTTLTriggerInInverted = new System.Windows.Forms.Button();
            this.btnSetTTLTriggerInInverted = new System.Windows.Forms.Button();
            this.cboSetTTLTriggerInEnabled = new System.Windows.Forms.ComboBox();
            this.lblSetTTLTriggerInEnabled = new System.Windows.Forms.Label();
            this.lblGetTTLTriggerInEnabled = new System.Windows.Forms.Label();
            this.btnGetTTLTriggerInEnabled = new System.Windows.Forms.Button();
            this.btnSetTTLTriggerInEnabled = new System.Windows.Forms.Button();
            this.tabRecorderOut = new System.Windows.Forms.TabPage();
            this.cboSetRecorderOutEnabled = new System.Windows.Forms.ComboBox();
            this.lblSetRecorderOutEnabled = new System.Windows.Forms.Label();
            this.lblGetRecorderOutEnabled = new System.Windows.Forms.Label();
            this.btnGetRecorderOutEnabled = new System.Windows.Forms.Button();
            this.btnSetRecorderOutEnabled = new System.Windows.Forms.Button();
            this.udSetRecorderOutSetup_One = new System.Windows.Forms.NumericUpDown();
            this.btnGetRecorderOutSetup = new System.Windows.Forms.Button();
            this.lblGetRecorderOutSetup = new System.Windows.Forms.Label();
            this.btnSetRecorderOutSetup = new System.Windows.Forms.Button();
            this.lblSetRecorderOutSetup = new System.Windows.Forms.Label();
            this.udSetRecorderOutSetup_Zero = new System.Windows.Forms.NumericUpDown();
            this.tabPPSetup = new System.Windows.Forms.TabPage();
            this.tabGetTrace = new System.Windows.Forms.TabPage();
            this.tabPPMarkers = new System.Windows.Forms.TabPage();
            this.tabPPGates = new System.Windows.Forms.TabPage();
            this.tabOptions = new System.Windows.Forms.TabPage();
            this.tabDiag = new System.Windows.Forms.TabPage();
            this.tmrLB_MeasureCW = new System.Windows.Forms.Timer(this.components);
            this.tmrLB_MeasurePulse = new System.Windows.Forms.Timer(this.components);
            this.btnPP_SetTraceAvgs = new System.Windows.Forms.Button();
            this.udPP_SetTraceAvgs_Avgs = new System.Windows.Forms.NumericUpDown();
            this.lblPP_SetTraceAvgs = new System.Windows.Forms.Label();
            this.btnPP_GetTraceAvgs = new System.Windows.Forms.Button();
            this.lblPP_GetTraceAvgs = new System.Windows.Forms.Label();
            this.btnPP_SetAvgMode = new System.Windows.Forms.Button();
            this.cboPP_SetAvgMode = new System.Windows.Forms.ComboBox();
            this.lblPP_SetAvgMode = new System.Windows.Forms.Label();
            this.btnPP_GetAvgMode = new System.Windows.Forms.Button();
            this.lblPP_GetAvgMode = new System.Windows.Forms.Label();
            this.btnPP_SetTriggerLevel = new System.Windows.Forms.Button();
            this.udPP_SetTriggerLevel_Level = new System.Windows.Forms.NumericUpDown();
            this.lblPP_SetTriggerLevel = new System.Windows.Forms.Label();
            this.btnPP_GetTriggerLevel = new System.Windows.Forms.Button();
            this.lblPP_GetTriggerLevel = new System.Windows.Forms.Label();
            this.btnPP_SetTriggerSoure = new System.Windows.Forms.Button();
            this.cboPP_SetTriggerSoure = new System.Windows.Forms.ComboBox();
            this.lblPP_SetTriggerSoure = new System.Windows.Forms.Label();
            this.bntPP_GetTriggerSoure = new System.Windows.Forms.Button();
            this.lblPP_GetTriggerSoure = new System.Windows.Forms.Label();
            this.btnPP_SetFilter = new System.Windows.Forms.Button();
            this.cboPP_SetFilter = new System.Windows.Forms.ComboBox();
            this.lblPP_SetFilter = new System.Windows.Forms.Label();
            this.btnPP_GetFilter = new System.Windows.Forms.Button();
            this.lblPP_GetFilter = new System.Windows.Forms.Label();
            this.btnPP_SetPoles = new System.Windows.Forms.Button();
            this.cboPP_SetPoles = new System.Windows.Forms.ComboBox();
            this.lblPP_SetPoles = new System.Windows.Forms.Label();
            this.btnPP_GetPoles = new System.Windows.Forms.Button();
            this.lblPP_GetPoles = new System.Windows.Forms.Label();
            this.btnPP_SetSweepDelay = new System.Windows.Forms.Button();
            this.udPP_SetSweepDelay_Delay = new System.Windows.Forms.NumericUpDown();
            this.lblPP_SetSweepDelay = new System.Windows.Forms.Label();
            this.btnPP_GetSweepDelay = new System.Windows.Forms.Button();
            this.lblPP_GetSweepDelay = new System.Windows.Forms.Label();
            this.btnSetSweepDelayMode = new System.Windows.Forms.Button();
            this.cboSetSweepDelayMode = new System.Windows.Forms.ComboBox();
            this.lblSetSweepDelayMode = new System.Windows.Forms.Label();
            this.btnGetSweepDelayMode = new System.Windows.Forms.Button();
            this.lblGetSweepDelayMode = new System.Windows.Forms.Label();
            this.btnPP_SetSweepTime = new System.Windows.Forms.Button();
            this.cboSetSweepTime = new System.Windows.Forms.ComboBox();
            this.lblSetSweepTime = new System.Windows.Forms.Label();
            this.btnGetSweepTime = new System.Windows.Forms.Button();
            this.lblGetSweepTime = new System.Windows.Forms.Label();
            this.btnPP_SetTriggerOut = new System.Windows.Forms.Button();
            this.cboPP_SetTriggerOut = new System.Windows.Forms.ComboBox();
            this.lblPP_SetTriggerOut = new System.Windows.Forms.Label();
            this.btnPP_GetTriggerOut = new System.Windows.Forms.Button();
            this.lblPP_GetTriggerOut = new System.Windows.Forms.Label();
            this.btnPP_SetTimeOut = new System.Windows.Forms.Button();
            this.udPP_SetTimeOut = new System.Windows.Forms.NumericUpDown();
            this.lblPP_SetTimeOut = new System.Windows.Forms.Label();
            this.btnPP_GetTimeOut = new System.Windows.Forms.Button();
            this.lblPP_GetTimeOut = new System.Windows.Forms.Label();
            this.btnPP_SetTimeOutMode = new System.Windows.Forms.Button();
            this.cboPP_SetTimeOutMode = new System.Windows.Forms.ComboBox();
            this.lblPP_SetTimeOutMode = new System.Windows.Forms.Label();
            this.btnPP_GetTimeOutMode = new System.Windows.Forms.Button();
            this.lblPP_GetTimeOutMode = new System.Windows.Forms.Label();
            this.btnPPInitializeSensor_Addr = new System.Windows.Forms.Button();
            this.lblPPInitializeSensor_Addr = new System.Windows.Forms.Label();
            this.btnPP_GetTraceLength = new System.Windows.Forms.Button();
            this.lblPP_GetTraceLength = new System.Windows.Forms.Label();
            this.button50 = new System.Windows.Forms.Button();
            this.chkAddCode = new System.Windows.Forms.CheckBox();
            this.btnPP_GetTrace = new System.Windows.Forms.Button();
            this.lblPP_GetTrace = new System.Windows.Forms.Label();
            this.btnPP_GetTraceLength_Tr = new System.Windows.Forms.Button();
            this.lblPP_GetTraceLength_Tr = new System.Windows.Forms.Label();
            this.btnPP_GetTraceAvgPower = new System.Windows.Forms.Button();
            this.lblPP_GetTraceAvgPower = new System.Windows.Forms.Label();
            this.btnPP_GetTracePulsePower = new System.Windows.Forms.Button();
            this.lblPP_GetTracePulsePower = new System.Windows.Forms.Label();
            this.btnPP_GetTracePkPwr = new System.Windows.Forms.Button();
            this.lblPP_GetTracePkPwr = new System.Windows.Forms.Label();
            this.btnPP_GetTraceCrestFactor = new System.Windows.Forms.Button();
            this.lblPP_GetTraceCrestFactor = new System.Windows.Forms.Label();
            this.btnCopy = new System.Windows.Forms.Button();
            this.lstPP_GetTrace = new System.Windows.Forms.ListBox();
            this.pbTrace = new System.Windows.Forms.PictureBox();
            this.btnDraw = new System.Windows.Forms.Button();
            this.chkAutoDraw = new System.Windows.Forms.CheckBox();
            this.checkBox1 = new System.Windows.Forms.CheckBox();
            this.btnPP_CurrTrace2AnalysisTrace = new System.Windows.Forms.Button();
            this.lblPP_CurrTrace2AnalysisTrace = new System.Windows.Forms.Label();
            this.btnPP_CurrTrace2AnalysisTrace_Mrks = new System.Windows.Forms.Button();
            this.lblPP_CurrTrace2AnalysisTrace_Mrks = new System.Windows.Forms.Label();
            this.udPP_GetPeaks_Idx_PkCrit_Mkrs = new System.Windows.Forms.NumericUpDown();
            this.udPP_GetPeaks_Idx_MeasThresh_Mkrs = new System.Windows.Forms.NumericUpDown();
            this.btnPP_GetAnalysisTraceLength = new System.Windows.Forms.Button();
            this.lblPP_GetAnalysisTraceLength = new System.Windows.Forms.Label();
            this.btnPP_GetPeaks_Idx = new System.Windows.Forms.Button();
            this.btnPP_GetPeaksFromTr_Val = new System.Windows.Forms.Button();
            this.lblPP_GetPeaks_Idx_Count = new System.Windows.Forms.Label();
            this.lblPP_GetPeaks_Val_Count = new System.Windows.Forms.Label();
            this.lstPP_GetPeaks_Idx = new System.Windows.Forms.ListBox();
            this.lstPP_GetPeaks_Val = new System.Windows.Forms.ListBox();
            this.udMkrIdx = new System.Windows.Forms.NumericUpDown();
            this.btnPP_SetMarkerMode = new System.Windows.Forms.Button();
            this.cboPP_SetMarkerMode = new System.Windows.Forms.ComboBox();
            this.lblPP_SetMarkerMode = new System.Windows.Forms.Label();
            this.btnPP_GetMarkerMode = new System.Windows.Forms.Button();
            this.lblPP_GetMarkerMode = new System.Windows.Forms.Label();
            this.btnPP_MarkerToPk = new System.Windows.Forms.Button();
            this.lblPP_MarkerToPk = new System.Windows.Forms.Label();
            this.btnPP_MarkerToLowestPk = new System.Windows.Forms.Button();
            this.lblPP_MarkerToLowestPk = new System.Windows.Forms.Label();
            this.btnPP_MarkerPkHigher = new System.Windows.Forms.Button();
            this.lblPP_MarkerPkHigher = new System.Windows.Forms.Label();
            this.btnPP_MarkerPkLower = new System.Windows.Forms.Button();
            this.lblPP_MarkerPkLower = new System.Windows.Forms.Label();
            this.btnPP_MarkerToFirstPk = new System.Windows.Forms.Button();
            this.lblPP_MarkerToFirstPk = new System.Windows.Forms.Label();
            this.btnPP_MarkerToLastPk = new System.Windows.Forms.Button();
            this.lblPP_MarkerToLastPk = new System.Windows.Forms.Label();
            this.btnPP_MarkerPrevPk = new System.Windows.Forms.Button();
            this.lblPP_MarkerPrevPk = new System.Windows.Forms.Label();
            this.btnPP_MarkerNextPk = new System.Windows.Forms.Button();
            this.lblPP_MarkerNextPk = new System.Windows.Forms.Label();
            this.btnPP_MarkerPosIsValid = new System.Windows.Forms.Button();
            this.lblPP_MarkerPosIsValid = new System.Windows.Forms.Label();
            this.btnGetMarkerAmp = new System.Windows.Forms.Button();
            this.lblGetMarkerAmp = new System.Windows.Forms.Label();
            this.btnGetMarkerDeltaAmp = new System.Windows.Forms.Button();
            this.lblGetMarkerDeltaAmp = new System.Windows.Forms.Label();
            this.btnSetGetMarkerPosition = new System.Windows.Forms.Button();
            this.udSetGetMarkerPosition = new System.Windows.Forms.NumericUpDown();
            this.lblSetGetMarkerPosition = new System.Windows.Forms.Label();
            this.btnSetGetMarkerTime = new System.Windows.Forms.Button();
            this.udSetGetMarkerTime = new System.Windows.Forms.NumericUpDown();
            this.lblSetGetMarkerTime = new System.Windows.Forms.Label();
            this.btnSetGetDeltaMarkerTime = new System.Windows.Forms.Button();
            this.udSetGetDeltaMarkerTime = new System.Windows.Forms.NumericUpDown();
            this.lblSetGetDeltaMarkerTime = new System.Windows.Forms.Label();
            this.btnGetMarkerPosition = new System.Windows.Forms.Button();
            this.lblGetMarkerPosition = new System.Windows.Forms.Label();
            this.button2 = new System.Windows.Forms.Button();
            this.lblGetMarkerTime = new System.Windows.Forms.Label();
            this.btnGetDeltaMarkerTime = new System.Windows.Forms.Button();
            this.lblGetDeltaMarkerTime = new System.Windows.Forms.Label();
            this.btnPP_GetPulseEdgesPosition = new System.Windows.Forms.Button();
            this.udPulseEdgesPos = new System.Windows.Forms.NumericUpDown();
            this.lblPulseEdgesPos = new System.Windows.Forms.Label();
            this.btnPP_GetPulseEdgesTime = new System.Windows.Forms.Button();
            this.udPulseEdgesTime = new System.Windows.Forms.NumericUpDown();
            this.lblPulseEdgesTime = new System.Windows.Forms.Label();
            this.btnPP_GetGateOverShoot = new System.Windows.Forms.Button();
            this.lblPP_GetGateOverShoot = new System.Windows.Forms.Label();
            this.btnPP_GetGatePulsePower = new System.Windows.Forms.Button();
            this.lblPP_GetGatePulsePower = new System.Windows.Forms.Label();
            this.txtPassWord = new System.Windows.Forms.MaskedTextBox();
            this.btnLB_SetModelNumber = new System.Windows.Forms.Button();
            this.cboLB_SetModelNumber = new System.Windows.Forms.ComboBox();
            this.lblLB_SetModelNumber = new System.Windows.Forms.Label();
            this.btnLB_SetSerialNumber = new System.Windows.Forms.Button();
            this.txtLB_SetSerialNumber = new System.Windows.Forms.TextBox();
            this.lblLB_SetSerialNumber = new System.Windows.Forms.Label();
            this.btnLB_DiagCW = new System.Windows.Forms.Button();
            this.udAverages = new System.Windows.Forms.NumericUpDown();
            this.chkContinuousDiag = new System.Windows.Forms.CheckBox();
            this.chkLogToList = new System.Windows.Forms.CheckBox();
            this.btnClrDiagList = new System.Windows.Forms.Button();
            this.lstDiagRslt = new System.Windows.Forms.ListBox();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.chkLog2File = new System.Windows.Forms.CheckBox();
            this.txtPath = new System.Windows.Forms.TextBox();
            this.btnBrowse = new System.Windows.Forms.Button();
            this.txtFileName = new System.Windows.Forms.TextBox();
            this.btnNewDefault = new System.Windows.Forms.Button();
            this.rbCreateOverwrite = new System.Windows.Forms.RadioButton();
            this.rbAppend = new System.Windows.Forms.RadioButton();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.cmdDiagSweep = new System.Windows.Forms.Button();
            this.rbDiagSgl = new System.Windows.Forms.RadioButton();
            this.rbDiagCont = new System.Windows.Forms.RadioButton();
            this.udDiagSweepInterval = new System.Windows.Forms.NumericUpDown();
            this.lblDiagSweepPass = new System.Windows.Forms.Label();
            this.lblDiagSweepFail = new System.Windows.Forms.Label();
            this.button1 = new System.Windows.Forms.Button();
            this.button48 = new System.Windows.Forms.Button();
            this.button47 = new System.Windows.Forms.Button();
            this.listBox1 = new System.Windows.Forms.ListBox();
            this.button49 = new System.Windows.Forms.Button();
            this.udBurstDelay = new System.Windows.Forms.NumericUpDown();
            this.udBurstTime = new System.Windows.Forms.NumericUpDown();
            this.chkBurstTrigExt = new System.Windows.Forms.CheckBox();
            this.lblBurstPeak = new System.Windows.Forms.Label();
            this.lblBurstAvg = new System.Windows.Forms.Label();
            this.lblBurstMin = new System.Windows.Forms.Label();
            this.tt = new System.Windows.Forms.ToolTip(this.components);
            this.tmrContSweep = new System.Windows.Forms.Timer(this.components);
            this.tmrContSweep2 = new System.Windows.Forms.Timer(this.components);
            this.tmrDiagCW = new System.Windows.Forms.Timer(this.components);
            this.brwsPath = new System.Windows.Forms.FolderBrowserDialog();
            this.groupBox1.SuspendLayout();
            this.groupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_SetTraceAvgs_Avgs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_SetTriggerLevel_Level)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_SetSweepDelay_Delay)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_SetTimeOut)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbTrace)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_GetPeaks_Idx_PkCrit_Mkrs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_GetPeaks_Idx_MeasThresh_Mkrs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udMkrIdx)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udSetGetMarkerPosition)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udSetGetMarkerTime)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udSetGetDeltaMarkerTime)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPulseEdgesPos)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPulseEdgesTime)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udAverages)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udDiagSweepInterval)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udBurstDelay)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udBurstTime)).BeginInit();
            this.grpCurrentDevice.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.udAddress)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udIndex)).BeginInit();
            this.tabMain.SuspendLayout();
            this.tabIndexAddress.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_IsSensorConnected_Addr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetAddress_SN_Addr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_WillAddressConflict)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_ChangeAddress_NewAddress)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetAddress_Idx_Address)).BeginInit();
            this.tabInitCW.SuspendLayout();
            this.tabMeasSettings_1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetCWReference)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetOffset)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udSetDutyCyclePerCent)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetPulseCriteria)).BeginInit();
            this.tabLimits.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.udSetSingleSidedLimit)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetDoubleSidedLimit_Lower)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetDoubleSidedLimit_Upper)).BeginInit();
            this.tabTriggering.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.udSetTTLTriggerInTimeOut)).BeginInit();
            this.tabRecorderOut.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.udSetRecorderOutSetup_One)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udSetRecorderOutSetup_Zero)).BeginInit();
            this.SuspendLayout();
            // 
            // grpCurrentDevice
            // 
            this.grpCurrentDevice.Controls.Add(this.btnClear);
            this.grpCurrentDevice.Controls.Add(this.lstOptions);
            this.grpCurrentDevice.Controls.Add(this.lblCurrMN);
            this.grpCurrentDevice.Controls.Add(this.udAddress);
            this.grpCurrentDevice.Controls.Add(this.udIndex);
            this.grpCurrentDevice.Controls.Add(this.txtSerNo);
            this.grpCurrentDevice.Location = new System.Drawing.Point(361, 12);
            this.grpCurrentDevice.Name = "grpCurrentDevice";
            this.grpCurrentDevice.Size = new System.Drawing.Size(444, 159);
            this.grpCurrentDevice.TabIndex = 104;
            this.grpCurrentDevice.TabStop = false;
            this.grpCurrentDevice.Text = "Current Device";
            // 
            // btnClear
            // 
            this.btnClear.Location = new System.Drawing.Point(86, 128);
            this.btnClear.Name = "btnClear";
            this.btnClear.Size = new System.Drawing.Size(75, 21);
            this.btnClear.TabIndex = 104;
            this.btnClear.Text = "Clear";
            this.btnClear.UseVisualStyleBackColor = true;
            this.btnClear.Click += new System.EventHandler(this.btnClear_Click);
            // 
            // lstOptions
            // 
            this.lstOptions.Font = new System.Drawing.Font("Courier New", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lstOptions.FormattingEnabled = true;
            this.lstOptions.ItemHeight = 14;
            this.lstOptions.Location = new System.Drawing.Point(175, 24);
            this.lstOptions.Name = "lstOptions";
            this.lstOptions.Size = new System.Drawing.Size(253, 102);
            this.lstOptions.TabIndex = 102;
            // 
            // lblCurrMN
            // 
            this.lblCurrMN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblCurrMN.Location = new System.Drawing.Point(86, 24);
            this.lblCurrMN.Name = "lblCurrMN";
            this.lblCurrMN.Size = new System.Drawing.Size(80, 21);
            this.lblCurrMN.TabIndex = 101;
            this.lblCurrMN.Text = "-";
            this.lblCurrMN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udAddress
            // 
            this.udAddress.Location = new System.Drawing.Point(86, 102);
            this.udAddress.Maximum = new decimal(new int[] {
            256,
            0,
            0,
            0});
            this.udAddress.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            -2147483648});
            this.udAddress.Name = "udAddress";
            this.udAddress.Size = new System.Drawing.Size(80, 20);
            this.udAddress.TabIndex = 99;
            this.udAddress.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.udAddress.ValueChanged += new System.EventHandler(this.udAddress_ValueChanged);
            // 
            // udIndex
            // 
            this.udIndex.Location = new System.Drawing.Point(86, 76);
            this.udIndex.Maximum = new decimal(new int[] {
            256,
            0,
            0,
            0});
            this.udIndex.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            -2147483648});
            this.udIndex.Name = "udIndex";
            this.udIndex.Size = new System.Drawing.Size(80, 20);
            this.udIndex.TabIndex = 97;
            this.udIndex.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.udIndex.ValueChanged += new System.EventHandler(this.udIndex_ValueChanged);
            // 
            // txtSerNo
            // 
            this.txtSerNo.Location = new System.Drawing.Point(86, 51);
            this.txtSerNo.Name = "txtSerNo";
            this.txtSerNo.Size = new System.Drawing.Size(80, 20);
            this.txtSerNo.TabIndex = 95;
            this.txtSerNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtSerNo.TextChanged += new System.EventHandler(this.txtSerNo_TextChanged);
            // 
            // chkAutoFill
            // 
            this.chkAutoFill.AutoSize = true;
            this.chkAutoFill.Checked = true;
            this.chkAutoFill.CheckState = System.Windows.Forms.CheckState.Checked;
            this.chkAutoFill.Location = new System.Drawing.Point(16, 106);
            this.chkAutoFill.Name = "chkAutoFill";
            this.chkAutoFill.Size = new System.Drawing.Size(106, 17);
            this.chkAutoFill.TabIndex = 103;
            this.chkAutoFill.Text = "Auto fill on select";
            this.chkAutoFill.UseVisualStyleBackColor = true;
            // 
            // lstLB_SensorList
            // 
            this.lstLB_SensorList.Font = new System.Drawing.Font("Courier New", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lstLB_SensorList.FormattingEnabled = true;
            this.lstLB_SensorList.IntegralHeight = false;
            this.lstLB_SensorList.ItemHeight = 14;
            this.lstLB_SensorList.Location = new System.Drawing.Point(159, 76);
            this.lstLB_SensorList.Name = "lstLB_SensorList";
            this.lstLB_SensorList.Size = new System.Drawing.Size(190, 95);
            this.lstLB_SensorList.TabIndex = 101;
            this.lstLB_SensorList.SelectedIndexChanged += new System.EventHandler(this.lstLB_SensorList_SelectedIndexChanged);
            // 
            // btnLB_SensorList
            // 
            this.btnLB_SensorList.Location = new System.Drawing.Point(12, 77);
            this.btnLB_SensorList.Name = "btnLB_SensorList";
            this.btnLB_SensorList.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SensorList.TabIndex = 100;
            this.btnLB_SensorList.Text = "LB_SensorList( )";
            this.btnLB_SensorList.UseVisualStyleBackColor = true;
            this.btnLB_SensorList.Click += new System.EventHandler(this.btnLB_SensorList_Click);
            // 
            // lblLB_SensorCount
            // 
            this.lblLB_SensorCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SensorCount.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLB_SensorCount.Location = new System.Drawing.Point(159, 22);
            this.lblLB_SensorCount.Name = "lblLB_SensorCount";
            this.lblLB_SensorCount.Size = new System.Drawing.Size(72, 23);
            this.lblLB_SensorCount.TabIndex = 99;
            this.lblLB_SensorCount.Text = "-";
            this.lblLB_SensorCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // btnLB_SensorCount
            // 
            this.btnLB_SensorCount.Location = new System.Drawing.Point(12, 22);
            this.btnLB_SensorCount.Name = "btnLB_SensorCount";
            this.btnLB_SensorCount.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SensorCount.TabIndex = 98;
            this.btnLB_SensorCount.Text = "LB_SensorCnt( )";
            this.btnLB_SensorCount.UseVisualStyleBackColor = true;
            this.btnLB_SensorCount.Click += new System.EventHandler(this.btnSensorCount_Click);
            // 
            // btnCloseAll
            // 
            this.btnCloseAll.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnCloseAll.Location = new System.Drawing.Point(881, 576);
            this.btnCloseAll.Name = "btnCloseAll";
            this.btnCloseAll.Size = new System.Drawing.Size(75, 23);
            this.btnCloseAll.TabIndex = 97;
            this.btnCloseAll.Text = "Close";
            this.btnCloseAll.UseVisualStyleBackColor = true;
            this.btnCloseAll.Click += new System.EventHandler(this.btnCloseAll_Click);
            // 
            // tabMain
            // 
            this.tabMain.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.tabMain.Controls.Add(this.tabIndexAddress);
            this.tabMain.Controls.Add(this.tabInitCW);
            this.tabMain.Controls.Add(this.tabMeasSettings_1);
            this.tabMain.Controls.Add(this.tabLimits);
            this.tabMain.Controls.Add(this.tabTriggering);
            this.tabMain.Controls.Add(this.tabRecorderOut);
            this.tabMain.Controls.Add(this.tabPPSetup);
            this.tabMain.Controls.Add(this.tabGetTrace);
            this.tabMain.Controls.Add(this.tabPPMarkers);
            this.tabMain.Controls.Add(this.tabPPGates);
            this.tabMain.Controls.Add(this.tabOptions);
            this.tabMain.Controls.Add(this.tabDiag);
            this.tabMain.Location = new System.Drawing.Point(16, 180);
            this.tabMain.Name = "tabMain";
            this.tabMain.SelectedIndex = 0;
            this.tabMain.Size = new System.Drawing.Size(943, 390);
            this.tabMain.TabIndex = 96;
            // 
            // tabIndexAddress
            // 
            this.tabIndexAddress.Controls.Add(this.lblLB_DriverVersion);
            this.tabIndexAddress.Controls.Add(this.btnLB_DriverVersion);
            this.tabIndexAddress.Controls.Add(this.lblLB_GetSerNo_Addr);
            this.tabIndexAddress.Controls.Add(this.btnLB_GetSerNo_Addr);
            this.tabIndexAddress.Controls.Add(this.lblLB_GetSerNo_Idx);
            this.tabIndexAddress.Controls.Add(this.btnLB_GetSerNo_Idx);
            this.tabIndexAddress.Controls.Add(this.lblLB_IsSensorConnected_Addr);
            this.tabIndexAddress.Controls.Add(this.udLB_IsSensorConnected_Addr);
            this.tabIndexAddress.Controls.Add(this.btnLB_IsSensorConnected_Addr);
            this.tabIndexAddress.Controls.Add(this.txtLB_IsSensorConnected_SN);
            this.tabIndexAddress.Controls.Add(this.lblLB_IsSensorConnected_SN);
            this.tabIndexAddress.Controls.Add(this.btnLB_IsSensorConnected_SN);
            this.tabIndexAddress.Controls.Add(this.lblLB_GetModelNumber_Addr);
            this.tabIndexAddress.Controls.Add(this.btnLB_GetModelNumber_Addr);
            this.tabIndexAddress.Controls.Add(this.lblLB_GetModelNumber_Idx);
            this.tabIndexAddress.Controls.Add(this.btnLB_GetModelNumber_Idx);
            this.tabIndexAddress.Controls.Add(this.lblLB_GetModelNumber_SN);
            this.tabIndexAddress.Controls.Add(this.btnLB_GetModelNumber_SN);
            this.tabIndexAddress.Controls.Add(this.lblLB_SetCalDueDate);
            this.tabIndexAddress.Controls.Add(this.lblLB_GetCalDueDate);
            this.tabIndexAddress.Controls.Add(this.btnLB_GetCalDueDate);
            this.tabIndexAddress.Controls.Add(this.dtLB_SetCalDueDate);
            this.tabIndexAddress.Controls.Add(this.btnLB_SetCalDueDate);
            this.tabIndexAddress.Controls.Add(this.lblLB_BlinkLED_SN);
            this.tabIndexAddress.Controls.Add(this.lblLB_BlinkLED_Addr);
            this.tabIndexAddress.Controls.Add(this.lblLB_BlinkLED_Idx);
            this.tabIndexAddress.Controls.Add(this.lblLB_ChangeAddress);
            this.tabIndexAddress.Controls.Add(this.lblLB_SetAddress_SN);
            this.tabIndexAddress.Controls.Add(this.udLB_SetAddress_SN_Addr);
            this.tabIndexAddress.Controls.Add(this.btnLB_SetAddress_SN);
            this.tabIndexAddress.Controls.Add(this.lblLB_SetAddress_Idx);
            this.tabIndexAddress.Controls.Add(this.lblVersion);
            this.tabIndexAddress.Controls.Add(this.btnLB_GetFirmwareVersion);
            this.tabIndexAddress.Controls.Add(this.lblLB_GetIndex_SN);
            this.tabIndexAddress.Controls.Add(this.btnLB_GetIndex_SN);
            this.tabIndexAddress.Controls.Add(this.lblLB_GetIndex_Addr);
            this.tabIndexAddress.Controls.Add(this.btnLB_GetIndex_Addr);
            this.tabIndexAddress.Controls.Add(this.btnLB_BlinkLED_SN);
            this.tabIndexAddress.Controls.Add(this.btnLB_BlinkLED_Addr);
            this.tabIndexAddress.Controls.Add(this.btnLB_BlinkLED_Idx);
            this.tabIndexAddress.Controls.Add(this.lblLB_WillAddressConflict);
            this.tabIndexAddress.Controls.Add(this.udLB_WillAddressConflict);
            this.tabIndexAddress.Controls.Add(this.btnLB_WillAddressConflict);
            this.tabIndexAddress.Controls.Add(this.lblLB_AddressConflictExists);
            this.tabIndexAddress.Controls.Add(this.btnLB_AddressConflictExists);
            this.tabIndexAddress.Controls.Add(this.udLB_ChangeAddress_NewAddress);
            this.tabIndexAddress.Controls.Add(this.btnLB_ChangeAddress);
            this.tabIndexAddress.Controls.Add(this.udLB_SetAddress_Idx_Address);
            this.tabIndexAddress.Controls.Add(this.btnLB_SetAddress_Idx);
            this.tabIndexAddress.Controls.Add(this.lblLB_GetAddress_Idx);
            this.tabIndexAddress.Controls.Add(this.btnLB_GetAddress_Idx);
            this.tabIndexAddress.Controls.Add(this.lblLB_GetAddress_SN);
            this.tabIndexAddress.Controls.Add(this.btnLB_GetAddress_SN);
            this.tabIndexAddress.Location = new System.Drawing.Point(4, 22);
            this.tabIndexAddress.Name = "tabIndexAddress";
            this.tabIndexAddress.Padding = new System.Windows.Forms.Padding(3);
            this.tabIndexAddress.Size = new System.Drawing.Size(935, 364);
            this.tabIndexAddress.TabIndex = 0;
            this.tabIndexAddress.Text = "Index && Address Functions";
            this.tabIndexAddress.UseVisualStyleBackColor = true;
            // 
            // lblLB_DriverVersion
            // 
            this.lblLB_DriverVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_DriverVersion.Location = new System.Drawing.Point(153, 336);
            this.lblLB_DriverVersion.Name = "lblLB_DriverVersion";
            this.lblLB_DriverVersion.Size = new System.Drawing.Size(92, 20);
            this.lblLB_DriverVersion.TabIndex = 149;
            this.lblLB_DriverVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_DriverVersion
            // 
            this.btnLB_DriverVersion.Location = new System.Drawing.Point(6, 335);
            this.btnLB_DriverVersion.Name = "btnLB_DriverVersion";
            this.btnLB_DriverVersion.Size = new System.Drawing.Size(141, 23);
            this.btnLB_DriverVersion.TabIndex = 148;
            this.btnLB_DriverVersion.Text = "LB_DriverVersion( )";
            this.btnLB_DriverVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_DriverVersion.UseVisualStyleBackColor = true;
            this.btnLB_DriverVersion.Click += new System.EventHandler(this.btnLB_DriverVersion_Click);
            // 
            // lblLB_GetSerNo_Addr
            // 
            this.lblLB_GetSerNo_Addr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetSerNo_Addr.Location = new System.Drawing.Point(153, 307);
            this.lblLB_GetSerNo_Addr.Name = "lblLB_GetSerNo_Addr";
            this.lblLB_GetSerNo_Addr.Size = new System.Drawing.Size(188, 20);
            this.lblLB_GetSerNo_Addr.TabIndex = 147;
            this.lblLB_GetSerNo_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetSerNo_Addr
            // 
            this.btnLB_GetSerNo_Addr.Location = new System.Drawing.Point(6, 306);
            this.btnLB_GetSerNo_Addr.Name = "btnLB_GetSerNo_Addr";
            this.btnLB_GetSerNo_Addr.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetSerNo_Addr.TabIndex = 145;
            this.btnLB_GetSerNo_Addr.Text = "LB_GetSerNo_Addr( )";
            this.btnLB_GetSerNo_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetSerNo_Addr.UseVisualStyleBackColor = true;
            this.btnLB_GetSerNo_Addr.Click += new System.EventHandler(this.btnLB_GetSerNo_Addr_Click);
            // 
            // lblLB_GetSerNo_Idx
            // 
            this.lblLB_GetSerNo_Idx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetSerNo_Idx.Location = new System.Drawing.Point(153, 278);
            this.lblLB_GetSerNo_Idx.Name = "lblLB_GetSerNo_Idx";
            this.lblLB_GetSerNo_Idx.Size = new System.Drawing.Size(188, 20);
            this.lblLB_GetSerNo_Idx.TabIndex = 142;
            this.lblLB_GetSerNo_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetSerNo_Idx
            // 
            this.btnLB_GetSerNo_Idx.Location = new System.Drawing.Point(6, 277);
            this.btnLB_GetSerNo_Idx.Name = "btnLB_GetSerNo_Idx";
            this.btnLB_GetSerNo_Idx.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetSerNo_Idx.TabIndex = 140;
            this.btnLB_GetSerNo_Idx.Text = "LB_GetSerNo_Idx( )";
            this.btnLB_GetSerNo_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetSerNo_Idx.UseVisualStyleBackColor = true;
            this.btnLB_GetSerNo_Idx.Click += new System.EventHandler(this.btnLB_GetSerNo_Idx_Click);
            // 
            // lblLB_IsSensorConnected_Addr
            // 
            this.lblLB_IsSensorConnected_Addr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_IsSensorConnected_Addr.Location = new System.Drawing.Point(633, 334);
            this.lblLB_IsSensorConnected_Addr.Name = "lblLB_IsSensorConnected_Addr";
            this.lblLB_IsSensorConnected_Addr.Size = new System.Drawing.Size(92, 20);
            this.lblLB_IsSensorConnected_Addr.TabIndex = 137;
            this.lblLB_IsSensorConnected_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udLB_IsSensorConnected_Addr
            // 
            this.udLB_IsSensorConnected_Addr.Location = new System.Drawing.Point(535, 334);
            this.udLB_IsSensorConnected_Addr.Maximum = new decimal(new int[] {
            256,
            0,
            0,
            0});
            this.udLB_IsSensorConnected_Addr.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            -2147483648});
            this.udLB_IsSensorConnected_Addr.Name = "udLB_IsSensorConnected_Addr";
            this.udLB_IsSensorConnected_Addr.Size = new System.Drawing.Size(92, 20);
            this.udLB_IsSensorConnected_Addr.TabIndex = 136;
            this.udLB_IsSensorConnected_Addr.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // btnLB_IsSensorConnected_Addr
            // 
            this.btnLB_IsSensorConnected_Addr.Location = new System.Drawing.Point(358, 333);
            this.btnLB_IsSensorConnected_Addr.Name = "btnLB_IsSensorConnected_Addr";
            this.btnLB_IsSensorConnected_Addr.Size = new System.Drawing.Size(171, 23);
            this.btnLB_IsSensorConnected_Addr.TabIndex = 135;
            this.btnLB_IsSensorConnected_Addr.Text = "LB_IsSensorConnected_Addr( )";
            this.btnLB_IsSensorConnected_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_IsSensorConnected_Addr.UseVisualStyleBackColor = true;
            this.btnLB_IsSensorConnected_Addr.Click += new System.EventHandler(this.btnLB_IsSensorConnected_Addr_Click);
            // 
            // txtLB_IsSensorConnected_SN
            // 
            this.txtLB_IsSensorConnected_SN.Location = new System.Drawing.Point(535, 292);
            this.txtLB_IsSensorConnected_SN.Name = "txtLB_IsSensorConnected_SN";
            this.txtLB_IsSensorConnected_SN.Size = new System.Drawing.Size(92, 20);
            this.txtLB_IsSensorConnected_SN.TabIndex = 132;
            this.txtLB_IsSensorConnected_SN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // lblLB_IsSensorConnected_SN
            // 
            this.lblLB_IsSensorConnected_SN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_IsSensorConnected_SN.Location = new System.Drawing.Point(633, 292);
            this.lblLB_IsSensorConnected_SN.Name = "lblLB_IsSensorConnected_SN";
            this.lblLB_IsSensorConnected_SN.Size = new System.Drawing.Size(92, 20);
            this.lblLB_IsSensorConnected_SN.TabIndex = 131;
            this.lblLB_IsSensorConnected_SN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_IsSensorConnected_SN
            // 
            this.btnLB_IsSensorConnected_SN.AutoSize = true;
            this.btnLB_IsSensorConnected_SN.Location = new System.Drawing.Point(358, 291);
            this.btnLB_IsSensorConnected_SN.Name = "btnLB_IsSensorConnected_SN";
            this.btnLB_IsSensorConnected_SN.Size = new System.Drawing.Size(171, 23);
            this.btnLB_IsSensorConnected_SN.TabIndex = 130;
            this.btnLB_IsSensorConnected_SN.Text = "LB_IsSensorConnected_SN( )";
            this.btnLB_IsSensorConnected_SN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_IsSensorConnected_SN.UseVisualStyleBackColor = true;
            this.btnLB_IsSensorConnected_SN.Click += new System.EventHandler(this.btnLB_IsSensorConnected_SN_Click);
            // 
            // lblLB_GetModelNumber_Addr
            // 
            this.lblLB_GetModelNumber_Addr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetModelNumber_Addr.Location = new System.Drawing.Point(535, 250);
            this.lblLB_GetModelNumber_Addr.Name = "lblLB_GetModelNumber_Addr";
            this.lblLB_GetModelNumber_Addr.Size = new System.Drawing.Size(190, 20);
            this.lblLB_GetModelNumber_Addr.TabIndex = 127;
            this.lblLB_GetModelNumber_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetModelNumber_Addr
            // 
            this.btnLB_GetModelNumber_Addr.Location = new System.Drawing.Point(358, 249);
            this.btnLB_GetModelNumber_Addr.Name = "btnLB_GetModelNumber_Addr";
            this.btnLB_GetModelNumber_Addr.Size = new System.Drawing.Size(171, 23);
            this.btnLB_GetModelNumber_Addr.TabIndex = 125;
            this.btnLB_GetModelNumber_Addr.Text = "LB_GetModelNumber_Addr( )";
            this.btnLB_GetModelNumber_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetModelNumber_Addr.UseVisualStyleBackColor = true;
            this.btnLB_GetModelNumber_Addr.Click += new System.EventHandler(this.btnLB_GetModelNumber_Addr_Click);
            // 
            // lblLB_GetModelNumber_Idx
            // 
            this.lblLB_GetModelNumber_Idx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetModelNumber_Idx.Location = new System.Drawing.Point(535, 220);
            this.lblLB_GetModelNumber_Idx.Name = "lblLB_GetModelNumber_Idx";
            this.lblLB_GetModelNumber_Idx.Size = new System.Drawing.Size(190, 20);
            this.lblLB_GetModelNumber_Idx.TabIndex = 122;
            this.lblLB_GetModelNumber_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetModelNumber_Idx
            // 
            this.btnLB_GetModelNumber_Idx.Location = new System.Drawing.Point(358, 219);
            this.btnLB_GetModelNumber_Idx.Name = "btnLB_GetModelNumber_Idx";
            this.btnLB_GetModelNumber_Idx.Size = new System.Drawing.Size(171, 23);
            this.btnLB_GetModelNumber_Idx.TabIndex = 120;
            this.btnLB_GetModelNumber_Idx.Text = "LB_GetModelNumber_Idx( )";
            this.btnLB_GetModelNumber_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetModelNumber_Idx.UseVisualStyleBackColor = true;
            this.btnLB_GetModelNumber_Idx.Click += new System.EventHandler(this.btnLB_GetModelNumber_Idx_Click);
            // 
            // lblLB_GetModelNumber_SN
            // 
            this.lblLB_GetModelNumber_SN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetModelNumber_SN.Location = new System.Drawing.Point(535, 189);
            this.lblLB_GetModelNumber_SN.Name = "lblLB_GetModelNumber_SN";
            this.lblLB_GetModelNumber_SN.Size = new System.Drawing.Size(190, 20);
            this.lblLB_GetModelNumber_SN.TabIndex = 116;
            this.lblLB_GetModelNumber_SN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetModelNumber_SN
            // 
            this.btnLB_GetModelNumber_SN.Location = new System.Drawing.Point(358, 188);
            this.btnLB_GetModelNumber_SN.Name = "btnLB_GetModelNumber_SN";
            this.btnLB_GetModelNumber_SN.Size = new System.Drawing.Size(171, 23);
            this.btnLB_GetModelNumber_SN.TabIndex = 115;
            this.btnLB_GetModelNumber_SN.Text = "LB_GetModelNumber_SN( )";
            this.btnLB_GetModelNumber_SN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetModelNumber_SN.UseVisualStyleBackColor = true;
            this.btnLB_GetModelNumber_SN.Click += new System.EventHandler(this.btnLB_GetModelNumber_SN_Click);
            // 
            // lblLB_SetCalDueDate
            // 
            this.lblLB_SetCalDueDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetCalDueDate.Location = new System.Drawing.Point(603, 159);
            this.lblLB_SetCalDueDate.Name = "lblLB_SetCalDueDate";
            this.lblLB_SetCalDueDate.Size = new System.Drawing.Size(92, 23);
            this.lblLB_SetCalDueDate.TabIndex = 114;
            this.lblLB_SetCalDueDate.Text = "-";
            this.lblLB_SetCalDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_GetCalDueDate
            // 
            this.lblLB_GetCalDueDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetCalDueDate.Location = new System.Drawing.Point(505, 130);
            this.lblLB_GetCalDueDate.Name = "lblLB_GetCalDueDate";
            this.lblLB_GetCalDueDate.Size = new System.Drawing.Size(92, 23);
            this.lblLB_GetCalDueDate.TabIndex = 113;
            this.lblLB_GetCalDueDate.Text = "-";
            this.lblLB_GetCalDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetCalDueDate
            // 
            this.btnLB_GetCalDueDate.Location = new System.Drawing.Point(358, 130);
            this.btnLB_GetCalDueDate.Name = "btnLB_GetCalDueDate";
            this.btnLB_GetCalDueDate.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetCalDueDate.TabIndex = 112;
            this.btnLB_GetCalDueDate.Text = "LB_GetCalDueDate( )";
            this.btnLB_GetCalDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetCalDueDate.UseVisualStyleBackColor = true;
            this.btnLB_GetCalDueDate.Click += new System.EventHandler(this.btnLB_GetCalDueDate_Click);
            // 
            // dtLB_SetCalDueDate
            // 
            this.dtLB_SetCalDueDate.CustomFormat = "MM/dd/yy";
            this.dtLB_SetCalDueDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
            this.dtLB_SetCalDueDate.Location = new System.Drawing.Point(505, 160);
            this.dtLB_SetCalDueDate.Name = "dtLB_SetCalDueDate";
            this.dtLB_SetCalDueDate.Size = new System.Drawing.Size(92, 20);
            this.dtLB_SetCalDueDate.TabIndex = 111;
            // 
            // btnLB_SetCalDueDate
            // 
            this.btnLB_SetCalDueDate.Location = new System.Drawing.Point(358, 159);
            this.btnLB_SetCalDueDate.Name = "btnLB_SetCalDueDate";
            this.btnLB_SetCalDueDate.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SetCalDueDate.TabIndex = 110;
            this.btnLB_SetCalDueDate.Text = "LB_SetCalDueDate( )";
            this.btnLB_SetCalDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetCalDueDate.UseVisualStyleBackColor = true;
            this.btnLB_SetCalDueDate.Click += new System.EventHandler(this.btnLB_SetCalDueDate_Click);
            // 
            // lblLB_BlinkLED_SN
            // 
            this.lblLB_BlinkLED_SN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_BlinkLED_SN.Location = new System.Drawing.Point(505, 72);
            this.lblLB_BlinkLED_SN.Name = "lblLB_BlinkLED_SN";
            this.lblLB_BlinkLED_SN.Size = new System.Drawing.Size(92, 23);
            this.lblLB_BlinkLED_SN.TabIndex = 109;
            this.lblLB_BlinkLED_SN.Text = "-";
            this.lblLB_BlinkLED_SN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_BlinkLED_Addr
            // 
            this.lblLB_BlinkLED_Addr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_BlinkLED_Addr.Location = new System.Drawing.Point(505, 42);
            this.lblLB_BlinkLED_Addr.Name = "lblLB_BlinkLED_Addr";
            this.lblLB_BlinkLED_Addr.Size = new System.Drawing.Size(92, 23);
            this.lblLB_BlinkLED_Addr.TabIndex = 108;
            this.lblLB_BlinkLED_Addr.Text = "-";
            this.lblLB_BlinkLED_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_BlinkLED_Idx
            // 
            this.lblLB_BlinkLED_Idx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_BlinkLED_Idx.Location = new System.Drawing.Point(505, 13);
            this.lblLB_BlinkLED_Idx.Name = "lblLB_BlinkLED_Idx";
            this.lblLB_BlinkLED_Idx.Size = new System.Drawing.Size(92, 23);
            this.lblLB_BlinkLED_Idx.TabIndex = 107;
            this.lblLB_BlinkLED_Idx.Text = "-";
            this.lblLB_BlinkLED_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_ChangeAddress
            // 
            this.lblLB_ChangeAddress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_ChangeAddress.Location = new System.Drawing.Point(249, 129);
            this.lblLB_ChangeAddress.Name = "lblLB_ChangeAddress";
            this.lblLB_ChangeAddress.Size = new System.Drawing.Size(92, 23);
            this.lblLB_ChangeAddress.TabIndex = 106;
            this.lblLB_ChangeAddress.Text = "-";
            this.lblLB_ChangeAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.lblLB_ChangeAddress.Click += new System.EventHandler(this.lblLB_ChangeAddress_Click);
            // 
            // lblLB_SetAddress_SN
            // 
            this.lblLB_SetAddress_SN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetAddress_SN.Location = new System.Drawing.Point(249, 100);
            this.lblLB_SetAddress_SN.Name = "lblLB_SetAddress_SN";
            this.lblLB_SetAddress_SN.Size = new System.Drawing.Size(92, 23);
            this.lblLB_SetAddress_SN.TabIndex = 105;
            this.lblLB_SetAddress_SN.Text = "-";
            this.lblLB_SetAddress_SN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udLB_SetAddress_SN_Addr
            // 
            this.udLB_SetAddress_SN_Addr.Location = new System.Drawing.Point(153, 101);
            this.udLB_SetAddress_SN_Addr.Maximum = new decimal(new int[] {
            256,
            0,
            0,
            0});
            this.udLB_SetAddress_SN_Addr.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            -2147483648});
            this.udLB_SetAddress_SN_Addr.Name = "udLB_SetAddress_SN_Addr";
            this.udLB_SetAddress_SN_Addr.Size = new System.Drawing.Size(92, 20);
            this.udLB_SetAddress_SN_Addr.TabIndex = 103;
            this.udLB_SetAddress_SN_Addr.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // btnLB_SetAddress_SN
            // 
            this.btnLB_SetAddress_SN.Location = new System.Drawing.Point(6, 100);
            this.btnLB_SetAddress_SN.Name = "btnLB_SetAddress_SN";
            this.btnLB_SetAddress_SN.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SetAddress_SN.TabIndex = 102;
            this.btnLB_SetAddress_SN.Text = "LB_SetAddress_SN";
            this.btnLB_SetAddress_SN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetAddress_SN.UseVisualStyleBackColor = true;
            this.btnLB_SetAddress_SN.Click += new System.EventHandler(this.btnLB_SetAddress_SN_Click);
            // 
            // lblLB_SetAddress_Idx
            // 
            this.lblLB_SetAddress_Idx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetAddress_Idx.Location = new System.Drawing.Point(249, 71);
            this.lblLB_SetAddress_Idx.Name = "lblLB_SetAddress_Idx";
            this.lblLB_SetAddress_Idx.Size = new System.Drawing.Size(92, 23);
            this.lblLB_SetAddress_Idx.TabIndex = 101;
            this.lblLB_SetAddress_Idx.Text = "-";
            this.lblLB_SetAddress_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblVersion
            // 
            this.lblVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblVersion.Location = new System.Drawing.Point(505, 101);
            this.lblVersion.Name = "lblVersion";
            this.lblVersion.Size = new System.Drawing.Size(92, 23);
            this.lblVersion.TabIndex = 97;
            this.lblVersion.Text = "-";
            this.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetFirmwareVersion
            // 
            this.btnLB_GetFirmwareVersion.Location = new System.Drawing.Point(358, 101);
            this.btnLB_GetFirmwareVersion.Name = "btnLB_GetFirmwareVersion";
            this.btnLB_GetFirmwareVersion.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetFirmwareVersion.TabIndex = 96;
            this.btnLB_GetFirmwareVersion.Text = "LB_GetFirmwareVersion( )";
            this.btnLB_GetFirmwareVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetFirmwareVersion.UseVisualStyleBackColor = true;
            this.btnLB_GetFirmwareVersion.Click += new System.EventHandler(this.btnLB_GetFirmwareVersion_Click);
            // 
            // lblLB_GetIndex_SN
            // 
            this.lblLB_GetIndex_SN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetIndex_SN.Location = new System.Drawing.Point(153, 187);
            this.lblLB_GetIndex_SN.Name = "lblLB_GetIndex_SN";
            this.lblLB_GetIndex_SN.Size = new System.Drawing.Size(92, 23);
            this.lblLB_GetIndex_SN.TabIndex = 93;
            this.lblLB_GetIndex_SN.Text = "-";
            this.lblLB_GetIndex_SN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetIndex_SN
            // 
            this.btnLB_GetIndex_SN.Location = new System.Drawing.Point(6, 187);
            this.btnLB_GetIndex_SN.Name = "btnLB_GetIndex_SN";
            this.btnLB_GetIndex_SN.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetIndex_SN.TabIndex = 91;
            this.btnLB_GetIndex_SN.Text = "LB_GetIndex_SN( )";
            this.btnLB_GetIndex_SN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetIndex_SN.UseVisualStyleBackColor = true;
            this.btnLB_GetIndex_SN.Click += new System.EventHandler(this.btnLB_GetIndex_SN_Click);
            // 
            // lblLB_GetIndex_Addr
            // 
            this.lblLB_GetIndex_Addr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetIndex_Addr.Location = new System.Drawing.Point(153, 158);
            this.lblLB_GetIndex_Addr.Name = "lblLB_GetIndex_Addr";
            this.lblLB_GetIndex_Addr.Size = new System.Drawing.Size(92, 23);
            this.lblLB_GetIndex_Addr.TabIndex = 90;
            this.lblLB_GetIndex_Addr.Text = "-";
            this.lblLB_GetIndex_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetIndex_Addr
            // 
            this.btnLB_GetIndex_Addr.Location = new System.Drawing.Point(6, 158);
            this.btnLB_GetIndex_Addr.Name = "btnLB_GetIndex_Addr";
            this.btnLB_GetIndex_Addr.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetIndex_Addr.TabIndex = 86;
            this.btnLB_GetIndex_Addr.Text = "LB_GetIndex_Addr( )";
            this.btnLB_GetIndex_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetIndex_Addr.UseVisualStyleBackColor = true;
            this.btnLB_GetIndex_Addr.Click += new System.EventHandler(this.btnLB_GetIndex_Addr_Click);
            // 
            // btnLB_BlinkLED_SN
            // 
            this.btnLB_BlinkLED_SN.Location = new System.Drawing.Point(358, 72);
            this.btnLB_BlinkLED_SN.Name = "btnLB_BlinkLED_SN";
            this.btnLB_BlinkLED_SN.Size = new System.Drawing.Size(141, 23);
            this.btnLB_BlinkLED_SN.TabIndex = 81;
            this.btnLB_BlinkLED_SN.Text = "LB_BlinkLED_SN";
            this.btnLB_BlinkLED_SN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_BlinkLED_SN.UseVisualStyleBackColor = true;
            this.btnLB_BlinkLED_SN.Click += new System.EventHandler(this.btnLB_BlinkLED_SN_Click);
            // 
            // btnLB_BlinkLED_Addr
            // 
            this.btnLB_BlinkLED_Addr.Location = new System.Drawing.Point(358, 42);
            this.btnLB_BlinkLED_Addr.Name = "btnLB_BlinkLED_Addr";
            this.btnLB_BlinkLED_Addr.Size = new System.Drawing.Size(141, 23);
            this.btnLB_BlinkLED_Addr.TabIndex = 79;
            this.btnLB_BlinkLED_Addr.Text = "LB_BlinkLED_Addr";
            this.btnLB_BlinkLED_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_BlinkLED_Addr.UseVisualStyleBackColor = true;
            this.btnLB_BlinkLED_Addr.Click += new System.EventHandler(this.btnLB_BlinkLED_Addr_Click);
            // 
            // btnLB_BlinkLED_Idx
            // 
            this.btnLB_BlinkLED_Idx.Location = new System.Drawing.Point(358, 13);
            this.btnLB_BlinkLED_Idx.Name = "btnLB_BlinkLED_Idx";
            this.btnLB_BlinkLED_Idx.Size = new System.Drawing.Size(141, 23);
            this.btnLB_BlinkLED_Idx.TabIndex = 77;
            this.btnLB_BlinkLED_Idx.Text = "LB_BlinkLED_Idx";
            this.btnLB_BlinkLED_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_BlinkLED_Idx.UseVisualStyleBackColor = true;
            this.btnLB_BlinkLED_Idx.Click += new System.EventHandler(this.btnLB_BlinkLED_Idx_Click);
            // 
            // lblLB_WillAddressConflict
            // 
            this.lblLB_WillAddressConflict.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_WillAddressConflict.Location = new System.Drawing.Point(249, 248);
            this.lblLB_WillAddressConflict.Name = "lblLB_WillAddressConflict";
            this.lblLB_WillAddressConflict.Size = new System.Drawing.Size(94, 23);
            this.lblLB_WillAddressConflict.TabIndex = 73;
            this.lblLB_WillAddressConflict.Text = "not tested";
            this.lblLB_WillAddressConflict.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udLB_WillAddressConflict
            // 
            this.udLB_WillAddressConflict.Location = new System.Drawing.Point(153, 249);
            this.udLB_WillAddressConflict.Maximum = new decimal(new int[] {
            256,
            0,
            0,
            0});
            this.udLB_WillAddressConflict.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            -2147483648});
            this.udLB_WillAddressConflict.Name = "udLB_WillAddressConflict";
            this.udLB_WillAddressConflict.Size = new System.Drawing.Size(92, 20);
            this.udLB_WillAddressConflict.TabIndex = 72;
            this.udLB_WillAddressConflict.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // btnLB_WillAddressConflict
            // 
            this.btnLB_WillAddressConflict.Location = new System.Drawing.Point(6, 248);
            this.btnLB_WillAddressConflict.Name = "btnLB_WillAddressConflict";
            this.btnLB_WillAddressConflict.Size = new System.Drawing.Size(141, 23);
            this.btnLB_WillAddressConflict.TabIndex = 71;
            this.btnLB_WillAddressConflict.Text = "LB_WillAddressConflict( )";
            this.btnLB_WillAddressConflict.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_WillAddressConflict.UseVisualStyleBackColor = true;
            this.btnLB_WillAddressConflict.Click += new System.EventHandler(this.btnLB_WillAddressConflict_Click);
            // 
            // lblLB_AddressConflictExists
            // 
            this.lblLB_AddressConflictExists.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_AddressConflictExists.Location = new System.Drawing.Point(153, 219);
            this.lblLB_AddressConflictExists.Name = "lblLB_AddressConflictExists";
            this.lblLB_AddressConflictExists.Size = new System.Drawing.Size(92, 23);
            this.lblLB_AddressConflictExists.TabIndex = 70;
            this.lblLB_AddressConflictExists.Text = "not tested";
            this.lblLB_AddressConflictExists.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_AddressConflictExists
            // 
            this.btnLB_AddressConflictExists.Location = new System.Drawing.Point(6, 219);
            this.btnLB_AddressConflictExists.Name = "btnLB_AddressConflictExists";
            this.btnLB_AddressConflictExists.Size = new System.Drawing.Size(141, 23);
            this.btnLB_AddressConflictExists.TabIndex = 69;
            this.btnLB_AddressConflictExists.Text = "LB_AddressConflictExists( )";
            this.btnLB_AddressConflictExists.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_AddressConflictExists.UseVisualStyleBackColor = true;
            this.btnLB_AddressConflictExists.Click += new System.EventHandler(this.btnLB_AddressConflictExists_Click);
            // 
            // udLB_ChangeAddress_NewAddress
            // 
            this.udLB_ChangeAddress_NewAddress.Location = new System.Drawing.Point(153, 130);
            this.udLB_ChangeAddress_NewAddress.Maximum = new decimal(new int[] {
            256,
            0,
            0,
            0});
            this.udLB_ChangeAddress_NewAddress.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            -2147483648});
            this.udLB_ChangeAddress_NewAddress.Name = "udLB_ChangeAddress_NewAddress";
            this.udLB_ChangeAddress_NewAddress.Size = new System.Drawing.Size(92, 20);
            this.udLB_ChangeAddress_NewAddress.TabIndex = 66;
            this.udLB_ChangeAddress_NewAddress.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // btnLB_ChangeAddress
            // 
            this.btnLB_ChangeAddress.Location = new System.Drawing.Point(6, 129);
            this.btnLB_ChangeAddress.Name = "btnLB_ChangeAddress";
            this.btnLB_ChangeAddress.Size = new System.Drawing.Size(141, 23);
            this.btnLB_ChangeAddress.TabIndex = 64;
            this.btnLB_ChangeAddress.Text = "LB_ChangeAddress";
            this.btnLB_ChangeAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_ChangeAddress.UseVisualStyleBackColor = true;
            this.btnLB_ChangeAddress.Click += new System.EventHandler(this.btnLB_ChangeAddress_Click);
            // 
            // udLB_SetAddress_Idx_Address
            // 
            this.udLB_SetAddress_Idx_Address.Location = new System.Drawing.Point(153, 72);
            this.udLB_SetAddress_Idx_Address.Maximum = new decimal(new int[] {
            256,
            0,
            0,
            0});
            this.udLB_SetAddress_Idx_Address.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            -2147483648});
            this.udLB_SetAddress_Idx_Address.Name = "udLB_SetAddress_Idx_Address";
            this.udLB_SetAddress_Idx_Address.Size = new System.Drawing.Size(92, 20);
            this.udLB_SetAddress_Idx_Address.TabIndex = 61;
            this.udLB_SetAddress_Idx_Address.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // btnLB_SetAddress_Idx
            // 
            this.btnLB_SetAddress_Idx.Location = new System.Drawing.Point(6, 71);
            this.btnLB_SetAddress_Idx.Name = "btnLB_SetAddress_Idx";
            this.btnLB_SetAddress_Idx.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SetAddress_Idx.TabIndex = 59;
            this.btnLB_SetAddress_Idx.Text = "LB_SetAddress_Idx";
            this.btnLB_SetAddress_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetAddress_Idx.UseVisualStyleBackColor = true;
            this.btnLB_SetAddress_Idx.Click += new System.EventHandler(this.btnLB_SetAddress_Idx_Click);
            // 
            // lblLB_GetAddress_Idx
            // 
            this.lblLB_GetAddress_Idx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetAddress_Idx.Location = new System.Drawing.Point(153, 13);
            this.lblLB_GetAddress_Idx.Name = "lblLB_GetAddress_Idx";
            this.lblLB_GetAddress_Idx.Size = new System.Drawing.Size(92, 23);
            this.lblLB_GetAddress_Idx.TabIndex = 58;
            this.lblLB_GetAddress_Idx.Text = "-";
            this.lblLB_GetAddress_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetAddress_Idx
            // 
            this.btnLB_GetAddress_Idx.Location = new System.Drawing.Point(6, 13);
            this.btnLB_GetAddress_Idx.Name = "btnLB_GetAddress_Idx";
            this.btnLB_GetAddress_Idx.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetAddress_Idx.TabIndex = 56;
            this.btnLB_GetAddress_Idx.Text = "LB_GetAddress_Idx( )";
            this.btnLB_GetAddress_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetAddress_Idx.UseVisualStyleBackColor = true;
            this.btnLB_GetAddress_Idx.Click += new System.EventHandler(this.btnLB_GetAddress_Idx_Click);
            // 
            // lblLB_GetAddress_SN
            // 
            this.lblLB_GetAddress_SN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetAddress_SN.Location = new System.Drawing.Point(153, 42);
            this.lblLB_GetAddress_SN.Name = "lblLB_GetAddress_SN";
            this.lblLB_GetAddress_SN.Size = new System.Drawing.Size(92, 23);
            this.lblLB_GetAddress_SN.TabIndex = 55;
            this.lblLB_GetAddress_SN.Text = "-";
            this.lblLB_GetAddress_SN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetAddress_SN
            // 
            this.btnLB_GetAddress_SN.Location = new System.Drawing.Point(6, 42);
            this.btnLB_GetAddress_SN.Name = "btnLB_GetAddress_SN";
            this.btnLB_GetAddress_SN.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetAddress_SN.TabIndex = 53;
            this.btnLB_GetAddress_SN.Text = "LB_GetAddress_SN( )";
            this.btnLB_GetAddress_SN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetAddress_SN.UseVisualStyleBackColor = true;
            this.btnLB_GetAddress_SN.Click += new System.EventHandler(this.btnLB_GetAddress_SN_Click);
            // 
            // tabInitCW
            // 
            this.tabInitCW.Controls.Add(this.lblLB_GetAverages);
            this.tabInitCW.Controls.Add(this.lblLB_SetFrequency);
            this.tabInitCW.Controls.Add(this.ckPulsePF);
            this.tabInitCW.Controls.Add(this.ckCWPF);
            this.tabInitCW.Controls.Add(this.cboLB_SetMeasurementPowerUnits);
            this.tabInitCW.Controls.Add(this.lblLB_GetMeasurementPowerUnits);
            this.tabInitCW.Controls.Add(this.btnLB_GetMeasurementPowerUnits);
            this.tabInitCW.Controls.Add(this.lblLB_SetMeasurementPowerUnits);
            this.tabInitCW.Controls.Add(this.btnLB_SetMeasurementPowerUnits);
            this.tabInitCW.Controls.Add(this.txtLB_GetAverages);
            this.tabInitCW.Controls.Add(this.txtLB_SetAverages);
            this.tabInitCW.Controls.Add(this.btnLB_GetAverages);
            this.tabInitCW.Controls.Add(this.lblLB_SetAverages);
            this.tabInitCW.Controls.Add(this.btnLB_SetAverages);
            this.tabInitCW.Controls.Add(this.txtLB_GetFrequency);
            this.tabInitCW.Controls.Add(this.txtLB_SetFrequency);
            this.tabInitCW.Controls.Add(this.lblLB_GetFrequency);
            this.tabInitCW.Controls.Add(this.btnLB_GetFrequency);
            this.tabInitCW.Controls.Add(this.btnLB_SetFrequency);
            this.tabInitCW.Controls.Add(this.cbLB_MeasurePulse);
            this.tabInitCW.Controls.Add(this.lblLB_MeasurePulse);
            this.tabInitCW.Controls.Add(this.btnLB_MeasurePulse);
            this.tabInitCW.Controls.Add(this.cbLB_MeasureCW);
            this.tabInitCW.Controls.Add(this.lblLB_MeasureCW);
            this.tabInitCW.Controls.Add(this.btnLB_MeasureCW);
            this.tabInitCW.Controls.Add(this.lblLB_InitializeSensor_SN);
            this.tabInitCW.Controls.Add(this.lblLB_InitializeSensor_Addr);
            this.tabInitCW.Controls.Add(this.lblLB_InitializeSensor_Idx);
            this.tabInitCW.Controls.Add(this.btnLB_InitializeSensor_SN);
            this.tabInitCW.Controls.Add(this.btnLB_InitializeSensor_Addr);
            this.tabInitCW.Controls.Add(this.btnLB_InitializeSensor_Idx);
            this.tabInitCW.Location = new System.Drawing.Point(4, 22);
            this.tabInitCW.Name = "tabInitCW";
            this.tabInitCW.Padding = new System.Windows.Forms.Padding(3);
            this.tabInitCW.Size = new System.Drawing.Size(935, 364);
            this.tabInitCW.TabIndex = 1;
            this.tabInitCW.Text = "Init, CW && Pulse Mod";
            this.tabInitCW.UseVisualStyleBackColor = true;
            // 
            // lblLB_GetAverages
            // 
            this.lblLB_GetAverages.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetAverages.Location = new System.Drawing.Point(715, 56);
            this.lblLB_GetAverages.Name = "lblLB_GetAverages";
            this.lblLB_GetAverages.Size = new System.Drawing.Size(92, 23);
            this.lblLB_GetAverages.TabIndex = 135;
            this.lblLB_GetAverages.Text = "-";
            this.lblLB_GetAverages.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_SetFrequency
            // 
            this.lblLB_SetFrequency.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetFrequency.Location = new System.Drawing.Point(317, 165);
            this.lblLB_SetFrequency.Name = "lblLB_SetFrequency";
            this.lblLB_SetFrequency.Size = new System.Drawing.Size(84, 23);
            this.lblLB_SetFrequency.TabIndex = 134;
            this.lblLB_SetFrequency.Text = "-";
            this.lblLB_SetFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // ckPulsePF
            // 
            this.ckPulsePF.AutoSize = true;
            this.ckPulsePF.Location = new System.Drawing.Point(557, 164);
            this.ckPulsePF.Name = "ckPulsePF";
            this.ckPulsePF.Size = new System.Drawing.Size(68, 17);
            this.ckPulsePF.TabIndex = 133;
            this.ckPulsePF.Text = "Pass Fail";
            this.ckPulsePF.UseVisualStyleBackColor = true;
            // 
            // ckCWPF
            // 
            this.ckCWPF.AutoSize = true;
            this.ckCWPF.Location = new System.Drawing.Point(557, 98);
            this.ckCWPF.Name = "ckCWPF";
            this.ckCWPF.Size = new System.Drawing.Size(68, 17);
            this.ckCWPF.TabIndex = 132;
            this.ckCWPF.Text = "Pass Fail";
            this.ckCWPF.UseVisualStyleBackColor = true;
            // 
            // cboLB_SetMeasurementPowerUnits
            // 
            this.cboLB_SetMeasurementPowerUnits.FormattingEnabled = true;
            this.cboLB_SetMeasurementPowerUnits.Items.AddRange(new object[] {
            "DBM = 0",
            "DBW = 1",
            "DBKW = 2",
            "DBUV = 3",
            "DBmV =4",
            "DBV = 5",
            "W = 6",
            "V = 7",
            "DBREL = 8"});
            this.cboLB_SetMeasurementPowerUnits.Location = new System.Drawing.Point(162, 244);
            this.cboLB_SetMeasurementPowerUnits.Name = "cboLB_SetMeasurementPowerUnits";
            this.cboLB_SetMeasurementPowerUnits.Size = new System.Drawing.Size(151, 21);
            this.cboLB_SetMeasurementPowerUnits.TabIndex = 131;
            // 
            // lblLB_GetMeasurementPowerUnits
            // 
            this.lblLB_GetMeasurementPowerUnits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetMeasurementPowerUnits.Location = new System.Drawing.Point(162, 282);
            this.lblLB_GetMeasurementPowerUnits.Name = "lblLB_GetMeasurementPowerUnits";
            this.lblLB_GetMeasurementPowerUnits.Size = new System.Drawing.Size(151, 23);
            this.lblLB_GetMeasurementPowerUnits.TabIndex = 129;
            this.lblLB_GetMeasurementPowerUnits.Text = "-";
            this.lblLB_GetMeasurementPowerUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetMeasurementPowerUnits
            // 
            this.btnLB_GetMeasurementPowerUnits.Location = new System.Drawing.Point(6, 282);
            this.btnLB_GetMeasurementPowerUnits.Name = "btnLB_GetMeasurementPowerUnits";
            this.btnLB_GetMeasurementPowerUnits.Size = new System.Drawing.Size(151, 23);
            this.btnLB_GetMeasurementPowerUnits.TabIndex = 128;
            this.btnLB_GetMeasurementPowerUnits.Text = "GetMeasPowerUnits";
            this.btnLB_GetMeasurementPowerUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetMeasurementPowerUnits.UseVisualStyleBackColor = true;
            this.btnLB_GetMeasurementPowerUnits.Click += new System.EventHandler(this.btnLB_GetMeasurementPowerUnits_Click);
            // 
            // lblLB_SetMeasurementPowerUnits
            // 
            this.lblLB_SetMeasurementPowerUnits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetMeasurementPowerUnits.Location = new System.Drawing.Point(317, 243);
            this.lblLB_SetMeasurementPowerUnits.Name = "lblLB_SetMeasurementPowerUnits";
            this.lblLB_SetMeasurementPowerUnits.Size = new System.Drawing.Size(84, 23);
            this.lblLB_SetMeasurementPowerUnits.TabIndex = 127;
            this.lblLB_SetMeasurementPowerUnits.Text = "-";
            this.lblLB_SetMeasurementPowerUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_SetMeasurementPowerUnits
            // 
            this.btnLB_SetMeasurementPowerUnits.Location = new System.Drawing.Point(6, 243);
            this.btnLB_SetMeasurementPowerUnits.Name = "btnLB_SetMeasurementPowerUnits";
            this.btnLB_SetMeasurementPowerUnits.Size = new System.Drawing.Size(151, 23);
            this.btnLB_SetMeasurementPowerUnits.TabIndex = 126;
            this.btnLB_SetMeasurementPowerUnits.Text = "SetMeasPowerUnits";
            this.btnLB_SetMeasurementPowerUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetMeasurementPowerUnits.UseVisualStyleBackColor = true;
            this.btnLB_SetMeasurementPowerUnits.Click += new System.EventHandler(this.btnLB_SetMeasurementPowerUnits_Click);
            // 
            // txtLB_GetAverages
            // 
            this.txtLB_GetAverages.Location = new System.Drawing.Point(558, 58);
            this.txtLB_GetAverages.Name = "txtLB_GetAverages";
            this.txtLB_GetAverages.Size = new System.Drawing.Size(151, 20);
            this.txtLB_GetAverages.TabIndex = 123;
            this.txtLB_GetAverages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtLB_SetAverages
            // 
            this.txtLB_SetAverages.Location = new System.Drawing.Point(558, 19);
            this.txtLB_SetAverages.Name = "txtLB_SetAverages";
            this.txtLB_SetAverages.Size = new System.Drawing.Size(151, 20);
            this.txtLB_SetAverages.TabIndex = 122;
            this.txtLB_SetAverages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // btnLB_GetAverages
            // 
            this.btnLB_GetAverages.Location = new System.Drawing.Point(411, 56);
            this.btnLB_GetAverages.Name = "btnLB_GetAverages";
            this.btnLB_GetAverages.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetAverages.TabIndex = 121;
            this.btnLB_GetAverages.Text = "LB_GetAverages( )";
            this.btnLB_GetAverages.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetAverages.UseVisualStyleBackColor = true;
            this.btnLB_GetAverages.Click += new System.EventHandler(this.btnLB_GetAverages_Click);
            // 
            // lblLB_SetAverages
            // 
            this.lblLB_SetAverages.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetAverages.Location = new System.Drawing.Point(715, 17);
            this.lblLB_SetAverages.Name = "lblLB_SetAverages";
            this.lblLB_SetAverages.Size = new System.Drawing.Size(92, 23);
            this.lblLB_SetAverages.TabIndex = 120;
            this.lblLB_SetAverages.Text = "-";
            this.lblLB_SetAverages.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_SetAverages
            // 
            this.btnLB_SetAverages.Location = new System.Drawing.Point(411, 19);
            this.btnLB_SetAverages.Name = "btnLB_SetAverages";
            this.btnLB_SetAverages.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SetAverages.TabIndex = 119;
            this.btnLB_SetAverages.Text = "LB_SetAverages( )";
            this.btnLB_SetAverages.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetAverages.UseVisualStyleBackColor = true;
            this.btnLB_SetAverages.Click += new System.EventHandler(this.btnLB_SetAverages_Click);
            // 
            // txtLB_GetFrequency
            // 
            this.txtLB_GetFrequency.Location = new System.Drawing.Point(162, 205);
            this.txtLB_GetFrequency.Name = "txtLB_GetFrequency";
            this.txtLB_GetFrequency.Size = new System.Drawing.Size(151, 20);
            this.txtLB_GetFrequency.TabIndex = 116;
            this.txtLB_GetFrequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtLB_SetFrequency
            // 
            this.txtLB_SetFrequency.Location = new System.Drawing.Point(162, 167);
            this.txtLB_SetFrequency.Name = "txtLB_SetFrequency";
            this.txtLB_SetFrequency.Size = new System.Drawing.Size(151, 20);
            this.txtLB_SetFrequency.TabIndex = 115;
            this.txtLB_SetFrequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // lblLB_GetFrequency
            // 
            this.lblLB_GetFrequency.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetFrequency.Location = new System.Drawing.Point(317, 204);
            this.lblLB_GetFrequency.Name = "lblLB_GetFrequency";
            this.lblLB_GetFrequency.Size = new System.Drawing.Size(84, 23);
            this.lblLB_GetFrequency.TabIndex = 114;
            this.lblLB_GetFrequency.Text = "-";
            this.lblLB_GetFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetFrequency
            // 
            this.btnLB_GetFrequency.Location = new System.Drawing.Point(6, 204);
            this.btnLB_GetFrequency.Name = "btnLB_GetFrequency";
            this.btnLB_GetFrequency.Size = new System.Drawing.Size(151, 23);
            this.btnLB_GetFrequency.TabIndex = 113;
            this.btnLB_GetFrequency.Text = "LB_GetFrequency( )";
            this.btnLB_GetFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetFrequency.UseVisualStyleBackColor = true;
            this.btnLB_GetFrequency.Click += new System.EventHandler(this.btnLB_GetFrequency_Click);
            // 
            // btnLB_SetFrequency
            // 
            this.btnLB_SetFrequency.Location = new System.Drawing.Point(6, 164);
            this.btnLB_SetFrequency.Name = "btnLB_SetFrequency";
            this.btnLB_SetFrequency.Size = new System.Drawing.Size(151, 23);
            this.btnLB_SetFrequency.TabIndex = 112;
            this.btnLB_SetFrequency.Text = "LB_SetFrequency( )";
            this.btnLB_SetFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetFrequency.UseVisualStyleBackColor = true;
            this.btnLB_SetFrequency.Click += new System.EventHandler(this.btnLB_SetFrequency_Click);
            // 
            // cbLB_MeasurePulse
            // 
            this.cbLB_MeasurePulse.AutoSize = true;
            this.cbLB_MeasurePulse.Location = new System.Drawing.Point(631, 166);
            this.cbLB_MeasurePulse.Name = "cbLB_MeasurePulse";
            this.cbLB_MeasurePulse.Size = new System.Drawing.Size(48, 17);
            this.cbLB_MeasurePulse.TabIndex = 111;
            this.cbLB_MeasurePulse.Text = "Cont";
            this.cbLB_MeasurePulse.UseVisualStyleBackColor = true;
            this.cbLB_MeasurePulse.CheckedChanged += new System.EventHandler(this.cbLB_MeasurePulse_CheckedChanged);
            // 
            // lblLB_MeasurePulse
            // 
            this.lblLB_MeasurePulse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_MeasurePulse.Location = new System.Drawing.Point(410, 207);
            this.lblLB_MeasurePulse.Name = "lblLB_MeasurePulse";
            this.lblLB_MeasurePulse.Size = new System.Drawing.Size(468, 31);
            this.lblLB_MeasurePulse.TabIndex = 110;
            this.lblLB_MeasurePulse.Text = "-";
            this.lblLB_MeasurePulse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_MeasurePulse
            // 
            this.btnLB_MeasurePulse.Location = new System.Drawing.Point(410, 160);
            this.btnLB_MeasurePulse.Name = "btnLB_MeasurePulse";
            this.btnLB_MeasurePulse.Size = new System.Drawing.Size(141, 41);
            this.btnLB_MeasurePulse.TabIndex = 109;
            this.btnLB_MeasurePulse.Text = "LB_MeasurePulse( )";
            this.btnLB_MeasurePulse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_MeasurePulse.UseVisualStyleBackColor = true;
            this.btnLB_MeasurePulse.Click += new System.EventHandler(this.btnLB_MeasurePulse_Click);
            // 
            // cbLB_MeasureCW
            // 
            this.cbLB_MeasureCW.AutoSize = true;
            this.cbLB_MeasureCW.Location = new System.Drawing.Point(631, 98);
            this.cbLB_MeasureCW.Name = "cbLB_MeasureCW";
            this.cbLB_MeasureCW.Size = new System.Drawing.Size(48, 17);
            this.cbLB_MeasureCW.TabIndex = 108;
            this.cbLB_MeasureCW.Text = "Cont";
            this.cbLB_MeasureCW.UseVisualStyleBackColor = true;
            this.cbLB_MeasureCW.CheckedChanged += new System.EventHandler(this.cbLB_MeasureCW_CheckedChanged);
            // 
            // lblLB_MeasureCW
            // 
            this.lblLB_MeasureCW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_MeasureCW.Location = new System.Drawing.Point(410, 131);
            this.lblLB_MeasureCW.Name = "lblLB_MeasureCW";
            this.lblLB_MeasureCW.Size = new System.Drawing.Size(468, 22);
            this.lblLB_MeasureCW.TabIndex = 107;
            this.lblLB_MeasureCW.Text = "-";
            this.lblLB_MeasureCW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_MeasureCW
            // 
            this.btnLB_MeasureCW.Location = new System.Drawing.Point(410, 87);
            this.btnLB_MeasureCW.Name = "btnLB_MeasureCW";
            this.btnLB_MeasureCW.Size = new System.Drawing.Size(141, 41);
            this.btnLB_MeasureCW.TabIndex = 106;
            this.btnLB_MeasureCW.Text = "LB_MeasureCW( )";
            this.btnLB_MeasureCW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_MeasureCW.UseVisualStyleBackColor = true;
            this.btnLB_MeasureCW.Click += new System.EventHandler(this.btnLB_MeasureCW_Click);
            // 
            // lblLB_InitializeSensor_SN
            // 
            this.lblLB_InitializeSensor_SN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_InitializeSensor_SN.Location = new System.Drawing.Point(169, 71);
            this.lblLB_InitializeSensor_SN.Name = "lblLB_InitializeSensor_SN";
            this.lblLB_InitializeSensor_SN.Size = new System.Drawing.Size(92, 23);
            this.lblLB_InitializeSensor_SN.TabIndex = 61;
            this.lblLB_InitializeSensor_SN.Text = "-";
            this.lblLB_InitializeSensor_SN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_InitializeSensor_Addr
            // 
            this.lblLB_InitializeSensor_Addr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_InitializeSensor_Addr.Location = new System.Drawing.Point(169, 42);
            this.lblLB_InitializeSensor_Addr.Name = "lblLB_InitializeSensor_Addr";
            this.lblLB_InitializeSensor_Addr.Size = new System.Drawing.Size(92, 23);
            this.lblLB_InitializeSensor_Addr.TabIndex = 60;
            this.lblLB_InitializeSensor_Addr.Text = "-";
            this.lblLB_InitializeSensor_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_InitializeSensor_Idx
            // 
            this.lblLB_InitializeSensor_Idx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_InitializeSensor_Idx.Location = new System.Drawing.Point(169, 13);
            this.lblLB_InitializeSensor_Idx.Name = "lblLB_InitializeSensor_Idx";
            this.lblLB_InitializeSensor_Idx.Size = new System.Drawing.Size(92, 23);
            this.lblLB_InitializeSensor_Idx.TabIndex = 59;
            this.lblLB_InitializeSensor_Idx.Text = "-";
            this.lblLB_InitializeSensor_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_InitializeSensor_SN
            // 
            this.btnLB_InitializeSensor_SN.Location = new System.Drawing.Point(6, 71);
            this.btnLB_InitializeSensor_SN.Name = "btnLB_InitializeSensor_SN";
            this.btnLB_InitializeSensor_SN.Size = new System.Drawing.Size(151, 23);
            this.btnLB_InitializeSensor_SN.TabIndex = 57;
            this.btnLB_InitializeSensor_SN.Text = "LB_InitializeSensor_SN( )";
            this.btnLB_InitializeSensor_SN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_InitializeSensor_SN.UseVisualStyleBackColor = true;
            this.btnLB_InitializeSensor_SN.Click += new System.EventHandler(this.btnLB_InitializeSensor_SN_Click);
            // 
            // btnLB_InitializeSensor_Addr
            // 
            this.btnLB_InitializeSensor_Addr.Location = new System.Drawing.Point(6, 44);
            this.btnLB_InitializeSensor_Addr.Name = "btnLB_InitializeSensor_Addr";
            this.btnLB_InitializeSensor_Addr.Size = new System.Drawing.Size(151, 23);
            this.btnLB_InitializeSensor_Addr.TabIndex = 55;
            this.btnLB_InitializeSensor_Addr.Text = "LB_InitializeSensor_Addr( )";
            this.btnLB_InitializeSensor_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_InitializeSensor_Addr.UseVisualStyleBackColor = true;
            this.btnLB_InitializeSensor_Addr.Click += new System.EventHandler(this.btnLB_InitializeSensor_Addr_Click);
            // 
            // btnLB_InitializeSensor_Idx
            // 
            this.btnLB_InitializeSensor_Idx.Location = new System.Drawing.Point(6, 13);
            this.btnLB_InitializeSensor_Idx.Name = "btnLB_InitializeSensor_Idx";
            this.btnLB_InitializeSensor_Idx.Size = new System.Drawing.Size(151, 23);
            this.btnLB_InitializeSensor_Idx.TabIndex = 53;
            this.btnLB_InitializeSensor_Idx.Text = "LB_InitializeSensor_Idx( )";
            this.btnLB_InitializeSensor_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_InitializeSensor_Idx.UseVisualStyleBackColor = true;
            this.btnLB_InitializeSensor_Idx.Click += new System.EventHandler(this.btnLB_InitializeSensor_Idx_Click);
            // 
            // tabMeasSettings_1
            // 
            this.tabMeasSettings_1.Controls.Add(this.lblLB_SetResponse);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_SetPulseReference);
            this.tabMeasSettings_1.Controls.Add(this.cboLB_SetResponseEnabled);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_SetResponseEnabled);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_GetResponseEnabled);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_GetResponseEnabled);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_SetResponseEnabled);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_SetResponse);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_SetPulseReference);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_GetCWReference);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_GetCWReference);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_SetCWReference);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_SetCWReference);
            this.tabMeasSettings_1.Controls.Add(this.udLB_SetCWReference);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_GetOffset);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_GetOffset);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_SetOffset);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_SetOffset);
            this.tabMeasSettings_1.Controls.Add(this.udLB_SetOffset);
            this.tabMeasSettings_1.Controls.Add(this.cboLB_SetOffsetEnabled);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_SetOffsetEnabled);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_GetOffsetEnabled);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_GetOffsetEnabled);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_SetOffsetEnabled);
            this.tabMeasSettings_1.Controls.Add(this.btnGetDutyCyclePerCent);
            this.tabMeasSettings_1.Controls.Add(this.lblGetDutyCyclePerCent);
            this.tabMeasSettings_1.Controls.Add(this.cboSetDutyCycleEnabled);
            this.tabMeasSettings_1.Controls.Add(this.lblSetDutyCycleEnabled);
            this.tabMeasSettings_1.Controls.Add(this.lblGetDutyCycleEnabled);
            this.tabMeasSettings_1.Controls.Add(this.btnGetDutyCycleEnabled);
            this.tabMeasSettings_1.Controls.Add(this.btnSetDutyCycleEnabled);
            this.tabMeasSettings_1.Controls.Add(this.btnSetDutyCyclePerCent);
            this.tabMeasSettings_1.Controls.Add(this.lblSetDutyCyclePerCent);
            this.tabMeasSettings_1.Controls.Add(this.udSetDutyCyclePerCent);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_GetPulseCriteria);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_GetPulseCriteria);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_SetPulseCriteria);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_SetPulseCriteria);
            this.tabMeasSettings_1.Controls.Add(this.udLB_SetPulseCriteria);
            this.tabMeasSettings_1.Controls.Add(this.cboSetAutoPulseEnabled);
            this.tabMeasSettings_1.Controls.Add(this.lblSetAutoPulseEnabled);
            this.tabMeasSettings_1.Controls.Add(this.lblGetAutoPulseEnabled);
            this.tabMeasSettings_1.Controls.Add(this.btnGetAutoPulseEnabled);
            this.tabMeasSettings_1.Controls.Add(this.btnSetAutoPulseEnabled);
            this.tabMeasSettings_1.Controls.Add(this.cboLB_SetAntiAliasing);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_SetAntiAliasing);
            this.tabMeasSettings_1.Controls.Add(this.lblLB_GetAntiAliasing);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_GetAntiAliasing);
            this.tabMeasSettings_1.Controls.Add(this.btnLB_SetAntiAliasing);
            this.tabMeasSettings_1.Location = new System.Drawing.Point(4, 22);
            this.tabMeasSettings_1.Name = "tabMeasSettings_1";
            this.tabMeasSettings_1.Size = new System.Drawing.Size(935, 364);
            this.tabMeasSettings_1.TabIndex = 3;
            this.tabMeasSettings_1.Text = "Meas Criteria & Offsets";
            this.tabMeasSettings_1.UseVisualStyleBackColor = true;
            // 
            // lblLB_SetResponse
            // 
            this.lblLB_SetResponse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetResponse.Location = new System.Drawing.Point(559, 273);
            this.lblLB_SetResponse.Name = "lblLB_SetResponse";
            this.lblLB_SetResponse.Size = new System.Drawing.Size(161, 23);
            this.lblLB_SetResponse.TabIndex = 222;
            this.lblLB_SetResponse.Text = "-";
            this.lblLB_SetResponse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_SetPulseReference
            // 
            this.lblLB_SetPulseReference.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetPulseReference.Location = new System.Drawing.Point(559, 190);
            this.lblLB_SetPulseReference.Name = "lblLB_SetPulseReference";
            this.lblLB_SetPulseReference.Size = new System.Drawing.Size(161, 23);
            this.lblLB_SetPulseReference.TabIndex = 221;
            this.lblLB_SetPulseReference.Text = "-";
            this.lblLB_SetPulseReference.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // cboLB_SetResponseEnabled
            // 
            this.cboLB_SetResponseEnabled.FormattingEnabled = true;
            this.cboLB_SetResponseEnabled.Items.AddRange(new object[] {
            "ST_OFF",
            "ST_ON"});
            this.cboLB_SetResponseEnabled.Location = new System.Drawing.Point(532, 220);
            this.cboLB_SetResponseEnabled.Name = "cboLB_SetResponseEnabled";
            this.cboLB_SetResponseEnabled.Size = new System.Drawing.Size(92, 21);
            this.cboLB_SetResponseEnabled.TabIndex = 220;
            // 
            // lblLB_SetResponseEnabled
            // 
            this.lblLB_SetResponseEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetResponseEnabled.Location = new System.Drawing.Point(630, 219);
            this.lblLB_SetResponseEnabled.Name = "lblLB_SetResponseEnabled";
            this.lblLB_SetResponseEnabled.Size = new System.Drawing.Size(92, 23);
            this.lblLB_SetResponseEnabled.TabIndex = 219;
            this.lblLB_SetResponseEnabled.Text = "-";
            this.lblLB_SetResponseEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_GetResponseEnabled
            // 
            this.lblLB_GetResponseEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetResponseEnabled.Location = new System.Drawing.Point(532, 247);
            this.lblLB_GetResponseEnabled.Name = "lblLB_GetResponseEnabled";
            this.lblLB_GetResponseEnabled.Size = new System.Drawing.Size(190, 23);
            this.lblLB_GetResponseEnabled.TabIndex = 218;
            this.lblLB_GetResponseEnabled.Text = "-";
            this.lblLB_GetResponseEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetResponseEnabled
            // 
            this.btnLB_GetResponseEnabled.Location = new System.Drawing.Point(385, 245);
            this.btnLB_GetResponseEnabled.Name = "btnLB_GetResponseEnabled";
            this.btnLB_GetResponseEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetResponseEnabled.TabIndex = 217;
            this.btnLB_GetResponseEnabled.Text = "LB_GetResponseEnabled";
            this.btnLB_GetResponseEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetResponseEnabled.UseVisualStyleBackColor = true;
            this.btnLB_GetResponseEnabled.Click += new System.EventHandler(this.btnLB_GetResponseEnabled_Click);
            // 
            // btnLB_SetResponseEnabled
            // 
            this.btnLB_SetResponseEnabled.Location = new System.Drawing.Point(385, 219);
            this.btnLB_SetResponseEnabled.Name = "btnLB_SetResponseEnabled";
            this.btnLB_SetResponseEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SetResponseEnabled.TabIndex = 216;
            this.btnLB_SetResponseEnabled.Text = "LB_SetResponseEnabled";
            this.btnLB_SetResponseEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetResponseEnabled.UseVisualStyleBackColor = true;
            this.btnLB_SetResponseEnabled.Click += new System.EventHandler(this.btnLB_SetResponseEnabled_Click);
            // 
            // btnLB_SetResponse
            // 
            this.btnLB_SetResponse.Location = new System.Drawing.Point(385, 273);
            this.btnLB_SetResponse.Name = "btnLB_SetResponse";
            this.btnLB_SetResponse.Size = new System.Drawing.Size(168, 23);
            this.btnLB_SetResponse.TabIndex = 215;
            this.btnLB_SetResponse.Text = "LB_Get(Set)Response...";
            this.btnLB_SetResponse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetResponse.UseVisualStyleBackColor = true;
            this.btnLB_SetResponse.Click += new System.EventHandler(this.btnLB_SetResponse_Click);
            // 
            // btnLB_SetPulseReference
            // 
            this.btnLB_SetPulseReference.Location = new System.Drawing.Point(385, 190);
            this.btnLB_SetPulseReference.Name = "btnLB_SetPulseReference";
            this.btnLB_SetPulseReference.Size = new System.Drawing.Size(168, 23);
            this.btnLB_SetPulseReference.TabIndex = 214;
            this.btnLB_SetPulseReference.Text = "LB_Get(Set)PulseReference...";
            this.btnLB_SetPulseReference.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetPulseReference.UseVisualStyleBackColor = true;
            this.btnLB_SetPulseReference.Click += new System.EventHandler(this.btnLB_SetPulseReference_Click);
            // 
            // btnLB_GetCWReference
            // 
            this.btnLB_GetCWReference.Location = new System.Drawing.Point(385, 160);
            this.btnLB_GetCWReference.Name = "btnLB_GetCWReference";
            this.btnLB_GetCWReference.Size = new System.Drawing.Size(141, 24);
            this.btnLB_GetCWReference.TabIndex = 213;
            this.btnLB_GetCWReference.Text = "LB_GetCWReference";
            this.btnLB_GetCWReference.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetCWReference.UseVisualStyleBackColor = true;
            this.btnLB_GetCWReference.Click += new System.EventHandler(this.btnLB_GetCWReference_Click);
            // 
            // lblLB_GetCWReference
            // 
            this.lblLB_GetCWReference.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetCWReference.Location = new System.Drawing.Point(532, 160);
            this.lblLB_GetCWReference.Name = "lblLB_GetCWReference";
            this.lblLB_GetCWReference.Size = new System.Drawing.Size(188, 24);
            this.lblLB_GetCWReference.TabIndex = 212;
            this.lblLB_GetCWReference.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_SetCWReference
            // 
            this.btnLB_SetCWReference.Location = new System.Drawing.Point(385, 130);
            this.btnLB_SetCWReference.Name = "btnLB_SetCWReference";
            this.btnLB_SetCWReference.Size = new System.Drawing.Size(141, 24);
            this.btnLB_SetCWReference.TabIndex = 211;
            this.btnLB_SetCWReference.Text = "LB_SetCWReference";
            this.btnLB_SetCWReference.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetCWReference.UseVisualStyleBackColor = true;
            this.btnLB_SetCWReference.Click += new System.EventHandler(this.btnLB_SetCWReference_Click);
            // 
            // lblLB_SetCWReference
            // 
            this.lblLB_SetCWReference.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetCWReference.Location = new System.Drawing.Point(617, 130);
            this.lblLB_SetCWReference.Name = "lblLB_SetCWReference";
            this.lblLB_SetCWReference.Size = new System.Drawing.Size(103, 24);
            this.lblLB_SetCWReference.TabIndex = 210;
            this.lblLB_SetCWReference.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udLB_SetCWReference
            // 
            this.udLB_SetCWReference.DecimalPlaces = 1;
            this.udLB_SetCWReference.Increment = new decimal(new int[] {
            5,
            0,
            0,
            65536});
            this.udLB_SetCWReference.Location = new System.Drawing.Point(532, 132);
            this.udLB_SetCWReference.Maximum = new decimal(new int[] {
            210,
            0,
            0,
            0});
            this.udLB_SetCWReference.Minimum = new decimal(new int[] {
            210,
            0,
            0,
            -2147483648});
            this.udLB_SetCWReference.Name = "udLB_SetCWReference";
            this.udLB_SetCWReference.Size = new System.Drawing.Size(79, 20);
            this.udLB_SetCWReference.TabIndex = 209;
            // 
            // btnLB_GetOffset
            // 
            this.btnLB_GetOffset.Location = new System.Drawing.Point(385, 100);
            this.btnLB_GetOffset.Name = "btnLB_GetOffset";
            this.btnLB_GetOffset.Size = new System.Drawing.Size(141, 24);
            this.btnLB_GetOffset.TabIndex = 208;
            this.btnLB_GetOffset.Text = "LB_GetOffset";
            this.btnLB_GetOffset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetOffset.UseVisualStyleBackColor = true;
            this.btnLB_GetOffset.Click += new System.EventHandler(this.btnLB_GetOffset_Click);
            // 
            // lblLB_GetOffset
            // 
            this.lblLB_GetOffset.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetOffset.Location = new System.Drawing.Point(532, 100);
            this.lblLB_GetOffset.Name = "lblLB_GetOffset";
            this.lblLB_GetOffset.Size = new System.Drawing.Size(188, 24);
            this.lblLB_GetOffset.TabIndex = 207;
            this.lblLB_GetOffset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_SetOffset
            // 
            this.btnLB_SetOffset.Location = new System.Drawing.Point(385, 70);
            this.btnLB_SetOffset.Name = "btnLB_SetOffset";
            this.btnLB_SetOffset.Size = new System.Drawing.Size(141, 24);
            this.btnLB_SetOffset.TabIndex = 206;
            this.btnLB_SetOffset.Text = "LB_SetOffset";
            this.btnLB_SetOffset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetOffset.UseVisualStyleBackColor = true;
            this.btnLB_SetOffset.Click += new System.EventHandler(this.btnLB_SetOffset_Click);
            // 
            // lblLB_SetOffset
            // 
            this.lblLB_SetOffset.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetOffset.Location = new System.Drawing.Point(617, 70);
            this.lblLB_SetOffset.Name = "lblLB_SetOffset";
            this.lblLB_SetOffset.Size = new System.Drawing.Size(103, 24);
            this.lblLB_SetOffset.TabIndex = 205;
            this.lblLB_SetOffset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udLB_SetOffset
            // 
            this.udLB_SetOffset.DecimalPlaces = 1;
            this.udLB_SetOffset.Increment = new decimal(new int[] {
            5,
            0,
            0,
            65536});
            this.udLB_SetOffset.Location = new System.Drawing.Point(532, 72);
            this.udLB_SetOffset.Maximum = new decimal(new int[] {
            210,
            0,
            0,
            0});
            this.udLB_SetOffset.Minimum = new decimal(new int[] {
            210,
            0,
            0,
            -2147483648});
            this.udLB_SetOffset.Name = "udLB_SetOffset";
            this.udLB_SetOffset.Size = new System.Drawing.Size(79, 20);
            this.udLB_SetOffset.TabIndex = 204;
            // 
            // cboLB_SetOffsetEnabled
            // 
            this.cboLB_SetOffsetEnabled.FormattingEnabled = true;
            this.cboLB_SetOffsetEnabled.Items.AddRange(new object[] {
            "ST_OFF",
            "ST_ON"});
            this.cboLB_SetOffsetEnabled.Location = new System.Drawing.Point(532, 15);
            this.cboLB_SetOffsetEnabled.Name = "cboLB_SetOffsetEnabled";
            this.cboLB_SetOffsetEnabled.Size = new System.Drawing.Size(92, 21);
            this.cboLB_SetOffsetEnabled.TabIndex = 203;
            // 
            // lblLB_SetOffsetEnabled
            // 
            this.lblLB_SetOffsetEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetOffsetEnabled.Location = new System.Drawing.Point(630, 14);
            this.lblLB_SetOffsetEnabled.Name = "lblLB_SetOffsetEnabled";
            this.lblLB_SetOffsetEnabled.Size = new System.Drawing.Size(92, 23);
            this.lblLB_SetOffsetEnabled.TabIndex = 202;
            this.lblLB_SetOffsetEnabled.Text = "-";
            this.lblLB_SetOffsetEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_GetOffsetEnabled
            // 
            this.lblLB_GetOffsetEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetOffsetEnabled.Location = new System.Drawing.Point(532, 42);
            this.lblLB_GetOffsetEnabled.Name = "lblLB_GetOffsetEnabled";
            this.lblLB_GetOffsetEnabled.Size = new System.Drawing.Size(190, 23);
            this.lblLB_GetOffsetEnabled.TabIndex = 201;
            this.lblLB_GetOffsetEnabled.Text = "-";
            this.lblLB_GetOffsetEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetOffsetEnabled
            // 
            this.btnLB_GetOffsetEnabled.Location = new System.Drawing.Point(385, 40);
            this.btnLB_GetOffsetEnabled.Name = "btnLB_GetOffsetEnabled";
            this.btnLB_GetOffsetEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetOffsetEnabled.TabIndex = 200;
            this.btnLB_GetOffsetEnabled.Text = "LB_GetOffsetEnabled";
            this.btnLB_GetOffsetEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetOffsetEnabled.UseVisualStyleBackColor = true;
            this.btnLB_GetOffsetEnabled.Click += new System.EventHandler(this.btnLB_GetOffsetEnabled_Click);
            // 
            // btnLB_SetOffsetEnabled
            // 
            this.btnLB_SetOffsetEnabled.Location = new System.Drawing.Point(385, 14);
            this.btnLB_SetOffsetEnabled.Name = "btnLB_SetOffsetEnabled";
            this.btnLB_SetOffsetEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SetOffsetEnabled.TabIndex = 199;
            this.btnLB_SetOffsetEnabled.Text = "LB_SetOffsetEnabled";
            this.btnLB_SetOffsetEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetOffsetEnabled.UseVisualStyleBackColor = true;
            this.btnLB_SetOffsetEnabled.Click += new System.EventHandler(this.btnLB_SetOffsetEnabled_Click);
            // 
            // btnGetDutyCyclePerCent
            // 
            this.btnGetDutyCyclePerCent.Location = new System.Drawing.Point(6, 270);
            this.btnGetDutyCyclePerCent.Name = "btnGetDutyCyclePerCent";
            this.btnGetDutyCyclePerCent.Size = new System.Drawing.Size(141, 24);
            this.btnGetDutyCyclePerCent.TabIndex = 198;
            this.btnGetDutyCyclePerCent.Text = "LB_GetDutyCyclePerCent";
            this.btnGetDutyCyclePerCent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetDutyCyclePerCent.UseVisualStyleBackColor = true;
            this.btnGetDutyCyclePerCent.Click += new System.EventHandler(this.btnGetDutyCyclePerCent_Click);
            // 
            // lblGetDutyCyclePerCent
            // 
            this.lblGetDutyCyclePerCent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetDutyCyclePerCent.Location = new System.Drawing.Point(153, 270);
            this.lblGetDutyCyclePerCent.Name = "lblGetDutyCyclePerCent";
            this.lblGetDutyCyclePerCent.Size = new System.Drawing.Size(188, 24);
            this.lblGetDutyCyclePerCent.TabIndex = 197;
            this.lblGetDutyCyclePerCent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // cboSetDutyCycleEnabled
            // 
            this.cboSetDutyCycleEnabled.FormattingEnabled = true;
            this.cboSetDutyCycleEnabled.Items.AddRange(new object[] {
            "ST_OFF",
            "ST_ON"});
            this.cboSetDutyCycleEnabled.Location = new System.Drawing.Point(153, 185);
            this.cboSetDutyCycleEnabled.Name = "cboSetDutyCycleEnabled";
            this.cboSetDutyCycleEnabled.Size = new System.Drawing.Size(92, 21);
            this.cboSetDutyCycleEnabled.TabIndex = 196;
            // 
            // lblSetDutyCycleEnabled
            // 
            this.lblSetDutyCycleEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetDutyCycleEnabled.Location = new System.Drawing.Point(251, 184);
            this.lblSetDutyCycleEnabled.Name = "lblSetDutyCycleEnabled";
            this.lblSetDutyCycleEnabled.Size = new System.Drawing.Size(92, 23);
            this.lblSetDutyCycleEnabled.TabIndex = 195;
            this.lblSetDutyCycleEnabled.Text = "-";
            this.lblSetDutyCycleEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblGetDutyCycleEnabled
            // 
            this.lblGetDutyCycleEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetDutyCycleEnabled.Location = new System.Drawing.Point(153, 212);
            this.lblGetDutyCycleEnabled.Name = "lblGetDutyCycleEnabled";
            this.lblGetDutyCycleEnabled.Size = new System.Drawing.Size(190, 23);
            this.lblGetDutyCycleEnabled.TabIndex = 194;
            this.lblGetDutyCycleEnabled.Text = "-";
            this.lblGetDutyCycleEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetDutyCycleEnabled
            // 
            this.btnGetDutyCycleEnabled.Location = new System.Drawing.Point(6, 212);
            this.btnGetDutyCycleEnabled.Name = "btnGetDutyCycleEnabled";
            this.btnGetDutyCycleEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnGetDutyCycleEnabled.TabIndex = 193;
            this.btnGetDutyCycleEnabled.Text = "LB_GetDutyCycleEnabled";
            this.btnGetDutyCycleEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetDutyCycleEnabled.UseVisualStyleBackColor = true;
            this.btnGetDutyCycleEnabled.Click += new System.EventHandler(this.btnGetDutyCycleEnabled_Click);
            // 
            // btnSetDutyCycleEnabled
            // 
            this.btnSetDutyCycleEnabled.Location = new System.Drawing.Point(6, 184);
            this.btnSetDutyCycleEnabled.Name = "btnSetDutyCycleEnabled";
            this.btnSetDutyCycleEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnSetDutyCycleEnabled.TabIndex = 192;
            this.btnSetDutyCycleEnabled.Text = "LB_SetDutyCycleEnabled";
            this.btnSetDutyCycleEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetDutyCycleEnabled.UseVisualStyleBackColor = true;
            this.btnSetDutyCycleEnabled.Click += new System.EventHandler(this.btnSetDutyCycleEnabled_Click);
            // 
            // btnSetDutyCyclePerCent
            // 
            this.btnSetDutyCyclePerCent.Location = new System.Drawing.Point(6, 241);
            this.btnSetDutyCyclePerCent.Name = "btnSetDutyCyclePerCent";
            this.btnSetDutyCyclePerCent.Size = new System.Drawing.Size(141, 23);
            this.btnSetDutyCyclePerCent.TabIndex = 188;
            this.btnSetDutyCyclePerCent.Text = "LB_SetDutyCyclePerCent";
            this.btnSetDutyCyclePerCent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetDutyCyclePerCent.UseVisualStyleBackColor = true;
            this.btnSetDutyCyclePerCent.Click += new System.EventHandler(this.btnSetDutyCyclePerCent_Click);
            // 
            // lblSetDutyCyclePerCent
            // 
            this.lblSetDutyCyclePerCent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetDutyCyclePerCent.Location = new System.Drawing.Point(251, 241);
            this.lblSetDutyCyclePerCent.Name = "lblSetDutyCyclePerCent";
            this.lblSetDutyCyclePerCent.Size = new System.Drawing.Size(92, 23);
            this.lblSetDutyCyclePerCent.TabIndex = 187;
            this.lblSetDutyCyclePerCent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udSetDutyCyclePerCent
            // 
            this.udSetDutyCyclePerCent.DecimalPlaces = 2;
            this.udSetDutyCyclePerCent.Increment = new decimal(new int[] {
            1,
            0,
            0,
            131072});
            this.udSetDutyCyclePerCent.Location = new System.Drawing.Point(153, 242);
            this.udSetDutyCyclePerCent.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.udSetDutyCyclePerCent.Name = "udSetDutyCyclePerCent";
            this.udSetDutyCyclePerCent.Size = new System.Drawing.Size(92, 20);
            this.udSetDutyCyclePerCent.TabIndex = 186;
            this.udSetDutyCyclePerCent.Value = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            // 
            // btnLB_GetPulseCriteria
            // 
            this.btnLB_GetPulseCriteria.Location = new System.Drawing.Point(6, 154);
            this.btnLB_GetPulseCriteria.Name = "btnLB_GetPulseCriteria";
            this.btnLB_GetPulseCriteria.Size = new System.Drawing.Size(141, 24);
            this.btnLB_GetPulseCriteria.TabIndex = 179;
            this.btnLB_GetPulseCriteria.Text = "LB_GetPulseCriteria";
            this.btnLB_GetPulseCriteria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetPulseCriteria.UseVisualStyleBackColor = true;
            this.btnLB_GetPulseCriteria.Click += new System.EventHandler(this.btnLB_GetPulseCriteria_Click);
            // 
            // lblLB_GetPulseCriteria
            // 
            this.lblLB_GetPulseCriteria.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetPulseCriteria.Location = new System.Drawing.Point(153, 154);
            this.lblLB_GetPulseCriteria.Name = "lblLB_GetPulseCriteria";
            this.lblLB_GetPulseCriteria.Size = new System.Drawing.Size(188, 24);
            this.lblLB_GetPulseCriteria.TabIndex = 178;
            this.lblLB_GetPulseCriteria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_SetPulseCriteria
            // 
            this.btnLB_SetPulseCriteria.Location = new System.Drawing.Point(6, 124);
            this.btnLB_SetPulseCriteria.Name = "btnLB_SetPulseCriteria";
            this.btnLB_SetPulseCriteria.Size = new System.Drawing.Size(141, 24);
            this.btnLB_SetPulseCriteria.TabIndex = 176;
            this.btnLB_SetPulseCriteria.Text = "LB_LB_SetPulseCriteria";
            this.btnLB_SetPulseCriteria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetPulseCriteria.UseVisualStyleBackColor = true;
            this.btnLB_SetPulseCriteria.Click += new System.EventHandler(this.btnLB_SetPulseCriteria_Click);
            // 
            // lblLB_SetPulseCriteria
            // 
            this.lblLB_SetPulseCriteria.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetPulseCriteria.Location = new System.Drawing.Point(238, 124);
            this.lblLB_SetPulseCriteria.Name = "lblLB_SetPulseCriteria";
            this.lblLB_SetPulseCriteria.Size = new System.Drawing.Size(103, 24);
            this.lblLB_SetPulseCriteria.TabIndex = 175;
            this.lblLB_SetPulseCriteria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udLB_SetPulseCriteria
            // 
            this.udLB_SetPulseCriteria.DecimalPlaces = 1;
            this.udLB_SetPulseCriteria.Increment = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.udLB_SetPulseCriteria.Location = new System.Drawing.Point(153, 126);
            this.udLB_SetPulseCriteria.Maximum = new decimal(new int[] {
            20,
            0,
            0,
            0});
            this.udLB_SetPulseCriteria.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.udLB_SetPulseCriteria.Name = "udLB_SetPulseCriteria";
            this.udLB_SetPulseCriteria.Size = new System.Drawing.Size(79, 20);
            this.udLB_SetPulseCriteria.TabIndex = 174;
            this.udLB_SetPulseCriteria.Value = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            // 
            // cboSetAutoPulseEnabled
            // 
            this.cboSetAutoPulseEnabled.FormattingEnabled = true;
            this.cboSetAutoPulseEnabled.Items.AddRange(new object[] {
            "ST_OFF",
            "ST_ON"});
            this.cboSetAutoPulseEnabled.Location = new System.Drawing.Point(153, 69);
            this.cboSetAutoPulseEnabled.Name = "cboSetAutoPulseEnabled";
            this.cboSetAutoPulseEnabled.Size = new System.Drawing.Size(92, 21);
            this.cboSetAutoPulseEnabled.TabIndex = 173;
            // 
            // lblSetAutoPulseEnabled
            // 
            this.lblSetAutoPulseEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetAutoPulseEnabled.Location = new System.Drawing.Point(251, 68);
            this.lblSetAutoPulseEnabled.Name = "lblSetAutoPulseEnabled";
            this.lblSetAutoPulseEnabled.Size = new System.Drawing.Size(92, 23);
            this.lblSetAutoPulseEnabled.TabIndex = 172;
            this.lblSetAutoPulseEnabled.Text = "-";
            this.lblSetAutoPulseEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblGetAutoPulseEnabled
            // 
            this.lblGetAutoPulseEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetAutoPulseEnabled.Location = new System.Drawing.Point(153, 96);
            this.lblGetAutoPulseEnabled.Name = "lblGetAutoPulseEnabled";
            this.lblGetAutoPulseEnabled.Size = new System.Drawing.Size(190, 23);
            this.lblGetAutoPulseEnabled.TabIndex = 171;
            this.lblGetAutoPulseEnabled.Text = "-";
            this.lblGetAutoPulseEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetAutoPulseEnabled
            // 
            this.btnGetAutoPulseEnabled.Location = new System.Drawing.Point(6, 96);
            this.btnGetAutoPulseEnabled.Name = "btnGetAutoPulseEnabled";
            this.btnGetAutoPulseEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnGetAutoPulseEnabled.TabIndex = 170;
            this.btnGetAutoPulseEnabled.Text = "LB_GetAutoPulseEnabled";
            this.btnGetAutoPulseEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetAutoPulseEnabled.UseVisualStyleBackColor = true;
            this.btnGetAutoPulseEnabled.Click += new System.EventHandler(this.btnGetAutoPulseEnabled_Click);
            // 
            // btnSetAutoPulseEnabled
            // 
            this.btnSetAutoPulseEnabled.Location = new System.Drawing.Point(6, 68);
            this.btnSetAutoPulseEnabled.Name = "btnSetAutoPulseEnabled";
            this.btnSetAutoPulseEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnSetAutoPulseEnabled.TabIndex = 169;
            this.btnSetAutoPulseEnabled.Text = "LB_SetAutoPulseEnabled";
            this.btnSetAutoPulseEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetAutoPulseEnabled.UseVisualStyleBackColor = true;
            this.btnSetAutoPulseEnabled.Click += new System.EventHandler(this.btnSetAutoPulseEnabled_Click);
            // 
            // cboLB_SetAntiAliasing
            // 
            this.cboLB_SetAntiAliasing.FormattingEnabled = true;
            this.cboLB_SetAntiAliasing.Items.AddRange(new object[] {
            "ST_OFF",
            "ST_ON"});
            this.cboLB_SetAntiAliasing.Location = new System.Drawing.Point(153, 14);
            this.cboLB_SetAntiAliasing.Name = "cboLB_SetAntiAliasing";
            this.cboLB_SetAntiAliasing.Size = new System.Drawing.Size(92, 21);
            this.cboLB_SetAntiAliasing.TabIndex = 168;
            // 
            // lblLB_SetAntiAliasing
            // 
            this.lblLB_SetAntiAliasing.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetAntiAliasing.Location = new System.Drawing.Point(251, 13);
            this.lblLB_SetAntiAliasing.Name = "lblLB_SetAntiAliasing";
            this.lblLB_SetAntiAliasing.Size = new System.Drawing.Size(92, 23);
            this.lblLB_SetAntiAliasing.TabIndex = 115;
            this.lblLB_SetAntiAliasing.Text = "-";
            this.lblLB_SetAntiAliasing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_GetAntiAliasing
            // 
            this.lblLB_GetAntiAliasing.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetAntiAliasing.Location = new System.Drawing.Point(153, 41);
            this.lblLB_GetAntiAliasing.Name = "lblLB_GetAntiAliasing";
            this.lblLB_GetAntiAliasing.Size = new System.Drawing.Size(190, 22);
            this.lblLB_GetAntiAliasing.TabIndex = 114;
            this.lblLB_GetAntiAliasing.Text = "-";
            this.lblLB_GetAntiAliasing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetAntiAliasing
            // 
            this.btnLB_GetAntiAliasing.Location = new System.Drawing.Point(6, 41);
            this.btnLB_GetAntiAliasing.Name = "btnLB_GetAntiAliasing";
            this.btnLB_GetAntiAliasing.Size = new System.Drawing.Size(141, 22);
            this.btnLB_GetAntiAliasing.TabIndex = 112;
            this.btnLB_GetAntiAliasing.Text = "LB_GetAntiAliasing";
            this.btnLB_GetAntiAliasing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetAntiAliasing.UseVisualStyleBackColor = true;
            this.btnLB_GetAntiAliasing.Click += new System.EventHandler(this.btnLB_GetAntiAliasing_Click);
            // 
            // btnLB_SetAntiAliasing
            // 
            this.btnLB_SetAntiAliasing.Location = new System.Drawing.Point(6, 13);
            this.btnLB_SetAntiAliasing.Name = "btnLB_SetAntiAliasing";
            this.btnLB_SetAntiAliasing.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SetAntiAliasing.TabIndex = 111;
            this.btnLB_SetAntiAliasing.Text = "LB_SetAntiAliasing";
            this.btnLB_SetAntiAliasing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetAntiAliasing.UseVisualStyleBackColor = true;
            this.btnLB_SetAntiAliasing.Click += new System.EventHandler(this.btnLB_SetAntiAliasing_Click);
            // 
            // tabLimits
            // 
            this.tabLimits.Controls.Add(this.lblGetDoubleSidedLimit_Rslt);
            this.tabLimits.Controls.Add(this.cboLB_SetDoubleSidedLimit_Rule);
            this.tabLimits.Controls.Add(this.cboSetSingleSidedLimit_Rule);
            this.tabLimits.Controls.Add(this.lblLB_GetLimitEnabled_State);
            this.tabLimits.Controls.Add(this.cboLB_SetLimitEnabled_State);
            this.tabLimits.Controls.Add(this.lblLB_GetLimitEnabled_Rslt);
            this.tabLimits.Controls.Add(this.lblLB_SetLimitEnabled_Rslt);
            this.tabLimits.Controls.Add(this.btnLB_GetLimitEnabled);
            this.tabLimits.Controls.Add(this.btnLB_SetLimitEnabled);
            this.tabLimits.Controls.Add(this.lblLB_SetDoubleSidedLimit);
            this.tabLimits.Controls.Add(this.lblGetDoubleSidedLimit);
            this.tabLimits.Controls.Add(this.btnSetDoubleSidedLimit);
            this.tabLimits.Controls.Add(this.btnGetDoubleSidedLimit);
            this.tabLimits.Controls.Add(this.btnSetSingleSidedLimit);
            this.tabLimits.Controls.Add(this.lblSetSingleSidedLimit);
            this.tabLimits.Controls.Add(this.udSetSingleSidedLimit);
            this.tabLimits.Controls.Add(this.udLB_SetDoubleSidedLimit_Lower);
            this.tabLimits.Controls.Add(this.udLB_SetDoubleSidedLimit_Upper);
            this.tabLimits.Controls.Add(this.btnLB_GetSingleSidedLimit);
            this.tabLimits.Controls.Add(this.lblGetSingleSidedLimit);
            this.tabLimits.Location = new System.Drawing.Point(4, 22);
            this.tabLimits.Name = "tabLimits";
            this.tabLimits.Size = new System.Drawing.Size(935, 364);
            this.tabLimits.TabIndex = 2;
            this.tabLimits.Text = "Limits";
            this.tabLimits.UseVisualStyleBackColor = true;
            // 
            // lblGetDoubleSidedLimit_Rslt
            // 
            this.lblGetDoubleSidedLimit_Rslt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetDoubleSidedLimit_Rslt.Location = new System.Drawing.Point(356, 186);
            this.lblGetDoubleSidedLimit_Rslt.Name = "lblGetDoubleSidedLimit_Rslt";
            this.lblGetDoubleSidedLimit_Rslt.Size = new System.Drawing.Size(92, 23);
            this.lblGetDoubleSidedLimit_Rslt.TabIndex = 171;
            this.lblGetDoubleSidedLimit_Rslt.Text = "-";
            this.lblGetDoubleSidedLimit_Rslt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // cboLB_SetDoubleSidedLimit_Rule
            // 
            this.cboLB_SetDoubleSidedLimit_Rule.FormattingEnabled = true;
            this.cboLB_SetDoubleSidedLimit_Rule.Items.AddRange(new object[] {
            "BETWEEN_EXC",
            "BETWEEN_INC",
            "OUTSIDE_EXC",
            "OUTSIDE_INC"});
            this.cboLB_SetDoubleSidedLimit_Rule.Location = new System.Drawing.Point(261, 130);
            this.cboLB_SetDoubleSidedLimit_Rule.Name = "cboLB_SetDoubleSidedLimit_Rule";
            this.cboLB_SetDoubleSidedLimit_Rule.Size = new System.Drawing.Size(92, 21);
            this.cboLB_SetDoubleSidedLimit_Rule.TabIndex = 170;
            // 
            // cboSetSingleSidedLimit_Rule
            // 
            this.cboSetSingleSidedLimit_Rule.FormattingEnabled = true;
            this.cboSetSingleSidedLimit_Rule.Items.AddRange(new object[] {
            "PASS_LT",
            "PASS_LTE",
            "PASS_GT",
            "PASS_GTE"});
            this.cboSetSingleSidedLimit_Rule.Location = new System.Drawing.Point(261, 101);
            this.cboSetSingleSidedLimit_Rule.Name = "cboSetSingleSidedLimit_Rule";
            this.cboSetSingleSidedLimit_Rule.Size = new System.Drawing.Size(92, 21);
            this.cboSetSingleSidedLimit_Rule.TabIndex = 169;
            // 
            // lblLB_GetLimitEnabled_State
            // 
            this.lblLB_GetLimitEnabled_State.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetLimitEnabled_State.Location = new System.Drawing.Point(163, 42);
            this.lblLB_GetLimitEnabled_State.Name = "lblLB_GetLimitEnabled_State";
            this.lblLB_GetLimitEnabled_State.Size = new System.Drawing.Size(92, 24);
            this.lblLB_GetLimitEnabled_State.TabIndex = 168;
            this.lblLB_GetLimitEnabled_State.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // cboLB_SetLimitEnabled_State
            // 
            this.cboLB_SetLimitEnabled_State.FormattingEnabled = true;
            this.cboLB_SetLimitEnabled_State.Items.AddRange(new object[] {
            "LIMITS_OFF",
            "SINGLE_SIDED",
            "DOUBLE_SIDED"});
            this.cboLB_SetLimitEnabled_State.Location = new System.Drawing.Point(163, 13);
            this.cboLB_SetLimitEnabled_State.Name = "cboLB_SetLimitEnabled_State";
            this.cboLB_SetLimitEnabled_State.Size = new System.Drawing.Size(92, 21);
            this.cboLB_SetLimitEnabled_State.TabIndex = 167;
            // 
            // lblLB_GetLimitEnabled_Rslt
            // 
            this.lblLB_GetLimitEnabled_Rslt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_GetLimitEnabled_Rslt.Location = new System.Drawing.Point(259, 42);
            this.lblLB_GetLimitEnabled_Rslt.Name = "lblLB_GetLimitEnabled_Rslt";
            this.lblLB_GetLimitEnabled_Rslt.Size = new System.Drawing.Size(92, 24);
            this.lblLB_GetLimitEnabled_Rslt.TabIndex = 166;
            this.lblLB_GetLimitEnabled_Rslt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblLB_SetLimitEnabled_Rslt
            // 
            this.lblLB_SetLimitEnabled_Rslt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetLimitEnabled_Rslt.Location = new System.Drawing.Point(259, 13);
            this.lblLB_SetLimitEnabled_Rslt.Name = "lblLB_SetLimitEnabled_Rslt";
            this.lblLB_SetLimitEnabled_Rslt.Size = new System.Drawing.Size(92, 24);
            this.lblLB_SetLimitEnabled_Rslt.TabIndex = 165;
            this.lblLB_SetLimitEnabled_Rslt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_GetLimitEnabled
            // 
            this.btnLB_GetLimitEnabled.Location = new System.Drawing.Point(16, 42);
            this.btnLB_GetLimitEnabled.Name = "btnLB_GetLimitEnabled";
            this.btnLB_GetLimitEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetLimitEnabled.TabIndex = 164;
            this.btnLB_GetLimitEnabled.Text = "LB_GetLimitEnabled";
            this.btnLB_GetLimitEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetLimitEnabled.UseVisualStyleBackColor = true;
            this.btnLB_GetLimitEnabled.Click += new System.EventHandler(this.btnLB_GetLimitEnabled_Click);
            // 
            // btnLB_SetLimitEnabled
            // 
            this.btnLB_SetLimitEnabled.Location = new System.Drawing.Point(16, 13);
            this.btnLB_SetLimitEnabled.Name = "btnLB_SetLimitEnabled";
            this.btnLB_SetLimitEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SetLimitEnabled.TabIndex = 163;
            this.btnLB_SetLimitEnabled.Text = "LB_SetLimitEnabled";
            this.btnLB_SetLimitEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetLimitEnabled.UseVisualStyleBackColor = true;
            this.btnLB_SetLimitEnabled.Click += new System.EventHandler(this.btnLB_SetLimitEnabled_Click);
            // 
            // lblLB_SetDoubleSidedLimit
            // 
            this.lblLB_SetDoubleSidedLimit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetDoubleSidedLimit.Location = new System.Drawing.Point(356, 129);
            this.lblLB_SetDoubleSidedLimit.Name = "lblLB_SetDoubleSidedLimit";
            this.lblLB_SetDoubleSidedLimit.Size = new System.Drawing.Size(92, 23);
            this.lblLB_SetDoubleSidedLimit.TabIndex = 162;
            this.lblLB_SetDoubleSidedLimit.Text = "-";
            this.lblLB_SetDoubleSidedLimit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblGetDoubleSidedLimit
            // 
            this.lblGetDoubleSidedLimit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetDoubleSidedLimit.Location = new System.Drawing.Point(163, 186);
            this.lblGetDoubleSidedLimit.Name = "lblGetDoubleSidedLimit";
            this.lblGetDoubleSidedLimit.Size = new System.Drawing.Size(190, 47);
            this.lblGetDoubleSidedLimit.TabIndex = 159;
            this.lblGetDoubleSidedLimit.Text = "-";
            this.lblGetDoubleSidedLimit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnSetDoubleSidedLimit
            // 
            this.btnSetDoubleSidedLimit.Location = new System.Drawing.Point(16, 129);
            this.btnSetDoubleSidedLimit.Name = "btnSetDoubleSidedLimit";
            this.btnSetDoubleSidedLimit.Size = new System.Drawing.Size(141, 23);
            this.btnSetDoubleSidedLimit.TabIndex = 155;
            this.btnSetDoubleSidedLimit.Text = "LB_SetDoubleSidedLimit";
            this.btnSetDoubleSidedLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetDoubleSidedLimit.UseVisualStyleBackColor = true;
            this.btnSetDoubleSidedLimit.Click += new System.EventHandler(this.btnSetDoubleSidedLimit_Click);
            // 
            // btnGetDoubleSidedLimit
            // 
            this.btnGetDoubleSidedLimit.Location = new System.Drawing.Point(16, 186);
            this.btnGetDoubleSidedLimit.Name = "btnGetDoubleSidedLimit";
            this.btnGetDoubleSidedLimit.Size = new System.Drawing.Size(141, 23);
            this.btnGetDoubleSidedLimit.TabIndex = 152;
            this.btnGetDoubleSidedLimit.Text = "LB_GetDoubleSidedLimit";
            this.btnGetDoubleSidedLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetDoubleSidedLimit.UseVisualStyleBackColor = true;
            this.btnGetDoubleSidedLimit.Click += new System.EventHandler(this.btnGetDoubleSidedLimit_Click);
            // 
            // btnSetSingleSidedLimit
            // 
            this.btnSetSingleSidedLimit.Location = new System.Drawing.Point(16, 100);
            this.btnSetSingleSidedLimit.Name = "btnSetSingleSidedLimit";
            this.btnSetSingleSidedLimit.Size = new System.Drawing.Size(141, 23);
            this.btnSetSingleSidedLimit.TabIndex = 149;
            this.btnSetSingleSidedLimit.Text = "LB_SetSingleSidedLimit";
            this.btnSetSingleSidedLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetSingleSidedLimit.UseVisualStyleBackColor = true;
            this.btnSetSingleSidedLimit.Click += new System.EventHandler(this.btnSetSingleSidedLimit_Click);
            // 
            // lblSetSingleSidedLimit
            // 
            this.lblSetSingleSidedLimit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetSingleSidedLimit.Location = new System.Drawing.Point(358, 99);
            this.lblSetSingleSidedLimit.Name = "lblSetSingleSidedLimit";
            this.lblSetSingleSidedLimit.Size = new System.Drawing.Size(90, 24);
            this.lblSetSingleSidedLimit.TabIndex = 148;
            this.lblSetSingleSidedLimit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udSetSingleSidedLimit
            // 
            this.udSetSingleSidedLimit.DecimalPlaces = 2;
            this.udSetSingleSidedLimit.Increment = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.udSetSingleSidedLimit.Location = new System.Drawing.Point(163, 101);
            this.udSetSingleSidedLimit.Maximum = new decimal(new int[] {
            200,
            0,
            0,
            0});
            this.udSetSingleSidedLimit.Minimum = new decimal(new int[] {
            200,
            0,
            0,
            -2147483648});
            this.udSetSingleSidedLimit.Name = "udSetSingleSidedLimit";
            this.udSetSingleSidedLimit.Size = new System.Drawing.Size(92, 20);
            this.udSetSingleSidedLimit.TabIndex = 147;
            // 
            // udLB_SetDoubleSidedLimit_Lower
            // 
            this.udLB_SetDoubleSidedLimit_Lower.DecimalPlaces = 2;
            this.udLB_SetDoubleSidedLimit_Lower.Increment = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.udLB_SetDoubleSidedLimit_Lower.Location = new System.Drawing.Point(163, 158);
            this.udLB_SetDoubleSidedLimit_Lower.Maximum = new decimal(new int[] {
            200,
            0,
            0,
            0});
            this.udLB_SetDoubleSidedLimit_Lower.Minimum = new decimal(new int[] {
            200,
            0,
            0,
            -2147483648});
            this.udLB_SetDoubleSidedLimit_Lower.Name = "udLB_SetDoubleSidedLimit_Lower";
            this.udLB_SetDoubleSidedLimit_Lower.Size = new System.Drawing.Size(92, 20);
            this.udLB_SetDoubleSidedLimit_Lower.TabIndex = 146;
            // 
            // udLB_SetDoubleSidedLimit_Upper
            // 
            this.udLB_SetDoubleSidedLimit_Upper.DecimalPlaces = 2;
            this.udLB_SetDoubleSidedLimit_Upper.Increment = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.udLB_SetDoubleSidedLimit_Upper.Location = new System.Drawing.Point(163, 130);
            this.udLB_SetDoubleSidedLimit_Upper.Maximum = new decimal(new int[] {
            200,
            0,
            0,
            0});
            this.udLB_SetDoubleSidedLimit_Upper.Minimum = new decimal(new int[] {
            200,
            0,
            0,
            -2147483648});
            this.udLB_SetDoubleSidedLimit_Upper.Name = "udLB_SetDoubleSidedLimit_Upper";
            this.udLB_SetDoubleSidedLimit_Upper.Size = new System.Drawing.Size(92, 20);
            this.udLB_SetDoubleSidedLimit_Upper.TabIndex = 143;
            // 
            // btnLB_GetSingleSidedLimit
            // 
            this.btnLB_GetSingleSidedLimit.Location = new System.Drawing.Point(16, 71);
            this.btnLB_GetSingleSidedLimit.Name = "btnLB_GetSingleSidedLimit";
            this.btnLB_GetSingleSidedLimit.Size = new System.Drawing.Size(141, 23);
            this.btnLB_GetSingleSidedLimit.TabIndex = 142;
            this.btnLB_GetSingleSidedLimit.Text = "LB_GetSingleSidedLimit";
            this.btnLB_GetSingleSidedLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_GetSingleSidedLimit.UseVisualStyleBackColor = true;
            this.btnLB_GetSingleSidedLimit.Click += new System.EventHandler(this.btnLB_GetSingleSidedLimit_Click);
            // 
            // lblGetSingleSidedLimit
            // 
            this.lblGetSingleSidedLimit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetSingleSidedLimit.Location = new System.Drawing.Point(164, 70);
            this.lblGetSingleSidedLimit.Name = "lblGetSingleSidedLimit";
            this.lblGetSingleSidedLimit.Size = new System.Drawing.Size(189, 24);
            this.lblGetSingleSidedLimit.TabIndex = 141;
            this.lblGetSingleSidedLimit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // tabTriggering
            // 
            this.tabTriggering.Controls.Add(this.btnGetTTLTriggerInTimeOut);
            this.tabTriggering.Controls.Add(this.lblGetTTLTriggerInTimeOut);
            this.tabTriggering.Controls.Add(this.btnSetTTLTriggerInTimeOut);
            this.tabTriggering.Controls.Add(this.lblSetTTLTriggerInTimeOut);
            this.tabTriggering.Controls.Add(this.udSetTTLTriggerInTimeOut);
            this.tabTriggering.Controls.Add(this.cboSetTTLTriggerOutInverted);
            this.tabTriggering.Controls.Add(this.lblSetTTLTriggerOutInverted);
            this.tabTriggering.Controls.Add(this.lblGetTTLTriggerOutInverted);
            this.tabTriggering.Controls.Add(this.btnGetTTLTriggerOutInverted);
            this.tabTriggering.Controls.Add(this.btnSetTTLTriggerOutInverted);
            this.tabTriggering.Controls.Add(this.cboSetTTLTriggerOutEnabled);
            this.tabTriggering.Controls.Add(this.lblSetTTLTriggerOutEnabled);
            this.tabTriggering.Controls.Add(this.lblGetTTLTriggerOutEnabled);
            this.tabTriggering.Controls.Add(this.btnGetTTLTriggerOutEnabled);
            this.tabTriggering.Controls.Add(this.btnSetTTLTriggerOutEnabled);
            this.tabTriggering.Controls.Add(this.cboSetTTLTriggerInInverted);
            this.tabTriggering.Controls.Add(this.lblSetTTLTriggerInInverted);
            this.tabTriggering.Controls.Add(this.lblGetTTLTriggerInInverted);
            this.tabTriggering.Controls.Add(this.btnGetTTLTriggerInInverted);
            this.tabTriggering.Controls.Add(this.btnSetTTLTriggerInInverted);
            this.tabTriggering.Controls.Add(this.cboSetTTLTriggerInEnabled);
            this.tabTriggering.Controls.Add(this.lblSetTTLTriggerInEnabled);
            this.tabTriggering.Controls.Add(this.lblGetTTLTriggerInEnabled);
            this.tabTriggering.Controls.Add(this.btnGetTTLTriggerInEnabled);
            this.tabTriggering.Controls.Add(this.btnSetTTLTriggerInEnabled);
            this.tabTriggering.Location = new System.Drawing.Point(4, 22);
            this.tabTriggering.Name = "tabTriggering";
            this.tabTriggering.Padding = new System.Windows.Forms.Padding(3);
            this.tabTriggering.Size = new System.Drawing.Size(935, 364);
            this.tabTriggering.TabIndex = 4;
            this.tabTriggering.Text = "Triggering";
            this.tabTriggering.UseVisualStyleBackColor = true;
            // 
            // btnGetTTLTriggerInTimeOut
            // 
            this.btnGetTTLTriggerInTimeOut.Location = new System.Drawing.Point(6, 101);
            this.btnGetTTLTriggerInTimeOut.Name = "btnGetTTLTriggerInTimeOut";
            this.btnGetTTLTriggerInTimeOut.Size = new System.Drawing.Size(141, 24);
            this.btnGetTTLTriggerInTimeOut.TabIndex = 233;
            this.btnGetTTLTriggerInTimeOut.Text = "LB_GetTTLTriggerInTimeOut";
            this.btnGetTTLTriggerInTimeOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetTTLTriggerInTimeOut.UseVisualStyleBackColor = true;
            this.btnGetTTLTriggerInTimeOut.Click += new System.EventHandler(this.btnGetTTLTriggerInTimeOut_Click);
            // 
            // lblGetTTLTriggerInTimeOut
            // 
            this.lblGetTTLTriggerInTimeOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetTTLTriggerInTimeOut.Location = new System.Drawing.Point(153, 101);
            this.lblGetTTLTriggerInTimeOut.Name = "lblGetTTLTriggerInTimeOut";
            this.lblGetTTLTriggerInTimeOut.Size = new System.Drawing.Size(188, 24);
            this.lblGetTTLTriggerInTimeOut.TabIndex = 232;
            this.lblGetTTLTriggerInTimeOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnSetTTLTriggerInTimeOut
            // 
            this.btnSetTTLTriggerInTimeOut.Location = new System.Drawing.Point(6, 71);
            this.btnSetTTLTriggerInTimeOut.Name = "btnSetTTLTriggerInTimeOut";
            this.btnSetTTLTriggerInTimeOut.Size = new System.Drawing.Size(141, 24);
            this.btnSetTTLTriggerInTimeOut.TabIndex = 231;
            this.btnSetTTLTriggerInTimeOut.Text = "LB_SetTTLTriggerInTimeOut";
            this.btnSetTTLTriggerInTimeOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetTTLTriggerInTimeOut.UseVisualStyleBackColor = true;
            this.btnSetTTLTriggerInTimeOut.Click += new System.EventHandler(this.btnSetTTLTriggerInTimeOut_Click);
            // 
            // lblSetTTLTriggerInTimeOut
            // 
            this.lblSetTTLTriggerInTimeOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetTTLTriggerInTimeOut.Location = new System.Drawing.Point(251, 72);
            this.lblSetTTLTriggerInTimeOut.Name = "lblSetTTLTriggerInTimeOut";
            this.lblSetTTLTriggerInTimeOut.Size = new System.Drawing.Size(92, 23);
            this.lblSetTTLTriggerInTimeOut.TabIndex = 230;
            this.lblSetTTLTriggerInTimeOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udSetTTLTriggerInTimeOut
            // 
            this.udSetTTLTriggerInTimeOut.Location = new System.Drawing.Point(153, 73);
            this.udSetTTLTriggerInTimeOut.Maximum = new decimal(new int[] {
            30000,
            0,
            0,
            0});
            this.udSetTTLTriggerInTimeOut.Name = "udSetTTLTriggerInTimeOut";
            this.udSetTTLTriggerInTimeOut.Size = new System.Drawing.Size(92, 20);
            this.udSetTTLTriggerInTimeOut.TabIndex = 229;
            // 
            // cboSetTTLTriggerOutInverted
            // 
            this.cboSetTTLTriggerOutInverted.FormattingEnabled = true;
            this.cboSetTTLTriggerOutInverted.Items.AddRange(new object[] {
            "ST_OFF",
            "ST_ON"});
            this.cboSetTTLTriggerOutInverted.Location = new System.Drawing.Point(516, 73);
            this.cboSetTTLTriggerOutInverted.Name = "cboSetTTLTriggerOutInverted";
            this.cboSetTTLTriggerOutInverted.Size = new System.Drawing.Size(92, 21);
            this.cboSetTTLTriggerOutInverted.TabIndex = 228;
            // 
            // lblSetTTLTriggerOutInverted
            // 
            this.lblSetTTLTriggerOutInverted.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetTTLTriggerOutInverted.Location = new System.Drawing.Point(614, 72);
            this.lblSetTTLTriggerOutInverted.Name = "lblSetTTLTriggerOutInverted";
            this.lblSetTTLTriggerOutInverted.Size = new System.Drawing.Size(92, 23);
            this.lblSetTTLTriggerOutInverted.TabIndex = 227;
            this.lblSetTTLTriggerOutInverted.Text = "-";
            this.lblSetTTLTriggerOutInverted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblGetTTLTriggerOutInverted
            // 
            this.lblGetTTLTriggerOutInverted.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetTTLTriggerOutInverted.Location = new System.Drawing.Point(516, 102);
            this.lblGetTTLTriggerOutInverted.Name = "lblGetTTLTriggerOutInverted";
            this.lblGetTTLTriggerOutInverted.Size = new System.Drawing.Size(190, 23);
            this.lblGetTTLTriggerOutInverted.TabIndex = 226;
            this.lblGetTTLTriggerOutInverted.Text = "-";
            this.lblGetTTLTriggerOutInverted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetTTLTriggerOutInverted
            // 
            this.btnGetTTLTriggerOutInverted.Location = new System.Drawing.Point(369, 102);
            this.btnGetTTLTriggerOutInverted.Name = "btnGetTTLTriggerOutInverted";
            this.btnGetTTLTriggerOutInverted.Size = new System.Drawing.Size(141, 23);
            this.btnGetTTLTriggerOutInverted.TabIndex = 225;
            this.btnGetTTLTriggerOutInverted.Text = "LB_GetTTLTriggerOutInverted";
            this.btnGetTTLTriggerOutInverted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetTTLTriggerOutInverted.UseVisualStyleBackColor = true;
            this.btnGetTTLTriggerOutInverted.Click += new System.EventHandler(this.btnGetTTLTriggerOutInverted_Click);
            // 
            // btnSetTTLTriggerOutInverted
            // 
            this.btnSetTTLTriggerOutInverted.Location = new System.Drawing.Point(369, 72);
            this.btnSetTTLTriggerOutInverted.Name = "btnSetTTLTriggerOutInverted";
            this.btnSetTTLTriggerOutInverted.Size = new System.Drawing.Size(141, 23);
            this.btnSetTTLTriggerOutInverted.TabIndex = 224;
            this.btnSetTTLTriggerOutInverted.Text = "LB_SetTTLTriggerOutInverted";
            this.btnSetTTLTriggerOutInverted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetTTLTriggerOutInverted.UseVisualStyleBackColor = true;
            this.btnSetTTLTriggerOutInverted.Click += new System.EventHandler(this.btnSetTTLTriggerOutInverted_Click);
            // 
            // cboSetTTLTriggerOutEnabled
            // 
            this.cboSetTTLTriggerOutEnabled.FormattingEnabled = true;
            this.cboSetTTLTriggerOutEnabled.Items.AddRange(new object[] {
            "ST_OFF",
            "ST_ON"});
            this.cboSetTTLTriggerOutEnabled.Location = new System.Drawing.Point(516, 14);
            this.cboSetTTLTriggerOutEnabled.Name = "cboSetTTLTriggerOutEnabled";
            this.cboSetTTLTriggerOutEnabled.Size = new System.Drawing.Size(92, 21);
            this.cboSetTTLTriggerOutEnabled.TabIndex = 223;
            // 
            // lblSetTTLTriggerOutEnabled
            // 
            this.lblSetTTLTriggerOutEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetTTLTriggerOutEnabled.Location = new System.Drawing.Point(614, 13);
            this.lblSetTTLTriggerOutEnabled.Name = "lblSetTTLTriggerOutEnabled";
            this.lblSetTTLTriggerOutEnabled.Size = new System.Drawing.Size(92, 23);
            this.lblSetTTLTriggerOutEnabled.TabIndex = 222;
            this.lblSetTTLTriggerOutEnabled.Text = "-";
            this.lblSetTTLTriggerOutEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblGetTTLTriggerOutEnabled
            // 
            this.lblGetTTLTriggerOutEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetTTLTriggerOutEnabled.Location = new System.Drawing.Point(516, 42);
            this.lblGetTTLTriggerOutEnabled.Name = "lblGetTTLTriggerOutEnabled";
            this.lblGetTTLTriggerOutEnabled.Size = new System.Drawing.Size(190, 23);
            this.lblGetTTLTriggerOutEnabled.TabIndex = 221;
            this.lblGetTTLTriggerOutEnabled.Text = "-";
            this.lblGetTTLTriggerOutEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetTTLTriggerOutEnabled
            // 
            this.btnGetTTLTriggerOutEnabled.Location = new System.Drawing.Point(369, 42);
            this.btnGetTTLTriggerOutEnabled.Name = "btnGetTTLTriggerOutEnabled";
            this.btnGetTTLTriggerOutEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnGetTTLTriggerOutEnabled.TabIndex = 220;
            this.btnGetTTLTriggerOutEnabled.Text = "LB_GetTTLTriggerOutEnabled";
            this.btnGetTTLTriggerOutEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetTTLTriggerOutEnabled.UseVisualStyleBackColor = true;
            this.btnGetTTLTriggerOutEnabled.Click += new System.EventHandler(this.btnGetTTLTriggerOutEnabled_Click);
            // 
            // btnSetTTLTriggerOutEnabled
            // 
            this.btnSetTTLTriggerOutEnabled.Location = new System.Drawing.Point(369, 13);
            this.btnSetTTLTriggerOutEnabled.Name = "btnSetTTLTriggerOutEnabled";
            this.btnSetTTLTriggerOutEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnSetTTLTriggerOutEnabled.TabIndex = 219;
            this.btnSetTTLTriggerOutEnabled.Text = "LB_SetTTLTriggerOutEnabled";
            this.btnSetTTLTriggerOutEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetTTLTriggerOutEnabled.UseVisualStyleBackColor = true;
            this.btnSetTTLTriggerOutEnabled.Click += new System.EventHandler(this.btnSetTTLTriggerOutEnabled_Click);
            // 
            // cboSetTTLTriggerInInverted
            // 
            this.cboSetTTLTriggerInInverted.FormattingEnabled = true;
            this.cboSetTTLTriggerInInverted.Items.AddRange(new object[] {
            "ST_OFF",
            "ST_ON"});
            this.cboSetTTLTriggerInInverted.Location = new System.Drawing.Point(153, 130);
            this.cboSetTTLTriggerInInverted.Name = "cboSetTTLTriggerInInverted";
            this.cboSetTTLTriggerInInverted.Size = new System.Drawing.Size(92, 21);
            this.cboSetTTLTriggerInInverted.TabIndex = 213;
            // 
            // lblSetTTLTriggerInInverted
            // 
            this.lblSetTTLTriggerInInverted.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetTTLTriggerInInverted.Location = new System.Drawing.Point(251, 129);
            this.lblSetTTLTriggerInInverted.Name = "lblSetTTLTriggerInInverted";
            this.lblSetTTLTriggerInInverted.Size = new System.Drawing.Size(92, 23);
            this.lblSetTTLTriggerInInverted.TabIndex = 212;
            this.lblSetTTLTriggerInInverted.Text = "-";
            this.lblSetTTLTriggerInInverted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblGetTTLTriggerInInverted
            // 
            this.lblGetTTLTriggerInInverted.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetTTLTriggerInInverted.Location = new System.Drawing.Point(153, 158);
            this.lblGetTTLTriggerInInverted.Name = "lblGetTTLTriggerInInverted";
            this.lblGetTTLTriggerInInverted.Size = new System.Drawing.Size(190, 23);
            this.lblGetTTLTriggerInInverted.TabIndex = 211;
            this.lblGetTTLTriggerInInverted.Text = "-";
            this.lblGetTTLTriggerInInverted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetTTLTriggerInInverted
            // 
            this.btnGetTTLTriggerInInverted.Location = new System.Drawing.Point(6, 158);
            this.btnGetTTLTriggerInInverted.Name = "btnGetTTLTriggerInInverted";
            this.btnGetTTLTriggerInInverted.Size = new System.Drawing.Size(141, 23);
            this.btnGetTTLTriggerInInverted.TabIndex = 210;
            this.btnGetTTLTriggerInInverted.Text = "LB_GetTTLTriggerInInverted";
            this.btnGetTTLTriggerInInverted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetTTLTriggerInInverted.UseVisualStyleBackColor = true;
            this.btnGetTTLTriggerInInverted.Click += new System.EventHandler(this.btnGetTTLTriggerInInverted_Click);
            // 
            // btnSetTTLTriggerInInverted
            // 
            this.btnSetTTLTriggerInInverted.Location = new System.Drawing.Point(6, 129);
            this.btnSetTTLTriggerInInverted.Name = "btnSetTTLTriggerInInverted";
            this.btnSetTTLTriggerInInverted.Size = new System.Drawing.Size(141, 23);
            this.btnSetTTLTriggerInInverted.TabIndex = 209;
            this.btnSetTTLTriggerInInverted.Text = "LB_SetTTLTriggerInInverted";
            this.btnSetTTLTriggerInInverted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetTTLTriggerInInverted.UseVisualStyleBackColor = true;
            this.btnSetTTLTriggerInInverted.Click += new System.EventHandler(this.btnSetTTLTriggerInInverted_Click);
            // 
            // cboSetTTLTriggerInEnabled
            // 
            this.cboSetTTLTriggerInEnabled.FormattingEnabled = true;
            this.cboSetTTLTriggerInEnabled.Items.AddRange(new object[] {
            "ST_OFF",
            "ST_ON"});
            this.cboSetTTLTriggerInEnabled.Location = new System.Drawing.Point(153, 14);
            this.cboSetTTLTriggerInEnabled.Name = "cboSetTTLTriggerInEnabled";
            this.cboSetTTLTriggerInEnabled.Size = new System.Drawing.Size(92, 21);
            this.cboSetTTLTriggerInEnabled.TabIndex = 208;
            // 
            // lblSetTTLTriggerInEnabled
            // 
            this.lblSetTTLTriggerInEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetTTLTriggerInEnabled.Location = new System.Drawing.Point(251, 13);
            this.lblSetTTLTriggerInEnabled.Name = "lblSetTTLTriggerInEnabled";
            this.lblSetTTLTriggerInEnabled.Size = new System.Drawing.Size(92, 23);
            this.lblSetTTLTriggerInEnabled.TabIndex = 207;
            this.lblSetTTLTriggerInEnabled.Text = "-";
            this.lblSetTTLTriggerInEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblGetTTLTriggerInEnabled
            // 
            this.lblGetTTLTriggerInEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetTTLTriggerInEnabled.Location = new System.Drawing.Point(153, 42);
            this.lblGetTTLTriggerInEnabled.Name = "lblGetTTLTriggerInEnabled";
            this.lblGetTTLTriggerInEnabled.Size = new System.Drawing.Size(190, 23);
            this.lblGetTTLTriggerInEnabled.TabIndex = 206;
            this.lblGetTTLTriggerInEnabled.Text = "-";
            this.lblGetTTLTriggerInEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetTTLTriggerInEnabled
            // 
            this.btnGetTTLTriggerInEnabled.Location = new System.Drawing.Point(6, 42);
            this.btnGetTTLTriggerInEnabled.Name = "btnGetTTLTriggerInEnabled";
            this.btnGetTTLTriggerInEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnGetTTLTriggerInEnabled.TabIndex = 205;
            this.btnGetTTLTriggerInEnabled.Text = "LB_GetTTLTriggerInEnabled";
            this.btnGetTTLTriggerInEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetTTLTriggerInEnabled.UseVisualStyleBackColor = true;
            this.btnGetTTLTriggerInEnabled.Click += new System.EventHandler(this.btnGetTTLTriggerInEnabled_Click);
            // 
            // btnSetTTLTriggerInEnabled
            // 
            this.btnSetTTLTriggerInEnabled.Location = new System.Drawing.Point(6, 13);
            this.btnSetTTLTriggerInEnabled.Name = "btnSetTTLTriggerInEnabled";
            this.btnSetTTLTriggerInEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnSetTTLTriggerInEnabled.TabIndex = 204;
            this.btnSetTTLTriggerInEnabled.Text = "LB_SetTTLTriggerInEnabled";
            this.btnSetTTLTriggerInEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetTTLTriggerInEnabled.UseVisualStyleBackColor = true;
            this.btnSetTTLTriggerInEnabled.Click += new System.EventHandler(this.btnSetTTLTriggerInEnabled_Click);
            // 
            // tabRecorderOut
            // 
            this.tabRecorderOut.Controls.Add(this.cboSetRecorderOutEnabled);
            this.tabRecorderOut.Controls.Add(this.lblSetRecorderOutEnabled);
            this.tabRecorderOut.Controls.Add(this.lblGetRecorderOutEnabled);
            this.tabRecorderOut.Controls.Add(this.btnGetRecorderOutEnabled);
            this.tabRecorderOut.Controls.Add(this.btnSetRecorderOutEnabled);
            this.tabRecorderOut.Controls.Add(this.udSetRecorderOutSetup_One);
            this.tabRecorderOut.Controls.Add(this.btnGetRecorderOutSetup);
            this.tabRecorderOut.Controls.Add(this.lblGetRecorderOutSetup);
            this.tabRecorderOut.Controls.Add(this.btnSetRecorderOutSetup);
            this.tabRecorderOut.Controls.Add(this.lblSetRecorderOutSetup);
            this.tabRecorderOut.Controls.Add(this.udSetRecorderOutSetup_Zero);
            this.tabRecorderOut.Location = new System.Drawing.Point(4, 22);
            this.tabRecorderOut.Name = "tabRecorderOut";
            this.tabRecorderOut.Padding = new System.Windows.Forms.Padding(3);
            this.tabRecorderOut.Size = new System.Drawing.Size(935, 364);
            this.tabRecorderOut.TabIndex = 5;
            this.tabRecorderOut.Text = "Recorder Out";
            this.tabRecorderOut.UseVisualStyleBackColor = true;
            // 
            // cboSetRecorderOutEnabled
            // 
            this.cboSetRecorderOutEnabled.FormattingEnabled = true;
            this.cboSetRecorderOutEnabled.Items.AddRange(new object[] {
            "ST_OFF",
            "ST_ON"});
            this.cboSetRecorderOutEnabled.Location = new System.Drawing.Point(153, 81);
            this.cboSetRecorderOutEnabled.Name = "cboSetRecorderOutEnabled";
            this.cboSetRecorderOutEnabled.Size = new System.Drawing.Size(92, 21);
            this.cboSetRecorderOutEnabled.TabIndex = 208;
            // 
            // lblSetRecorderOutEnabled
            // 
            this.lblSetRecorderOutEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetRecorderOutEnabled.Location = new System.Drawing.Point(251, 80);
            this.lblSetRecorderOutEnabled.Name = "lblSetRecorderOutEnabled";
            this.lblSetRecorderOutEnabled.Size = new System.Drawing.Size(92, 23);
            this.lblSetRecorderOutEnabled.TabIndex = 207;
            this.lblSetRecorderOutEnabled.Text = "-";
            this.lblSetRecorderOutEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblGetRecorderOutEnabled
            // 
            this.lblGetRecorderOutEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetRecorderOutEnabled.Location = new System.Drawing.Point(153, 108);
            this.lblGetRecorderOutEnabled.Name = "lblGetRecorderOutEnabled";
            this.lblGetRecorderOutEnabled.Size = new System.Drawing.Size(190, 23);
            this.lblGetRecorderOutEnabled.TabIndex = 206;
            this.lblGetRecorderOutEnabled.Text = "-";
            this.lblGetRecorderOutEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetRecorderOutEnabled
            // 
            this.btnGetRecorderOutEnabled.Location = new System.Drawing.Point(6, 106);
            this.btnGetRecorderOutEnabled.Name = "btnGetRecorderOutEnabled";
            this.btnGetRecorderOutEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnGetRecorderOutEnabled.TabIndex = 205;
            this.btnGetRecorderOutEnabled.Text = "LB_GetRecorderOutEnabled";
            this.btnGetRecorderOutEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetRecorderOutEnabled.UseVisualStyleBackColor = true;
            this.btnGetRecorderOutEnabled.Click += new System.EventHandler(this.btnGetRecorderOutEnabled_Click);
            // 
            // btnSetRecorderOutEnabled
            // 
            this.btnSetRecorderOutEnabled.Location = new System.Drawing.Point(6, 80);
            this.btnSetRecorderOutEnabled.Name = "btnSetRecorderOutEnabled";
            this.btnSetRecorderOutEnabled.Size = new System.Drawing.Size(141, 23);
            this.btnSetRecorderOutEnabled.TabIndex = 204;
            this.btnSetRecorderOutEnabled.Text = "LB_SetRecorderOutEnabled";
            this.btnSetRecorderOutEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetRecorderOutEnabled.UseVisualStyleBackColor = true;
            this.btnSetRecorderOutEnabled.Click += new System.EventHandler(this.btnSetRecorderOutEnabled_Click);
            // 
            // udSetRecorderOutSetup_One
            // 
            this.udSetRecorderOutSetup_One.DecimalPlaces = 1;
            this.udSetRecorderOutSetup_One.Increment = new decimal(new int[] {
            5,
            0,
            0,
            65536});
            this.udSetRecorderOutSetup_One.Location = new System.Drawing.Point(238, 22);
            this.udSetRecorderOutSetup_One.Maximum = new decimal(new int[] {
            200,
            0,
            0,
            0});
            this.udSetRecorderOutSetup_One.Minimum = new decimal(new int[] {
            200,
            0,
            0,
            -2147483648});
            this.udSetRecorderOutSetup_One.Name = "udSetRecorderOutSetup_One";
            this.udSetRecorderOutSetup_One.Size = new System.Drawing.Size(79, 20);
            this.udSetRecorderOutSetup_One.TabIndex = 185;
            // 
            // btnGetRecorderOutSetup
            // 
            this.btnGetRecorderOutSetup.Location = new System.Drawing.Point(6, 50);
            this.btnGetRecorderOutSetup.Name = "btnGetRecorderOutSetup";
            this.btnGetRecorderOutSetup.Size = new System.Drawing.Size(141, 24);
            this.btnGetRecorderOutSetup.TabIndex = 184;
            this.btnGetRecorderOutSetup.Text = "LB_GetRecorderOutSetup";
            this.btnGetRecorderOutSetup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetRecorderOutSetup.UseVisualStyleBackColor = true;
            this.btnGetRecorderOutSetup.Click += new System.EventHandler(this.btnGetRecorderOutSetup_Click);
            // 
            // lblGetRecorderOutSetup
            // 
            this.lblGetRecorderOutSetup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetRecorderOutSetup.Location = new System.Drawing.Point(153, 50);
            this.lblGetRecorderOutSetup.Name = "lblGetRecorderOutSetup";
            this.lblGetRecorderOutSetup.Size = new System.Drawing.Size(273, 24);
            this.lblGetRecorderOutSetup.TabIndex = 183;
            this.lblGetRecorderOutSetup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnSetRecorderOutSetup
            // 
            this.btnSetRecorderOutSetup.Location = new System.Drawing.Point(6, 20);
            this.btnSetRecorderOutSetup.Name = "btnSetRecorderOutSetup";
            this.btnSetRecorderOutSetup.Size = new System.Drawing.Size(141, 24);
            this.btnSetRecorderOutSetup.TabIndex = 182;
            this.btnSetRecorderOutSetup.Text = "LB_SetRecorderOutSetup";
            this.btnSetRecorderOutSetup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetRecorderOutSetup.UseVisualStyleBackColor = true;
            this.btnSetRecorderOutSetup.Click += new System.EventHandler(this.btnSetRecorderOutSetup_Click);
            // 
            // lblSetRecorderOutSetup
            // 
            this.lblSetRecorderOutSetup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetRecorderOutSetup.Location = new System.Drawing.Point(323, 20);
            this.lblSetRecorderOutSetup.Name = "lblSetRecorderOutSetup";
            this.lblSetRecorderOutSetup.Size = new System.Drawing.Size(103, 24);
            this.lblSetRecorderOutSetup.TabIndex = 181;
            this.lblSetRecorderOutSetup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udSetRecorderOutSetup_Zero
            // 
            this.udSetRecorderOutSetup_Zero.DecimalPlaces = 1;
            this.udSetRecorderOutSetup_Zero.Increment = new decimal(new int[] {
            5,
            0,
            0,
            65536});
            this.udSetRecorderOutSetup_Zero.Location = new System.Drawing.Point(153, 22);
            this.udSetRecorderOutSetup_Zero.Maximum = new decimal(new int[] {
            200,
            0,
            0,
            0});
            this.udSetRecorderOutSetup_Zero.Minimum = new decimal(new int[] {
            200,
            0,
            0,
            -2147483648});
            this.udSetRecorderOutSetup_Zero.Name = "udSetRecorderOutSetup_Zero";
            this.udSetRecorderOutSetup_Zero.Size = new System.Drawing.Size(79, 20);
            this.udSetRecorderOutSetup_Zero.TabIndex = 180;
            // 
            // tmrLB_MeasureCW
            // 
            this.tmrLB_MeasureCW.Interval = 250;
            this.tmrLB_MeasureCW.Tick += new System.EventHandler(this.tmrLB_MeasureCW_Tick);
            // 
            // tmrLB_MeasurePulse
            // 
            this.tmrLB_MeasurePulse.Interval = 250;
            this.tmrLB_MeasurePulse.Tick += new System.EventHandler(this.tmrLB_MeasurePulse_Tick);
            this.tabPPSetup.Controls.Add(this.btnPP_SetTraceAvgs);
            this.tabPPSetup.Controls.Add(this.udPP_SetTraceAvgs_Avgs);
            this.tabPPSetup.Controls.Add(this.lblPP_SetTraceAvgs);
            this.tabPPSetup.Controls.Add(this.btnPP_GetTraceAvgs);
            this.tabPPSetup.Controls.Add(this.lblPP_GetTraceAvgs);
            this.tabPPSetup.Controls.Add(this.btnPP_SetAvgMode);
            this.tabPPSetup.Controls.Add(this.cboPP_SetAvgMode);
            this.tabPPSetup.Controls.Add(this.lblPP_SetAvgMode);
            this.tabPPSetup.Controls.Add(this.btnPP_GetAvgMode);
            this.tabPPSetup.Controls.Add(this.lblPP_GetAvgMode);
            this.tabPPSetup.Controls.Add(this.btnPP_SetTriggerLevel);
            this.tabPPSetup.Controls.Add(this.udPP_SetTriggerLevel_Level);
            this.tabPPSetup.Controls.Add(this.lblPP_SetTriggerLevel);
            this.tabPPSetup.Controls.Add(this.btnPP_GetTriggerLevel);
            this.tabPPSetup.Controls.Add(this.lblPP_GetTriggerLevel);
            this.tabPPSetup.Controls.Add(this.btnPP_SetTriggerSoure);
            this.tabPPSetup.Controls.Add(this.cboPP_SetTriggerSoure);
            this.tabPPSetup.Controls.Add(this.lblPP_SetTriggerSoure);
            this.tabPPSetup.Controls.Add(this.bntPP_GetTriggerSoure);
            this.tabPPSetup.Controls.Add(this.lblPP_GetTriggerSoure);
            this.tabPPSetup.Controls.Add(this.btnPP_SetFilter);
            this.tabPPSetup.Controls.Add(this.cboPP_SetFilter);
            this.tabPPSetup.Controls.Add(this.lblPP_SetFilter);
            this.tabPPSetup.Controls.Add(this.btnPP_GetFilter);
            this.tabPPSetup.Controls.Add(this.lblPP_GetFilter);
            this.tabPPSetup.Controls.Add(this.btnPP_SetPoles);
            this.tabPPSetup.Controls.Add(this.cboPP_SetPoles);
            this.tabPPSetup.Controls.Add(this.lblPP_SetPoles);
            this.tabPPSetup.Controls.Add(this.btnPP_GetPoles);
            this.tabPPSetup.Controls.Add(this.lblPP_GetPoles);
            this.tabPPSetup.Controls.Add(this.btnPP_SetSweepDelay);
            this.tabPPSetup.Controls.Add(this.udPP_SetSweepDelay_Delay);
            this.tabPPSetup.Controls.Add(this.lblPP_SetSweepDelay);
            this.tabPPSetup.Controls.Add(this.btnPP_GetSweepDelay);
            this.tabPPSetup.Controls.Add(this.lblPP_GetSweepDelay);
            this.tabPPSetup.Controls.Add(this.btnSetSweepDelayMode);
            this.tabPPSetup.Controls.Add(this.cboSetSweepDelayMode);
            this.tabPPSetup.Controls.Add(this.lblSetSweepDelayMode);
            this.tabPPSetup.Controls.Add(this.btnGetSweepDelayMode);
            this.tabPPSetup.Controls.Add(this.lblGetSweepDelayMode);
            this.tabPPSetup.Controls.Add(this.btnPP_SetSweepTime);
            this.tabPPSetup.Controls.Add(this.cboSetSweepTime);
            this.tabPPSetup.Controls.Add(this.lblSetSweepTime);
            this.tabPPSetup.Controls.Add(this.btnGetSweepTime);
            this.tabPPSetup.Controls.Add(this.lblGetSweepTime);
            this.tabPPSetup.Controls.Add(this.btnPP_SetTriggerOut);
            this.tabPPSetup.Controls.Add(this.cboPP_SetTriggerOut);
            this.tabPPSetup.Controls.Add(this.lblPP_SetTriggerOut);
            this.tabPPSetup.Controls.Add(this.btnPP_GetTriggerOut);
            this.tabPPSetup.Controls.Add(this.lblPP_GetTriggerOut);
            this.tabPPSetup.Controls.Add(this.btnPP_SetTimeOut);
            this.tabPPSetup.Controls.Add(this.udPP_SetTimeOut);
            this.tabPPSetup.Controls.Add(this.lblPP_SetTimeOut);
            this.tabPPSetup.Controls.Add(this.btnPP_GetTimeOut);
            this.tabPPSetup.Controls.Add(this.lblPP_GetTimeOut);
            this.tabPPSetup.Controls.Add(this.btnPP_SetTimeOutMode);
            this.tabPPSetup.Controls.Add(this.cboPP_SetTimeOutMode);
            this.tabPPSetup.Controls.Add(this.lblPP_SetTimeOutMode);
            this.tabPPSetup.Controls.Add(this.btnPP_GetTimeOutMode);
            this.tabPPSetup.Controls.Add(this.lblPP_GetTimeOutMode);
            this.tabPPSetup.Controls.Add(this.btnPPInitializeSensor_Addr);
            this.tabPPSetup.Controls.Add(this.lblPPInitializeSensor_Addr);
            this.tabPPSetup.Controls.Add(this.btnPP_GetTraceLength);
            this.tabPPSetup.Controls.Add(this.lblPP_GetTraceLength);
            this.tabPPSetup.Controls.Add(this.button50);
            this.tabPPSetup.Controls.Add(this.chkAddCode);
            // 
            // btnPP_SetTraceAvgs
            // 
            this.btnPP_SetTraceAvgs.Location = new System.Drawing.Point(6, 8);
            this.btnPP_SetTraceAvgs.Name = "btnPP_SetTraceAvgs";
            this.btnPP_SetTraceAvgs.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetTraceAvgs.TabIndex = 0;
            this.btnPP_SetTraceAvgs.Text = "PP_SetTraceAvgs( )";
            this.btnPP_SetTraceAvgs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetTraceAvgs.UseVisualStyleBackColor = true;
            this.btnPP_SetTraceAvgs.Click += new System.EventHandler(this.btnPP_SetTraceAvgs_Click);
            // 
            // udPP_SetTraceAvgs_Avgs
            // 
            this.udPP_SetTraceAvgs_Avgs.Location = new System.Drawing.Point(153, 10);
            this.udPP_SetTraceAvgs_Avgs.Maximum = new decimal(new int[] {
            1000,
            0,
            0,
            0});
            this.udPP_SetTraceAvgs_Avgs.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.udPP_SetTraceAvgs_Avgs.Name = "udPP_SetTraceAvgs_Avgs";
            this.udPP_SetTraceAvgs_Avgs.Size = new System.Drawing.Size(100, 20);
            this.udPP_SetTraceAvgs_Avgs.TabIndex = 1;
            this.udPP_SetTraceAvgs_Avgs.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // lblPP_SetTraceAvgs
            // 
            this.lblPP_SetTraceAvgs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_SetTraceAvgs.Location = new System.Drawing.Point(259, 8);
            this.lblPP_SetTraceAvgs.Name = "lblPP_SetTraceAvgs";
            this.lblPP_SetTraceAvgs.Size = new System.Drawing.Size(80, 23);
            this.lblPP_SetTraceAvgs.TabIndex = 2;
            this.lblPP_SetTraceAvgs.Text = "-";
            this.lblPP_SetTraceAvgs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetTraceAvgs
            // 
            this.btnPP_GetTraceAvgs.Location = new System.Drawing.Point(347, 8);
            this.btnPP_GetTraceAvgs.Name = "btnPP_GetTraceAvgs";
            this.btnPP_GetTraceAvgs.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTraceAvgs.TabIndex = 3;
            this.btnPP_GetTraceAvgs.Text = "PP_GetTraceAvgs( )";
            this.btnPP_GetTraceAvgs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTraceAvgs.UseVisualStyleBackColor = true;
            this.btnPP_GetTraceAvgs.Click += new System.EventHandler(this.btnPP_GetTraceAvgs_Click);
            // 
            // lblPP_GetTraceAvgs
            // 
            this.lblPP_GetTraceAvgs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTraceAvgs.Location = new System.Drawing.Point(494, 8);
            this.lblPP_GetTraceAvgs.Name = "lblPP_GetTraceAvgs";
            this.lblPP_GetTraceAvgs.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetTraceAvgs.TabIndex = 4;
            this.lblPP_GetTraceAvgs.Text = "-";
            this.lblPP_GetTraceAvgs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_SetAvgMode
            // 
            this.btnPP_SetAvgMode.Location = new System.Drawing.Point(6, 37);
            this.btnPP_SetAvgMode.Name = "btnPP_SetAvgMode";
            this.btnPP_SetAvgMode.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetAvgMode.TabIndex = 5;
            this.btnPP_SetAvgMode.Text = "PP_SetAvgMode( )";
            this.btnPP_SetAvgMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetAvgMode.UseVisualStyleBackColor = true;
            this.btnPP_SetAvgMode.Click += new System.EventHandler(this.btnPP_SetAvgMode_Click);
            // 
            // cboPP_SetAvgMode
            // 
            this.cboPP_SetAvgMode.FormattingEnabled = true;
            this.cboPP_SetAvgMode.Items.AddRange(new object[] {
            "AVG_OFF",
            "AVG_ON"});
            this.cboPP_SetAvgMode.Location = new System.Drawing.Point(153, 38);
            this.cboPP_SetAvgMode.Name = "cboPP_SetAvgMode";
            this.cboPP_SetAvgMode.Size = new System.Drawing.Size(100, 21);
            this.cboPP_SetAvgMode.TabIndex = 6;
            // 
            // lblPP_SetAvgMode
            // 
            this.lblPP_SetAvgMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_SetAvgMode.Location = new System.Drawing.Point(259, 37);
            this.lblPP_SetAvgMode.Name = "lblPP_SetAvgMode";
            this.lblPP_SetAvgMode.Size = new System.Drawing.Size(80, 23);
            this.lblPP_SetAvgMode.TabIndex = 7;
            this.lblPP_SetAvgMode.Text = "-";
            this.lblPP_SetAvgMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetAvgMode
            // 
            this.btnPP_GetAvgMode.Location = new System.Drawing.Point(347, 37);
            this.btnPP_GetAvgMode.Name = "btnPP_GetAvgMode";
            this.btnPP_GetAvgMode.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetAvgMode.TabIndex = 8;
            this.btnPP_GetAvgMode.Text = "PP_GetAvgMode( )";
            this.btnPP_GetAvgMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetAvgMode.UseVisualStyleBackColor = true;
            this.btnPP_GetAvgMode.Click += new System.EventHandler(this.btnPP_GetAvgMode_Click);
            // 
            // lblPP_GetAvgMode
            // 
            this.lblPP_GetAvgMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetAvgMode.Location = new System.Drawing.Point(494, 37);
            this.lblPP_GetAvgMode.Name = "lblPP_GetAvgMode";
            this.lblPP_GetAvgMode.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetAvgMode.TabIndex = 9;
            this.lblPP_GetAvgMode.Text = "-";
            this.lblPP_GetAvgMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_SetTriggerLevel
            // 
            this.btnPP_SetTriggerLevel.Location = new System.Drawing.Point(6, 66);
            this.btnPP_SetTriggerLevel.Name = "btnPP_SetTriggerLevel";
            this.btnPP_SetTriggerLevel.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetTriggerLevel.TabIndex = 10;
            this.btnPP_SetTriggerLevel.Text = "PP_SetTriggerLevel( )";
            this.btnPP_SetTriggerLevel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetTriggerLevel.UseVisualStyleBackColor = true;
            this.btnPP_SetTriggerLevel.Click += new System.EventHandler(this.btnPP_SetTriggerLevel_Click);
            // 
            // udPP_SetTriggerLevel_Level
            // 
            this.udPP_SetTriggerLevel_Level.DecimalPlaces = 1;
            this.udPP_SetTriggerLevel_Level.Location = new System.Drawing.Point(153, 68);
            this.udPP_SetTriggerLevel_Level.Maximum = new decimal(new int[] {
            30,
            0,
            0,
            0});
            this.udPP_SetTriggerLevel_Level.Minimum = new decimal(new int[] {
            60,
            0,
            0,
            -2147483648});
            this.udPP_SetTriggerLevel_Level.Name = "udPP_SetTriggerLevel_Level";
            this.udPP_SetTriggerLevel_Level.Size = new System.Drawing.Size(100, 20);
            this.udPP_SetTriggerLevel_Level.TabIndex = 11;
            this.udPP_SetTriggerLevel_Level.Value = new decimal(new int[] {
            20,
            0,
            0,
            -2147483648});
            // 
            // lblPP_SetTriggerLevel
            // 
            this.lblPP_SetTriggerLevel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_SetTriggerLevel.Location = new System.Drawing.Point(259, 66);
            this.lblPP_SetTriggerLevel.Name = "lblPP_SetTriggerLevel";
            this.lblPP_SetTriggerLevel.Size = new System.Drawing.Size(80, 23);
            this.lblPP_SetTriggerLevel.TabIndex = 12;
            this.lblPP_SetTriggerLevel.Text = "-";
            this.lblPP_SetTriggerLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetTriggerLevel
            // 
            this.btnPP_GetTriggerLevel.Location = new System.Drawing.Point(347, 66);
            this.btnPP_GetTriggerLevel.Name = "btnPP_GetTriggerLevel";
            this.btnPP_GetTriggerLevel.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTriggerLevel.TabIndex = 13;
            this.btnPP_GetTriggerLevel.Text = "PP_GetTriggerLevel( )";
            this.btnPP_GetTriggerLevel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTriggerLevel.UseVisualStyleBackColor = true;
            this.btnPP_GetTriggerLevel.Click += new System.EventHandler(this.btnPP_GetTriggerLevel_Click);
            // 
            // lblPP_GetTriggerLevel
            // 
            this.lblPP_GetTriggerLevel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTriggerLevel.Location = new System.Drawing.Point(494, 66);
            this.lblPP_GetTriggerLevel.Name = "lblPP_GetTriggerLevel";
            this.lblPP_GetTriggerLevel.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetTriggerLevel.TabIndex = 14;
            this.lblPP_GetTriggerLevel.Text = "-";
            this.lblPP_GetTriggerLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_SetTriggerSoure
            // 
            this.btnPP_SetTriggerSoure.Location = new System.Drawing.Point(6, 95);
            this.btnPP_SetTriggerSoure.Name = "btnPP_SetTriggerSoure";
            this.btnPP_SetTriggerSoure.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetTriggerSoure.TabIndex = 15;
            this.btnPP_SetTriggerSoure.Text = "PP_SetTriggerSoure( )";
            this.btnPP_SetTriggerSoure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetTriggerSoure.UseVisualStyleBackColor = true;
            this.btnPP_SetTriggerSoure.Click += new System.EventHandler(this.btnPP_SetTriggerSoure_Click);
            // 
            // cboPP_SetTriggerSoure
            // 
            this.cboPP_SetTriggerSoure.FormattingEnabled = true;
            this.cboPP_SetTriggerSoure.Items.AddRange(new object[] {
            "INT_AUTO_LEVEL",
            "INT_MAN_LEVEL",
            "EXT_TTL"});
            this.cboPP_SetTriggerSoure.Location = new System.Drawing.Point(153, 96);
            this.cboPP_SetTriggerSoure.Name = "cboPP_SetTriggerSoure";
            this.cboPP_SetTriggerSoure.Size = new System.Drawing.Size(100, 21);
            this.cboPP_SetTriggerSoure.TabIndex = 16;
            // 
            // lblPP_SetTriggerSoure
            // 
            this.lblPP_SetTriggerSoure.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_SetTriggerSoure.Location = new System.Drawing.Point(259, 95);
            this.lblPP_SetTriggerSoure.Name = "lblPP_SetTriggerSoure";
            this.lblPP_SetTriggerSoure.Size = new System.Drawing.Size(80, 23);
            this.lblPP_SetTriggerSoure.TabIndex = 17;
            this.lblPP_SetTriggerSoure.Text = "-";
            this.lblPP_SetTriggerSoure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // bntPP_GetTriggerSoure
            // 
            this.bntPP_GetTriggerSoure.Location = new System.Drawing.Point(347, 95);
            this.bntPP_GetTriggerSoure.Name = "bntPP_GetTriggerSoure";
            this.bntPP_GetTriggerSoure.Size = new System.Drawing.Size(141, 23);
            this.bntPP_GetTriggerSoure.TabIndex = 18;
            this.bntPP_GetTriggerSoure.Text = "PP_GetTriggerSoure( )";
            this.bntPP_GetTriggerSoure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.bntPP_GetTriggerSoure.UseVisualStyleBackColor = true;
            this.bntPP_GetTriggerSoure.Click += new System.EventHandler(this.bntPP_GetTriggerSoure_Click);
            // 
            // lblPP_GetTriggerSoure
            // 
            this.lblPP_GetTriggerSoure.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTriggerSoure.Location = new System.Drawing.Point(494, 95);
            this.lblPP_GetTriggerSoure.Name = "lblPP_GetTriggerSoure";
            this.lblPP_GetTriggerSoure.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetTriggerSoure.TabIndex = 19;
            this.lblPP_GetTriggerSoure.Text = "-";
            this.lblPP_GetTriggerSoure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_SetFilter
            // 
            this.btnPP_SetFilter.Location = new System.Drawing.Point(6, 124);
            this.btnPP_SetFilter.Name = "btnPP_SetFilter";
            this.btnPP_SetFilter.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetFilter.TabIndex = 20;
            this.btnPP_SetFilter.Text = "PP_SetFilter( )";
            this.btnPP_SetFilter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetFilter.UseVisualStyleBackColor = true;
            this.btnPP_SetFilter.Click += new System.EventHandler(this.btnPP_SetFilter_Click);
            // 
            // cboPP_SetFilter
            // 
            this.cboPP_SetFilter.FormattingEnabled = true;
            this.cboPP_SetFilter.Items.AddRange(new object[] {
            "FLT_100KHZ",
            "FLT_300KHZ",
            "FLT_1MHZ",
            "FLT_3MHZ",
            "FLT_10MHZ"});
            this.cboPP_SetFilter.Location = new System.Drawing.Point(153, 125);
            this.cboPP_SetFilter.Name = "cboPP_SetFilter";
            this.cboPP_SetFilter.Size = new System.Drawing.Size(100, 21);
            this.cboPP_SetFilter.TabIndex = 21;
            // 
            // lblPP_SetFilter
            // 
            this.lblPP_SetFilter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_SetFilter.Location = new System.Drawing.Point(259, 124);
            this.lblPP_SetFilter.Name = "lblPP_SetFilter";
            this.lblPP_SetFilter.Size = new System.Drawing.Size(80, 23);
            this.lblPP_SetFilter.TabIndex = 22;
            this.lblPP_SetFilter.Text = "-";
            this.lblPP_SetFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetFilter
            // 
            this.btnPP_GetFilter.Location = new System.Drawing.Point(347, 124);
            this.btnPP_GetFilter.Name = "btnPP_GetFilter";
            this.btnPP_GetFilter.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetFilter.TabIndex = 23;
            this.btnPP_GetFilter.Text = "PP_GetFilter( )";
            this.btnPP_GetFilter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetFilter.UseVisualStyleBackColor = true;
            this.btnPP_GetFilter.Click += new System.EventHandler(this.btnPP_GetFilter_Click);
            // 
            // lblPP_GetFilter
            // 
            this.lblPP_GetFilter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetFilter.Location = new System.Drawing.Point(494, 124);
            this.lblPP_GetFilter.Name = "lblPP_GetFilter";
            this.lblPP_GetFilter.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetFilter.TabIndex = 24;
            this.lblPP_GetFilter.Text = "-";
            this.lblPP_GetFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_SetPoles
            // 
            this.btnPP_SetPoles.Location = new System.Drawing.Point(6, 153);
            this.btnPP_SetPoles.Name = "btnPP_SetPoles";
            this.btnPP_SetPoles.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetPoles.TabIndex = 25;
            this.btnPP_SetPoles.Text = "PP_SetPoles( )";
            this.btnPP_SetPoles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetPoles.UseVisualStyleBackColor = true;
            this.btnPP_SetPoles.Click += new System.EventHandler(this.btnPP_SetPoles_Click);
            // 
            // cboPP_SetPoles
            // 
            this.cboPP_SetPoles.FormattingEnabled = true;
            this.cboPP_SetPoles.Items.AddRange(new object[] {
            "ONE_POLE",
            "TWO_POLE"});
            this.cboPP_SetPoles.Location = new System.Drawing.Point(153, 154);
            this.cboPP_SetPoles.Name = "cboPP_SetPoles";
            this.cboPP_SetPoles.Size = new System.Drawing.Size(100, 21);
            this.cboPP_SetPoles.TabIndex = 26;
            // 
            // lblPP_SetPoles
            // 
            this.lblPP_SetPoles.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_SetPoles.Location = new System.Drawing.Point(259, 153);
            this.lblPP_SetPoles.Name = "lblPP_SetPoles";
            this.lblPP_SetPoles.Size = new System.Drawing.Size(80, 23);
            this.lblPP_SetPoles.TabIndex = 27;
            this.lblPP_SetPoles.Text = "-";
            this.lblPP_SetPoles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetPoles
            // 
            this.btnPP_GetPoles.Location = new System.Drawing.Point(347, 153);
            this.btnPP_GetPoles.Name = "btnPP_GetPoles";
            this.btnPP_GetPoles.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetPoles.TabIndex = 28;
            this.btnPP_GetPoles.Text = "PP_GetPoles( )";
            this.btnPP_GetPoles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetPoles.UseVisualStyleBackColor = true;
            this.btnPP_GetPoles.Click += new System.EventHandler(this.btnPP_GetPoles_Click);
            // 
            // lblPP_GetPoles
            // 
            this.lblPP_GetPoles.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetPoles.Location = new System.Drawing.Point(494, 153);
            this.lblPP_GetPoles.Name = "lblPP_GetPoles";
            this.lblPP_GetPoles.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetPoles.TabIndex = 29;
            this.lblPP_GetPoles.Text = "-";
            this.lblPP_GetPoles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_SetSweepDelay
            // 
            this.btnPP_SetSweepDelay.Location = new System.Drawing.Point(6, 182);
            this.btnPP_SetSweepDelay.Name = "btnPP_SetSweepDelay";
            this.btnPP_SetSweepDelay.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetSweepDelay.TabIndex = 30;
            this.btnPP_SetSweepDelay.Text = "PP_SetSweepDelay( )";
            this.btnPP_SetSweepDelay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetSweepDelay.UseVisualStyleBackColor = true;
            this.btnPP_SetSweepDelay.Click += new System.EventHandler(this.btnPP_SetSweepDelay_Click);
            // 
            // udPP_SetSweepDelay_Delay
            // 
            this.udPP_SetSweepDelay_Delay.Location = new System.Drawing.Point(153, 184);
            this.udPP_SetSweepDelay_Delay.Maximum = new decimal(new int[] {
            10000,
            0,
            0,
            0});
            this.udPP_SetSweepDelay_Delay.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.udPP_SetSweepDelay_Delay.Name = "udPP_SetSweepDelay_Delay";
            this.udPP_SetSweepDelay_Delay.Size = new System.Drawing.Size(100, 20);
            this.udPP_SetSweepDelay_Delay.TabIndex = 31;
            this.udPP_SetSweepDelay_Delay.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            // 
            // lblPP_SetSweepDelay
            // 
            this.lblPP_SetSweepDelay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_SetSweepDelay.Location = new System.Drawing.Point(259, 182);
            this.lblPP_SetSweepDelay.Name = "lblPP_SetSweepDelay";
            this.lblPP_SetSweepDelay.Size = new System.Drawing.Size(80, 23);
            this.lblPP_SetSweepDelay.TabIndex = 32;
            this.lblPP_SetSweepDelay.Text = "-";
            this.lblPP_SetSweepDelay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetSweepDelay
            // 
            this.btnPP_GetSweepDelay.Location = new System.Drawing.Point(347, 182);
            this.btnPP_GetSweepDelay.Name = "btnPP_GetSweepDelay";
            this.btnPP_GetSweepDelay.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetSweepDelay.TabIndex = 33;
            this.btnPP_GetSweepDelay.Text = "PP_GetSweepDelay( )";
            this.btnPP_GetSweepDelay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetSweepDelay.UseVisualStyleBackColor = true;
            this.btnPP_GetSweepDelay.Click += new System.EventHandler(this.btnPP_GetSweepDelay_Click);
            // 
            // lblPP_GetSweepDelay
            // 
            this.lblPP_GetSweepDelay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetSweepDelay.Location = new System.Drawing.Point(494, 182);
            this.lblPP_GetSweepDelay.Name = "lblPP_GetSweepDelay";
            this.lblPP_GetSweepDelay.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetSweepDelay.TabIndex = 34;
            this.lblPP_GetSweepDelay.Text = "-";
            this.lblPP_GetSweepDelay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnSetSweepDelayMode
            // 
            this.btnSetSweepDelayMode.Location = new System.Drawing.Point(6, 211);
            this.btnSetSweepDelayMode.Name = "btnSetSweepDelayMode";
            this.btnSetSweepDelayMode.Size = new System.Drawing.Size(141, 23);
            this.btnSetSweepDelayMode.TabIndex = 35;
            this.btnSetSweepDelayMode.Text = "PP_SetSweepDelayMode( )";
            this.btnSetSweepDelayMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetSweepDelayMode.UseVisualStyleBackColor = true;
            this.btnSetSweepDelayMode.Click += new System.EventHandler(this.btnSetSweepDelayMode_Click);
            // 
            // cboSetSweepDelayMode
            // 
            this.cboSetSweepDelayMode.FormattingEnabled = true;
            this.cboSetSweepDelayMode.Items.AddRange(new object[] {
            "OFF",
            "ON"});
            this.cboSetSweepDelayMode.Location = new System.Drawing.Point(153, 212);
            this.cboSetSweepDelayMode.Name = "cboSetSweepDelayMode";
            this.cboSetSweepDelayMode.Size = new System.Drawing.Size(100, 21);
            this.cboSetSweepDelayMode.TabIndex = 36;
            // 
            // lblSetSweepDelayMode
            // 
            this.lblSetSweepDelayMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetSweepDelayMode.Location = new System.Drawing.Point(259, 211);
            this.lblSetSweepDelayMode.Name = "lblSetSweepDelayMode";
            this.lblSetSweepDelayMode.Size = new System.Drawing.Size(80, 23);
            this.lblSetSweepDelayMode.TabIndex = 37;
            this.lblSetSweepDelayMode.Text = "-";
            this.lblSetSweepDelayMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetSweepDelayMode
            // 
            this.btnGetSweepDelayMode.Location = new System.Drawing.Point(347, 211);
            this.btnGetSweepDelayMode.Name = "btnGetSweepDelayMode";
            this.btnGetSweepDelayMode.Size = new System.Drawing.Size(141, 23);
            this.btnGetSweepDelayMode.TabIndex = 38;
            this.btnGetSweepDelayMode.Text = "PP_GetSweepDelayMode( )";
            this.btnGetSweepDelayMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetSweepDelayMode.UseVisualStyleBackColor = true;
            this.btnGetSweepDelayMode.Click += new System.EventHandler(this.btnGetSweepDelayMode_Click);
            // 
            // lblGetSweepDelayMode
            // 
            this.lblGetSweepDelayMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetSweepDelayMode.Location = new System.Drawing.Point(494, 211);
            this.lblGetSweepDelayMode.Name = "lblGetSweepDelayMode";
            this.lblGetSweepDelayMode.Size = new System.Drawing.Size(160, 23);
            this.lblGetSweepDelayMode.TabIndex = 39;
            this.lblGetSweepDelayMode.Text = "-";
            this.lblGetSweepDelayMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_SetSweepTime
            // 
            this.btnPP_SetSweepTime.Location = new System.Drawing.Point(6, 240);
            this.btnPP_SetSweepTime.Name = "btnPP_SetSweepTime";
            this.btnPP_SetSweepTime.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetSweepTime.TabIndex = 40;
            this.btnPP_SetSweepTime.Text = "PP_SetSweepTime( )";
            this.btnPP_SetSweepTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetSweepTime.UseVisualStyleBackColor = true;
            this.btnPP_SetSweepTime.Click += new System.EventHandler(this.btnPP_SetSweepTime_Click);
            // 
            // cboSetSweepTime
            // 
            this.cboSetSweepTime.FormattingEnabled = true;
            this.cboSetSweepTime.Items.AddRange(new object[] {
            "10",
            "20",
            "50",
            "100",
            "200",
            "500",
            "1000",
            "2000",
            "5000",
            "10000"});
            this.cboSetSweepTime.Location = new System.Drawing.Point(153, 241);
            this.cboSetSweepTime.Name = "cboSetSweepTime";
            this.cboSetSweepTime.Size = new System.Drawing.Size(100, 21);
            this.cboSetSweepTime.TabIndex = 41;
            // 
            // lblSetSweepTime
            // 
            this.lblSetSweepTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetSweepTime.Location = new System.Drawing.Point(259, 240);
            this.lblSetSweepTime.Name = "lblSetSweepTime";
            this.lblSetSweepTime.Size = new System.Drawing.Size(80, 23);
            this.lblSetSweepTime.TabIndex = 42;
            this.lblSetSweepTime.Text = "-";
            this.lblSetSweepTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetSweepTime
            // 
            this.btnGetSweepTime.Location = new System.Drawing.Point(347, 240);
            this.btnGetSweepTime.Name = "btnGetSweepTime";
            this.btnGetSweepTime.Size = new System.Drawing.Size(141, 23);
            this.btnGetSweepTime.TabIndex = 43;
            this.btnGetSweepTime.Text = "PP_GetSweepTime( )";
            this.btnGetSweepTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetSweepTime.UseVisualStyleBackColor = true;
            this.btnGetSweepTime.Click += new System.EventHandler(this.btnGetSweepTime_Click);
            // 
            // lblGetSweepTime
            // 
            this.lblGetSweepTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetSweepTime.Location = new System.Drawing.Point(494, 240);
            this.lblGetSweepTime.Name = "lblGetSweepTime";
            this.lblGetSweepTime.Size = new System.Drawing.Size(160, 23);
            this.lblGetSweepTime.TabIndex = 44;
            this.lblGetSweepTime.Text = "-";
            this.lblGetSweepTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_SetTriggerOut
            // 
            this.btnPP_SetTriggerOut.Location = new System.Drawing.Point(6, 269);
            this.btnPP_SetTriggerOut.Name = "btnPP_SetTriggerOut";
            this.btnPP_SetTriggerOut.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetTriggerOut.TabIndex = 45;
            this.btnPP_SetTriggerOut.Text = "PP_SetTriggerOut( )";
            this.btnPP_SetTriggerOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetTriggerOut.UseVisualStyleBackColor = true;
            this.btnPP_SetTriggerOut.Click += new System.EventHandler(this.btnPP_SetTriggerOut_Click);
            // 
            // cboPP_SetTriggerOut
            // 
            this.cboPP_SetTriggerOut.FormattingEnabled = true;
            this.cboPP_SetTriggerOut.Items.AddRange(new object[] {
            "TRG_OUT_DISABLED",
            "TRG_OUT_ENABLED"});
            this.cboPP_SetTriggerOut.Location = new System.Drawing.Point(153, 270);
            this.cboPP_SetTriggerOut.Name = "cboPP_SetTriggerOut";
            this.cboPP_SetTriggerOut.Size = new System.Drawing.Size(100, 21);
            this.cboPP_SetTriggerOut.TabIndex = 46;
            // 
            // lblPP_SetTriggerOut
            // 
            this.lblPP_SetTriggerOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_SetTriggerOut.Location = new System.Drawing.Point(259, 269);
            this.lblPP_SetTriggerOut.Name = "lblPP_SetTriggerOut";
            this.lblPP_SetTriggerOut.Size = new System.Drawing.Size(80, 23);
            this.lblPP_SetTriggerOut.TabIndex = 47;
            this.lblPP_SetTriggerOut.Text = "-";
            this.lblPP_SetTriggerOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetTriggerOut
            // 
            this.btnPP_GetTriggerOut.Location = new System.Drawing.Point(347, 269);
            this.btnPP_GetTriggerOut.Name = "btnPP_GetTriggerOut";
            this.btnPP_GetTriggerOut.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTriggerOut.TabIndex = 48;
            this.btnPP_GetTriggerOut.Text = "PP_GetTriggerOut( )";
            this.btnPP_GetTriggerOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTriggerOut.UseVisualStyleBackColor = true;
            this.btnPP_GetTriggerOut.Click += new System.EventHandler(this.btnPP_GetTriggerOut_Click);
            // 
            // lblPP_GetTriggerOut
            // 
            this.lblPP_GetTriggerOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTriggerOut.Location = new System.Drawing.Point(494, 269);
            this.lblPP_GetTriggerOut.Name = "lblPP_GetTriggerOut";
            this.lblPP_GetTriggerOut.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetTriggerOut.TabIndex = 49;
            this.lblPP_GetTriggerOut.Text = "-";
            this.lblPP_GetTriggerOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_SetTimeOut
            // 
            this.btnPP_SetTimeOut.Location = new System.Drawing.Point(6, 298);
            this.btnPP_SetTimeOut.Name = "btnPP_SetTimeOut";
            this.btnPP_SetTimeOut.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetTimeOut.TabIndex = 50;
            this.btnPP_SetTimeOut.Text = "PP_SetTimeOut( )";
            this.btnPP_SetTimeOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetTimeOut.UseVisualStyleBackColor = true;
            this.btnPP_SetTimeOut.Click += new System.EventHandler(this.btnPP_SetTimeOut_Click);
            // 
            // udPP_SetTimeOut
            // 
            this.udPP_SetTimeOut.Location = new System.Drawing.Point(153, 300);
            this.udPP_SetTimeOut.Maximum = new decimal(new int[] {
            60000,
            0,
            0,
            0});
            this.udPP_SetTimeOut.Name = "udPP_SetTimeOut";
            this.udPP_SetTimeOut.Size = new System.Drawing.Size(100, 20);
            this.udPP_SetTimeOut.TabIndex = 51;
            this.udPP_SetTimeOut.Value = new decimal(new int[] {
            1000,
            0,
            0,
            0});
            // 
            // lblPP_SetTimeOut
            // 
            this.lblPP_SetTimeOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_SetTimeOut.Location = new System.Drawing.Point(259, 298);
            this.lblPP_SetTimeOut.Name = "lblPP_SetTimeOut";
            this.lblPP_SetTimeOut.Size = new System.Drawing.Size(80, 23);
            this.lblPP_SetTimeOut.TabIndex = 52;
            this.lblPP_SetTimeOut.Text = "-";
            this.lblPP_SetTimeOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetTimeOut
            // 
            this.btnPP_GetTimeOut.Location = new System.Drawing.Point(347, 298);
            this.btnPP_GetTimeOut.Name = "btnPP_GetTimeOut";
            this.btnPP_GetTimeOut.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTimeOut.TabIndex = 53;
            this.btnPP_GetTimeOut.Text = "PP_GetTimeOut( )";
            this.btnPP_GetTimeOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTimeOut.UseVisualStyleBackColor = true;
            this.btnPP_GetTimeOut.Click += new System.EventHandler(this.btnPP_GetTimeOut_Click);
            // 
            // lblPP_GetTimeOut
            // 
            this.lblPP_GetTimeOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTimeOut.Location = new System.Drawing.Point(494, 298);
            this.lblPP_GetTimeOut.Name = "lblPP_GetTimeOut";
            this.lblPP_GetTimeOut.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetTimeOut.TabIndex = 54;
            this.lblPP_GetTimeOut.Text = "-";
            this.lblPP_GetTimeOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_SetTimeOutMode
            // 
            this.btnPP_SetTimeOutMode.Location = new System.Drawing.Point(6, 327);
            this.btnPP_SetTimeOutMode.Name = "btnPP_SetTimeOutMode";
            this.btnPP_SetTimeOutMode.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetTimeOutMode.TabIndex = 55;
            this.btnPP_SetTimeOutMode.Text = "PP_SetAutoTimeOutMode( )";
            this.btnPP_SetTimeOutMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetTimeOutMode.UseVisualStyleBackColor = true;
            this.btnPP_SetTimeOutMode.Click += new System.EventHandler(this.btnPP_SetTimeOutMode_Click);
            // 
            // cboPP_SetTimeOutMode
            // 
            this.cboPP_SetTimeOutMode.FormattingEnabled = true;
            this.cboPP_SetTimeOutMode.Items.AddRange(new object[] {
            "ST_OFF",
            "ST_ON"});
            this.cboPP_SetTimeOutMode.Location = new System.Drawing.Point(153, 328);
            this.cboPP_SetTimeOutMode.Name = "cboPP_SetTimeOutMode";
            this.cboPP_SetTimeOutMode.Size = new System.Drawing.Size(100, 21);
            this.cboPP_SetTimeOutMode.TabIndex = 56;
            // 
            // lblPP_SetTimeOutMode
            // 
            this.lblPP_SetTimeOutMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_SetTimeOutMode.Location = new System.Drawing.Point(259, 327);
            this.lblPP_SetTimeOutMode.Name = "lblPP_SetTimeOutMode";
            this.lblPP_SetTimeOutMode.Size = new System.Drawing.Size(80, 23);
            this.lblPP_SetTimeOutMode.TabIndex = 57;
            this.lblPP_SetTimeOutMode.Text = "-";
            this.lblPP_SetTimeOutMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetTimeOutMode
            // 
            this.btnPP_GetTimeOutMode.Location = new System.Drawing.Point(347, 327);
            this.btnPP_GetTimeOutMode.Name = "btnPP_GetTimeOutMode";
            this.btnPP_GetTimeOutMode.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTimeOutMode.TabIndex = 58;
            this.btnPP_GetTimeOutMode.Text = "PP_GetAutoTimeOutMode( )";
            this.btnPP_GetTimeOutMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTimeOutMode.UseVisualStyleBackColor = true;
            this.btnPP_GetTimeOutMode.Click += new System.EventHandler(this.btnPP_GetTimeOutMode_Click);
            // 
            // lblPP_GetTimeOutMode
            // 
            this.lblPP_GetTimeOutMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTimeOutMode.Location = new System.Drawing.Point(494, 327);
            this.lblPP_GetTimeOutMode.Name = "lblPP_GetTimeOutMode";
            this.lblPP_GetTimeOutMode.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetTimeOutMode.TabIndex = 59;
            this.lblPP_GetTimeOutMode.Text = "-";
            this.lblPP_GetTimeOutMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPPInitializeSensor_Addr
            // 
            this.btnPPInitializeSensor_Addr.Location = new System.Drawing.Point(668, 8);
            this.btnPPInitializeSensor_Addr.Name = "btnPPInitializeSensor_Addr";
            this.btnPPInitializeSensor_Addr.Size = new System.Drawing.Size(141, 23);
            this.btnPPInitializeSensor_Addr.TabIndex = 60;
            this.btnPPInitializeSensor_Addr.Text = "LB_InitializeSensor_Addr( )";
            this.btnPPInitializeSensor_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPPInitializeSensor_Addr.UseVisualStyleBackColor = true;
            this.btnPPInitializeSensor_Addr.Click += new System.EventHandler(this.btnPPInitializeSensor_Addr_Click);
            // 
            // lblPPInitializeSensor_Addr
            // 
            this.lblPPInitializeSensor_Addr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPPInitializeSensor_Addr.Location = new System.Drawing.Point(815, 8);
            this.lblPPInitializeSensor_Addr.Name = "lblPPInitializeSensor_Addr";
            this.lblPPInitializeSensor_Addr.Size = new System.Drawing.Size(114, 23);
            this.lblPPInitializeSensor_Addr.TabIndex = 61;
            this.lblPPInitializeSensor_Addr.Text = "-";
            this.lblPPInitializeSensor_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetTraceLength
            // 
            this.btnPP_GetTraceLength.Location = new System.Drawing.Point(668, 37);
            this.btnPP_GetTraceLength.Name = "btnPP_GetTraceLength";
            this.btnPP_GetTraceLength.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTraceLength.TabIndex = 62;
            this.btnPP_GetTraceLength.Text = "PP_GetTraceLength( )";
            this.btnPP_GetTraceLength.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTraceLength.UseVisualStyleBackColor = true;
            this.btnPP_GetTraceLength.Click += new System.EventHandler(this.btnPP_GetTraceLength_Click);
            // 
            // lblPP_GetTraceLength
            // 
            this.lblPP_GetTraceLength.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTraceLength.Location = new System.Drawing.Point(815, 37);
            this.lblPP_GetTraceLength.Name = "lblPP_GetTraceLength";
            this.lblPP_GetTraceLength.Size = new System.Drawing.Size(114, 23);
            this.lblPP_GetTraceLength.TabIndex = 63;
            this.lblPP_GetTraceLength.Text = "-";
            this.lblPP_GetTraceLength.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // button50
            // 
            this.button50.Location = new System.Drawing.Point(668, 298);
            this.button50.Name = "button50";
            this.button50.Size = new System.Drawing.Size(141, 23);
            this.button50.TabIndex = 64;
            this.button50.Text = "Code window";
            this.button50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.button50.UseVisualStyleBackColor = true;
            this.button50.Click += new System.EventHandler(this.button50_Click);
            // 
            // chkAddCode
            // 
            this.chkAddCode.AutoSize = true;
            this.chkAddCode.Location = new System.Drawing.Point(668, 330);
            this.chkAddCode.Name = "chkAddCode";
            this.chkAddCode.Size = new System.Drawing.Size(150, 17);
            this.chkAddCode.TabIndex = 65;
            this.chkAddCode.Text = "Add code to the window";
            this.chkAddCode.UseVisualStyleBackColor = true;
            this.chkAddCode.CheckedChanged += new System.EventHandler(this.chkAddCode_CheckedChanged);
            this.tabGetTrace.Controls.Add(this.btnPP_GetTrace);
            this.tabGetTrace.Controls.Add(this.lblPP_GetTrace);
            this.tabGetTrace.Controls.Add(this.btnPP_GetTraceLength_Tr);
            this.tabGetTrace.Controls.Add(this.lblPP_GetTraceLength_Tr);
            this.tabGetTrace.Controls.Add(this.btnPP_GetTraceAvgPower);
            this.tabGetTrace.Controls.Add(this.lblPP_GetTraceAvgPower);
            this.tabGetTrace.Controls.Add(this.btnPP_GetTracePulsePower);
            this.tabGetTrace.Controls.Add(this.lblPP_GetTracePulsePower);
            this.tabGetTrace.Controls.Add(this.btnPP_GetTracePkPwr);
            this.tabGetTrace.Controls.Add(this.lblPP_GetTracePkPwr);
            this.tabGetTrace.Controls.Add(this.btnPP_GetTraceCrestFactor);
            this.tabGetTrace.Controls.Add(this.lblPP_GetTraceCrestFactor);
            this.tabGetTrace.Controls.Add(this.btnCopy);
            this.tabGetTrace.Controls.Add(this.lstPP_GetTrace);
            this.tabGetTrace.Controls.Add(this.pbTrace);
            this.tabGetTrace.Controls.Add(this.btnDraw);
            this.tabGetTrace.Controls.Add(this.chkAutoDraw);
            this.tabGetTrace.Controls.Add(this.checkBox1);
            // 
            // btnPP_GetTrace
            // 
            this.btnPP_GetTrace.Location = new System.Drawing.Point(6, 8);
            this.btnPP_GetTrace.Name = "btnPP_GetTrace";
            this.btnPP_GetTrace.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTrace.TabIndex = 0;
            this.btnPP_GetTrace.Text = "PP_GetTrace( )";
            this.btnPP_GetTrace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTrace.UseVisualStyleBackColor = true;
            this.btnPP_GetTrace.Click += new System.EventHandler(this.btnPP_GetTrace_Click);
            // 
            // lblPP_GetTrace
            // 
            this.lblPP_GetTrace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTrace.Location = new System.Drawing.Point(153, 8);
            this.lblPP_GetTrace.Name = "lblPP_GetTrace";
            this.lblPP_GetTrace.Size = new System.Drawing.Size(466, 23);
            this.lblPP_GetTrace.TabIndex = 1;
            this.lblPP_GetTrace.Text = "-";
            this.lblPP_GetTrace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // btnPP_GetTraceLength_Tr
            // 
            this.btnPP_GetTraceLength_Tr.Location = new System.Drawing.Point(6, 37);
            this.btnPP_GetTraceLength_Tr.Name = "btnPP_GetTraceLength_Tr";
            this.btnPP_GetTraceLength_Tr.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTraceLength_Tr.TabIndex = 2;
            this.btnPP_GetTraceLength_Tr.Text = "PP_GetTraceLength( )";
            this.btnPP_GetTraceLength_Tr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTraceLength_Tr.UseVisualStyleBackColor = true;
            this.btnPP_GetTraceLength_Tr.Click += new System.EventHandler(this.btnPP_GetTraceLength_Click);
            // 
            // lblPP_GetTraceLength_Tr
            // 
            this.lblPP_GetTraceLength_Tr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTraceLength_Tr.Location = new System.Drawing.Point(153, 37);
            this.lblPP_GetTraceLength_Tr.Name = "lblPP_GetTraceLength_Tr";
            this.lblPP_GetTraceLength_Tr.Size = new System.Drawing.Size(141, 23);
            this.lblPP_GetTraceLength_Tr.TabIndex = 3;
            this.lblPP_GetTraceLength_Tr.Text = "-";
            this.lblPP_GetTraceLength_Tr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetTraceAvgPower
            // 
            this.btnPP_GetTraceAvgPower.Location = new System.Drawing.Point(6, 66);
            this.btnPP_GetTraceAvgPower.Name = "btnPP_GetTraceAvgPower";
            this.btnPP_GetTraceAvgPower.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTraceAvgPower.TabIndex = 4;
            this.btnPP_GetTraceAvgPower.Text = "PP_GetTraceAvgPower( )";
            this.btnPP_GetTraceAvgPower.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTraceAvgPower.UseVisualStyleBackColor = true;
            this.btnPP_GetTraceAvgPower.Click += new System.EventHandler(this.btnPP_GetTraceAvgPower_Click);
            // 
            // lblPP_GetTraceAvgPower
            // 
            this.lblPP_GetTraceAvgPower.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTraceAvgPower.Location = new System.Drawing.Point(153, 66);
            this.lblPP_GetTraceAvgPower.Name = "lblPP_GetTraceAvgPower";
            this.lblPP_GetTraceAvgPower.Size = new System.Drawing.Size(141, 23);
            this.lblPP_GetTraceAvgPower.TabIndex = 5;
            this.lblPP_GetTraceAvgPower.Text = "-";
            this.lblPP_GetTraceAvgPower.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetTracePulsePower
            // 
            this.btnPP_GetTracePulsePower.Location = new System.Drawing.Point(6, 95);
            this.btnPP_GetTracePulsePower.Name = "btnPP_GetTracePulsePower";
            this.btnPP_GetTracePulsePower.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTracePulsePower.TabIndex = 6;
            this.btnPP_GetTracePulsePower.Text = "PP_GetTracePulsePower( )";
            this.btnPP_GetTracePulsePower.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTracePulsePower.UseVisualStyleBackColor = true;
            this.btnPP_GetTracePulsePower.Click += new System.EventHandler(this.btnPP_GetTracePulsePower_Click);
            // 
            // lblPP_GetTracePulsePower
            // 
            this.lblPP_GetTracePulsePower.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTracePulsePower.Location = new System.Drawing.Point(153, 95);
            this.lblPP_GetTracePulsePower.Name = "lblPP_GetTracePulsePower";
            this.lblPP_GetTracePulsePower.Size = new System.Drawing.Size(141, 23);
            this.lblPP_GetTracePulsePower.TabIndex = 7;
            this.lblPP_GetTracePulsePower.Text = "-";
            this.lblPP_GetTracePulsePower.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetTracePkPwr
            // 
            this.btnPP_GetTracePkPwr.Location = new System.Drawing.Point(6, 124);
            this.btnPP_GetTracePkPwr.Name = "btnPP_GetTracePkPwr";
            this.btnPP_GetTracePkPwr.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTracePkPwr.TabIndex = 8;
            this.btnPP_GetTracePkPwr.Text = "PP_GetTracePkPwr( )";
            this.btnPP_GetTracePkPwr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTracePkPwr.UseVisualStyleBackColor = true;
            this.btnPP_GetTracePkPwr.Click += new System.EventHandler(this.btnPP_GetTracePkPwr_Click);
            // 
            // lblPP_GetTracePkPwr
            // 
            this.lblPP_GetTracePkPwr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTracePkPwr.Location = new System.Drawing.Point(153, 124);
            this.lblPP_GetTracePkPwr.Name = "lblPP_GetTracePkPwr";
            this.lblPP_GetTracePkPwr.Size = new System.Drawing.Size(141, 23);
            this.lblPP_GetTracePkPwr.TabIndex = 9;
            this.lblPP_GetTracePkPwr.Text = "-";
            this.lblPP_GetTracePkPwr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetTraceCrestFactor
            // 
            this.btnPP_GetTraceCrestFactor.Location = new System.Drawing.Point(6, 153);
            this.btnPP_GetTraceCrestFactor.Name = "btnPP_GetTraceCrestFactor";
            this.btnPP_GetTraceCrestFactor.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetTraceCrestFactor.TabIndex = 10;
            this.btnPP_GetTraceCrestFactor.Text = "PP_GetTraceCrestFactor( )";
            this.btnPP_GetTraceCrestFactor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetTraceCrestFactor.UseVisualStyleBackColor = true;
            this.btnPP_GetTraceCrestFactor.Click += new System.EventHandler(this.btnPP_GetTraceCrestFactor_Click);
            // 
            // lblPP_GetTraceCrestFactor
            // 
            this.lblPP_GetTraceCrestFactor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetTraceCrestFactor.Location = new System.Drawing.Point(153, 153);
            this.lblPP_GetTraceCrestFactor.Name = "lblPP_GetTraceCrestFactor";
            this.lblPP_GetTraceCrestFactor.Size = new System.Drawing.Size(141, 23);
            this.lblPP_GetTraceCrestFactor.TabIndex = 11;
            this.lblPP_GetTraceCrestFactor.Text = "-";
            this.lblPP_GetTraceCrestFactor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnCopy
            // 
            this.btnCopy.Location = new System.Drawing.Point(6, 182);
            this.btnCopy.Name = "btnCopy";
            this.btnCopy.Size = new System.Drawing.Size(141, 23);
            this.btnCopy.TabIndex = 12;
            this.btnCopy.Text = "List && copy trace";
            this.btnCopy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnCopy.UseVisualStyleBackColor = true;
            this.btnCopy.Click += new System.EventHandler(this.btnCopy_Click);
            // 
            // lstPP_GetTrace
            // 
            this.lstPP_GetTrace.FormattingEnabled = true;
            this.lstPP_GetTrace.Location = new System.Drawing.Point(300, 37);
            this.lstPP_GetTrace.Name = "lstPP_GetTrace";
            this.lstPP_GetTrace.Size = new System.Drawing.Size(319, 316);
            this.lstPP_GetTrace.TabIndex = 13;
            // 
            // pbTrace
            // 
            this.pbTrace.BackColor = System.Drawing.Color.White;
            this.pbTrace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.pbTrace.Location = new System.Drawing.Point(627, 37);
            this.pbTrace.Name = "pbTrace";
            this.pbTrace.Size = new System.Drawing.Size(300, 250);
            this.pbTrace.TabIndex = 14;
            this.pbTrace.TabStop = false;
            // 
            // btnDraw
            // 
            this.btnDraw.Location = new System.Drawing.Point(627, 295);
            this.btnDraw.Name = "btnDraw";
            this.btnDraw.Size = new System.Drawing.Size(141, 23);
            this.btnDraw.TabIndex = 15;
            this.btnDraw.Text = "Draw trace";
            this.btnDraw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnDraw.UseVisualStyleBackColor = true;
            this.btnDraw.Click += new System.EventHandler(this.btnDraw_Click);
            // 
            // chkAutoDraw
            // 
            this.chkAutoDraw.AutoSize = true;
            this.chkAutoDraw.Location = new System.Drawing.Point(776, 298);
            this.chkAutoDraw.Name = "chkAutoDraw";
            this.chkAutoDraw.Size = new System.Drawing.Size(72, 17);
            this.chkAutoDraw.TabIndex = 16;
            this.chkAutoDraw.Text = "Auto draw";
            this.chkAutoDraw.UseVisualStyleBackColor = true;
            this.chkAutoDraw.CheckedChanged += new System.EventHandler(this.chkAutoDraw_CheckedChanged);
            // 
            // checkBox1
            // 
            this.checkBox1.AutoSize = true;
            this.checkBox1.Location = new System.Drawing.Point(776, 324);
            this.checkBox1.Name = "checkBox1";
            this.checkBox1.Size = new System.Drawing.Size(130, 17);
            this.checkBox1.TabIndex = 17;
            this.checkBox1.Text = "Draw the next sweep";
            this.checkBox1.UseVisualStyleBackColor = true;
            this.tabPPMarkers.Controls.Add(this.btnPP_CurrTrace2AnalysisTrace);
            this.tabPPMarkers.Controls.Add(this.lblPP_CurrTrace2AnalysisTrace);
            this.tabPPMarkers.Controls.Add(this.btnPP_CurrTrace2AnalysisTrace_Mrks);
            this.tabPPMarkers.Controls.Add(this.lblPP_CurrTrace2AnalysisTrace_Mrks);
            this.tabPPMarkers.Controls.Add(this.udPP_GetPeaks_Idx_PkCrit_Mkrs);
            this.tabPPMarkers.Controls.Add(this.udPP_GetPeaks_Idx_MeasThresh_Mkrs);
            this.tabPPMarkers.Controls.Add(this.btnPP_GetAnalysisTraceLength);
            this.tabPPMarkers.Controls.Add(this.lblPP_GetAnalysisTraceLength);
            this.tabPPMarkers.Controls.Add(this.btnPP_GetPeaks_Idx);
            this.tabPPMarkers.Controls.Add(this.btnPP_GetPeaksFromTr_Val);
            this.tabPPMarkers.Controls.Add(this.lblPP_GetPeaks_Idx_Count);
            this.tabPPMarkers.Controls.Add(this.lblPP_GetPeaks_Val_Count);
            this.tabPPMarkers.Controls.Add(this.lstPP_GetPeaks_Idx);
            this.tabPPMarkers.Controls.Add(this.lstPP_GetPeaks_Val);
            this.tabPPMarkers.Controls.Add(this.udMkrIdx);
            this.tabPPMarkers.Controls.Add(this.btnPP_SetMarkerMode);
            this.tabPPMarkers.Controls.Add(this.cboPP_SetMarkerMode);
            this.tabPPMarkers.Controls.Add(this.lblPP_SetMarkerMode);
            this.tabPPMarkers.Controls.Add(this.btnPP_GetMarkerMode);
            this.tabPPMarkers.Controls.Add(this.lblPP_GetMarkerMode);
            this.tabPPMarkers.Controls.Add(this.btnPP_MarkerToPk);
            this.tabPPMarkers.Controls.Add(this.lblPP_MarkerToPk);
            this.tabPPMarkers.Controls.Add(this.btnPP_MarkerToLowestPk);
            this.tabPPMarkers.Controls.Add(this.lblPP_MarkerToLowestPk);
            this.tabPPMarkers.Controls.Add(this.btnPP_MarkerPkHigher);
            this.tabPPMarkers.Controls.Add(this.lblPP_MarkerPkHigher);
            this.tabPPMarkers.Controls.Add(this.btnPP_MarkerPkLower);
            this.tabPPMarkers.Controls.Add(this.lblPP_MarkerPkLower);
            this.tabPPMarkers.Controls.Add(this.btnPP_MarkerToFirstPk);
            this.tabPPMarkers.Controls.Add(this.lblPP_MarkerToFirstPk);
            this.tabPPMarkers.Controls.Add(this.btnPP_MarkerToLastPk);
            this.tabPPMarkers.Controls.Add(this.lblPP_MarkerToLastPk);
            this.tabPPMarkers.Controls.Add(this.btnPP_MarkerPrevPk);
            this.tabPPMarkers.Controls.Add(this.lblPP_MarkerPrevPk);
            this.tabPPMarkers.Controls.Add(this.btnPP_MarkerNextPk);
            this.tabPPMarkers.Controls.Add(this.lblPP_MarkerNextPk);
            this.tabPPMarkers.Controls.Add(this.btnPP_MarkerPosIsValid);
            this.tabPPMarkers.Controls.Add(this.lblPP_MarkerPosIsValid);
            this.tabPPMarkers.Controls.Add(this.btnGetMarkerAmp);
            this.tabPPMarkers.Controls.Add(this.lblGetMarkerAmp);
            this.tabPPMarkers.Controls.Add(this.btnGetMarkerDeltaAmp);
            this.tabPPMarkers.Controls.Add(this.lblGetMarkerDeltaAmp);
            this.tabPPMarkers.Controls.Add(this.btnSetGetMarkerPosition);
            this.tabPPMarkers.Controls.Add(this.udSetGetMarkerPosition);
            this.tabPPMarkers.Controls.Add(this.lblSetGetMarkerPosition);
            this.tabPPMarkers.Controls.Add(this.btnSetGetMarkerTime);
            this.tabPPMarkers.Controls.Add(this.udSetGetMarkerTime);
            this.tabPPMarkers.Controls.Add(this.lblSetGetMarkerTime);
            this.tabPPMarkers.Controls.Add(this.btnSetGetDeltaMarkerTime);
            this.tabPPMarkers.Controls.Add(this.udSetGetDeltaMarkerTime);
            this.tabPPMarkers.Controls.Add(this.lblSetGetDeltaMarkerTime);
            this.tabPPMarkers.Controls.Add(this.btnGetMarkerPosition);
            this.tabPPMarkers.Controls.Add(this.lblGetMarkerPosition);
            this.tabPPMarkers.Controls.Add(this.button2);
            this.tabPPMarkers.Controls.Add(this.lblGetMarkerTime);
            this.tabPPMarkers.Controls.Add(this.btnGetDeltaMarkerTime);
            this.tabPPMarkers.Controls.Add(this.lblGetDeltaMarkerTime);
            this.tabPPMarkers.Controls.Add(this.btnPP_GetPulseEdgesPosition);
            this.tabPPMarkers.Controls.Add(this.udPulseEdgesPos);
            this.tabPPMarkers.Controls.Add(this.lblPulseEdgesPos);
            this.tabPPMarkers.Controls.Add(this.btnPP_GetPulseEdgesTime);
            this.tabPPMarkers.Controls.Add(this.udPulseEdgesTime);
            this.tabPPMarkers.Controls.Add(this.lblPulseEdgesTime);
            // 
            // btnPP_CurrTrace2AnalysisTrace
            // 
            this.btnPP_CurrTrace2AnalysisTrace.Location = new System.Drawing.Point(6, 8);
            this.btnPP_CurrTrace2AnalysisTrace.Name = "btnPP_CurrTrace2AnalysisTrace";
            this.btnPP_CurrTrace2AnalysisTrace.Size = new System.Drawing.Size(141, 23);
            this.btnPP_CurrTrace2AnalysisTrace.TabIndex = 0;
            this.btnPP_CurrTrace2AnalysisTrace.Text = "Trace to analysis trace";
            this.btnPP_CurrTrace2AnalysisTrace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_CurrTrace2AnalysisTrace.UseVisualStyleBackColor = true;
            this.btnPP_CurrTrace2AnalysisTrace.Click += new System.EventHandler(this.btnPP_CurrTrace2AnalysisTrace_Click);
            // 
            // lblPP_CurrTrace2AnalysisTrace
            // 
            this.lblPP_CurrTrace2AnalysisTrace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_CurrTrace2AnalysisTrace.Location = new System.Drawing.Point(153, 8);
            this.lblPP_CurrTrace2AnalysisTrace.Name = "lblPP_CurrTrace2AnalysisTrace";
            this.lblPP_CurrTrace2AnalysisTrace.Size = new System.Drawing.Size(141, 23);
            this.lblPP_CurrTrace2AnalysisTrace.TabIndex = 1;
            this.lblPP_CurrTrace2AnalysisTrace.Text = "-";
            this.lblPP_CurrTrace2AnalysisTrace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_CurrTrace2AnalysisTrace_Mrks
            // 
            this.btnPP_CurrTrace2AnalysisTrace_Mrks.Location = new System.Drawing.Point(6, 37);
            this.btnPP_CurrTrace2AnalysisTrace_Mrks.Name = "btnPP_CurrTrace2AnalysisTrace_Mrks";
            this.btnPP_CurrTrace2AnalysisTrace_Mrks.Size = new System.Drawing.Size(141, 23);
            this.btnPP_CurrTrace2AnalysisTrace_Mrks.TabIndex = 2;
            this.btnPP_CurrTrace2AnalysisTrace_Mrks.Text = "To analysis, pk settings";
            this.btnPP_CurrTrace2AnalysisTrace_Mrks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_CurrTrace2AnalysisTrace_Mrks.UseVisualStyleBackColor = true;
            this.btnPP_CurrTrace2AnalysisTrace_Mrks.Click += new System.EventHandler(this.btnPP_CurrTrace2AnalysisTrace_Mrks_Click);
            // 
            // lblPP_CurrTrace2AnalysisTrace_Mrks
            // 
            this.lblPP_CurrTrace2AnalysisTrace_Mrks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_CurrTrace2AnalysisTrace_Mrks.Location = new System.Drawing.Point(153, 37);
            this.lblPP_CurrTrace2AnalysisTrace_Mrks.Name = "lblPP_CurrTrace2AnalysisTrace_Mrks";
            this.lblPP_CurrTrace2AnalysisTrace_Mrks.Size = new System.Drawing.Size(141, 23);
            this.lblPP_CurrTrace2AnalysisTrace_Mrks.TabIndex = 3;
            this.lblPP_CurrTrace2AnalysisTrace_Mrks.Text = "-";
            this.lblPP_CurrTrace2AnalysisTrace_Mrks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // udPP_GetPeaks_Idx_PkCrit_Mkrs
            // 
            this.udPP_GetPeaks_Idx_PkCrit_Mkrs.DecimalPlaces = 1;
            this.udPP_GetPeaks_Idx_PkCrit_Mkrs.Location = new System.Drawing.Point(80, 68);
            this.udPP_GetPeaks_Idx_PkCrit_Mkrs.Maximum = new decimal(new int[] {
            100,
            0,
            0,
            0});
            this.udPP_GetPeaks_Idx_PkCrit_Mkrs.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.udPP_GetPeaks_Idx_PkCrit_Mkrs.Name = "udPP_GetPeaks_Idx_PkCrit_Mkrs";
            this.udPP_GetPeaks_Idx_PkCrit_Mkrs.Size = new System.Drawing.Size(61, 20);
            this.udPP_GetPeaks_Idx_PkCrit_Mkrs.TabIndex = 5;
            this.udPP_GetPeaks_Idx_PkCrit_Mkrs.Value = new decimal(new int[] {
            10,
            0,
            0,
            0});
            // 
            // udPP_GetPeaks_Idx_MeasThresh_Mkrs
            // 
            this.udPP_GetPeaks_Idx_MeasThresh_Mkrs.DecimalPlaces = 1;
            this.udPP_GetPeaks_Idx_MeasThresh_Mkrs.Location = new System.Drawing.Point(233, 68);
            this.udPP_GetPeaks_Idx_MeasThresh_Mkrs.Maximum = new decimal(new int[] {
            30,
            0,
            0,
            0});
            this.udPP_GetPeaks_Idx_MeasThresh_Mkrs.Minimum = new decimal(new int[] {
            100,
            0,
            0,
            -2147483648});
            this.udPP_GetPeaks_Idx_MeasThresh_Mkrs.Name = "udPP_GetPeaks_Idx_MeasThresh_Mkrs";
            this.udPP_GetPeaks_Idx_MeasThresh_Mkrs.Size = new System.Drawing.Size(61, 20);
            this.udPP_GetPeaks_Idx_MeasThresh_Mkrs.TabIndex = 7;
            this.udPP_GetPeaks_Idx_MeasThresh_Mkrs.Value = new decimal(new int[] {
            40,
            0,
            0,
            -2147483648});
            // 
            // btnPP_GetAnalysisTraceLength
            // 
            this.btnPP_GetAnalysisTraceLength.Location = new System.Drawing.Point(6, 95);
            this.btnPP_GetAnalysisTraceLength.Name = "btnPP_GetAnalysisTraceLength";
            this.btnPP_GetAnalysisTraceLength.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetAnalysisTraceLength.TabIndex = 8;
            this.btnPP_GetAnalysisTraceLength.Text = "Analysis trace length";
            this.btnPP_GetAnalysisTraceLength.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetAnalysisTraceLength.UseVisualStyleBackColor = true;
            this.btnPP_GetAnalysisTraceLength.Click += new System.EventHandler(this.btnPP_GetAnalysisTraceLength_Click);
            // 
            // lblPP_GetAnalysisTraceLength
            // 
            this.lblPP_GetAnalysisTraceLength.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetAnalysisTraceLength.Location = new System.Drawing.Point(153, 95);
            this.lblPP_GetAnalysisTraceLength.Name = "lblPP_GetAnalysisTraceLength";
            this.lblPP_GetAnalysisTraceLength.Size = new System.Drawing.Size(141, 23);
            this.lblPP_GetAnalysisTraceLength.TabIndex = 9;
            this.lblPP_GetAnalysisTraceLength.Text = "-";
            this.lblPP_GetAnalysisTraceLength.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetPeaks_Idx
            // 
            this.btnPP_GetPeaks_Idx.Location = new System.Drawing.Point(6, 124);
            this.btnPP_GetPeaks_Idx.Name = "btnPP_GetPeaks_Idx";
            this.btnPP_GetPeaks_Idx.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetPeaks_Idx.TabIndex = 10;
            this.btnPP_GetPeaks_Idx.Text = "PP_GetPeaks_Idx( )";
            this.btnPP_GetPeaks_Idx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetPeaks_Idx.UseVisualStyleBackColor = true;
            this.btnPP_GetPeaks_Idx.Click += new System.EventHandler(this.btnPP_GetPeaks_Idx_Click);
            // 
            // btnPP_GetPeaksFromTr_Val
            // 
            this.btnPP_GetPeaksFromTr_Val.Location = new System.Drawing.Point(153, 124);
            this.btnPP_GetPeaksFromTr_Val.Name = "btnPP_GetPeaksFromTr_Val";
            this.btnPP_GetPeaksFromTr_Val.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetPeaksFromTr_Val.TabIndex = 11;
            this.btnPP_GetPeaksFromTr_Val.Text = "PP_GetPeaks_Val( )";
            this.btnPP_GetPeaksFromTr_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetPeaksFromTr_Val.UseVisualStyleBackColor = true;
            this.btnPP_GetPeaksFromTr_Val.Click += new System.EventHandler(this.btnPP_GetPeaksFromTr_Val_Click);
            // 
            // lblPP_GetPeaks_Idx_Count
            // 
            this.lblPP_GetPeaks_Idx_Count.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetPeaks_Idx_Count.Location = new System.Drawing.Point(6, 153);
            this.lblPP_GetPeaks_Idx_Count.Name = "lblPP_GetPeaks_Idx_Count";
            this.lblPP_GetPeaks_Idx_Count.Size = new System.Drawing.Size(141, 23);
            this.lblPP_GetPeaks_Idx_Count.TabIndex = 12;
            this.lblPP_GetPeaks_Idx_Count.Text = "-";
            this.lblPP_GetPeaks_Idx_Count.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblPP_GetPeaks_Val_Count
            // 
            this.lblPP_GetPeaks_Val_Count.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetPeaks_Val_Count.Location = new System.Drawing.Point(153, 153);
            this.lblPP_GetPeaks_Val_Count.Name = "lblPP_GetPeaks_Val_Count";
            this.lblPP_GetPeaks_Val_Count.Size = new System.Drawing.Size(141, 23);
            this.lblPP_GetPeaks_Val_Count.TabIndex = 13;
            this.lblPP_GetPeaks_Val_Count.Text = "-";
            this.lblPP_GetPeaks_Val_Count.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lstPP_GetPeaks_Idx
            // 
            this.lstPP_GetPeaks_Idx.FormattingEnabled = true;
            this.lstPP_GetPeaks_Idx.Location = new System.Drawing.Point(6, 182);
            this.lstPP_GetPeaks_Idx.Name = "lstPP_GetPeaks_Idx";
            this.lstPP_GetPeaks_Idx.Size = new System.Drawing.Size(141, 173);
            this.lstPP_GetPeaks_Idx.TabIndex = 14;
            // 
            // lstPP_GetPeaks_Val
            // 
            this.lstPP_GetPeaks_Val.FormattingEnabled = true;
            this.lstPP_GetPeaks_Val.Location = new System.Drawing.Point(153, 182);
            this.lstPP_GetPeaks_Val.Name = "lstPP_GetPeaks_Val";
            this.lstPP_GetPeaks_Val.Size = new System.Drawing.Size(141, 173);
            this.lstPP_GetPeaks_Val.TabIndex = 15;
            // 
            // udMkrIdx
            // 
            this.udMkrIdx.Location = new System.Drawing.Point(450, 10);
            this.udMkrIdx.Maximum = new decimal(new int[] {
            7,
            0,
            0,
            0});
            this.udMkrIdx.Name = "udMkrIdx";
            this.udMkrIdx.Size = new System.Drawing.Size(60, 20);
            this.udMkrIdx.TabIndex = 17;
            this.udMkrIdx.ValueChanged += new System.EventHandler(this.udMkrIdx_ValueChanged);
            // 
            // btnPP_SetMarkerMode
            // 
            this.btnPP_SetMarkerMode.Location = new System.Drawing.Point(303, 37);
            this.btnPP_SetMarkerMode.Name = "btnPP_SetMarkerMode";
            this.btnPP_SetMarkerMode.Size = new System.Drawing.Size(141, 23);
            this.btnPP_SetMarkerMode.TabIndex = 18;
            this.btnPP_SetMarkerMode.Text = "PP_SetMarkerMode( )";
            this.btnPP_SetMarkerMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_SetMarkerMode.UseVisualStyleBackColor = true;
            this.btnPP_SetMarkerMode.Click += new System.EventHandler(this.btnPP_SetMarkerMode_Click);
            // 
            // cboPP_SetMarkerMode
            // 
            this.cboPP_SetMarkerMode.FormattingEnabled = true;
            this.cboPP_SetMarkerMode.Items.AddRange(new object[] {
            "MKR_OFF",
            "NORMAL_MKR",
            "DELTA_MKR"});
            this.cboPP_SetMarkerMode.Location = new System.Drawing.Point(450, 38);
            this.cboPP_SetMarkerMode.Name = "cboPP_SetMarkerMode";
            this.cboPP_SetMarkerMode.Size = new System.Drawing.Size(92, 21);
            this.cboPP_SetMarkerMode.TabIndex = 19;
            // 
            // lblPP_SetMarkerMode
            // 
            this.lblPP_SetMarkerMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_SetMarkerMode.Location = new System.Drawing.Point(548, 37);
            this.lblPP_SetMarkerMode.Name = "lblPP_SetMarkerMode";
            this.lblPP_SetMarkerMode.Size = new System.Drawing.Size(67, 23);
            this.lblPP_SetMarkerMode.TabIndex = 20;
            this.lblPP_SetMarkerMode.Text = "-";
            this.lblPP_SetMarkerMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetMarkerMode
            // 
            this.btnPP_GetMarkerMode.Location = new System.Drawing.Point(303, 66);
            this.btnPP_GetMarkerMode.Name = "btnPP_GetMarkerMode";
            this.btnPP_GetMarkerMode.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetMarkerMode.TabIndex = 21;
            this.btnPP_GetMarkerMode.Text = "PP_GetMarkerMode( )";
            this.btnPP_GetMarkerMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetMarkerMode.UseVisualStyleBackColor = true;
            this.btnPP_GetMarkerMode.Click += new System.EventHandler(this.btnPP_GetMarkerMode_Click);
            // 
            // lblPP_GetMarkerMode
            // 
            this.lblPP_GetMarkerMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetMarkerMode.Location = new System.Drawing.Point(450, 66);
            this.lblPP_GetMarkerMode.Name = "lblPP_GetMarkerMode";
            this.lblPP_GetMarkerMode.Size = new System.Drawing.Size(165, 23);
            this.lblPP_GetMarkerMode.TabIndex = 22;
            this.lblPP_GetMarkerMode.Text = "-";
            this.lblPP_GetMarkerMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_MarkerToPk
            // 
            this.btnPP_MarkerToPk.Location = new System.Drawing.Point(303, 95);
            this.btnPP_MarkerToPk.Name = "btnPP_MarkerToPk";
            this.btnPP_MarkerToPk.Size = new System.Drawing.Size(141, 23);
            this.btnPP_MarkerToPk.TabIndex = 23;
            this.btnPP_MarkerToPk.Text = "PP_MarkerToPk( )";
            this.btnPP_MarkerToPk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_MarkerToPk.UseVisualStyleBackColor = true;
            this.btnPP_MarkerToPk.Click += new System.EventHandler(this.btnPP_MarkerToPk_Click);
            // 
            // lblPP_MarkerToPk
            // 
            this.lblPP_MarkerToPk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_MarkerToPk.Location = new System.Drawing.Point(450, 95);
            this.lblPP_MarkerToPk.Name = "lblPP_MarkerToPk";
            this.lblPP_MarkerToPk.Size = new System.Drawing.Size(165, 23);
            this.lblPP_MarkerToPk.TabIndex = 24;
            this.lblPP_MarkerToPk.Text = "-";
            this.lblPP_MarkerToPk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_MarkerToLowestPk
            // 
            this.btnPP_MarkerToLowestPk.Location = new System.Drawing.Point(303, 124);
            this.btnPP_MarkerToLowestPk.Name = "btnPP_MarkerToLowestPk";
            this.btnPP_MarkerToLowestPk.Size = new System.Drawing.Size(141, 23);
            this.btnPP_MarkerToLowestPk.TabIndex = 25;
            this.btnPP_MarkerToLowestPk.Text = "PP_MarkerToLowestPk( )";
            this.btnPP_MarkerToLowestPk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_MarkerToLowestPk.UseVisualStyleBackColor = true;
            this.btnPP_MarkerToLowestPk.Click += new System.EventHandler(this.btnPP_MarkerToLowestPk_Click);
            // 
            // lblPP_MarkerToLowestPk
            // 
            this.lblPP_MarkerToLowestPk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_MarkerToLowestPk.Location = new System.Drawing.Point(450, 124);
            this.lblPP_MarkerToLowestPk.Name = "lblPP_MarkerToLowestPk";
            this.lblPP_MarkerToLowestPk.Size = new System.Drawing.Size(165, 23);
            this.lblPP_MarkerToLowestPk.TabIndex = 26;
            this.lblPP_MarkerToLowestPk.Text = "-";
            this.lblPP_MarkerToLowestPk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_MarkerPkHigher
            // 
            this.btnPP_MarkerPkHigher.Location = new System.Drawing.Point(303, 153);
            this.btnPP_MarkerPkHigher.Name = "btnPP_MarkerPkHigher";
            this.btnPP_MarkerPkHigher.Size = new System.Drawing.Size(141, 23);
            this.btnPP_MarkerPkHigher.TabIndex = 27;
            this.btnPP_MarkerPkHigher.Text = "PP_MarkerPkHigher( )";
            this.btnPP_MarkerPkHigher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_MarkerPkHigher.UseVisualStyleBackColor = true;
            this.btnPP_MarkerPkHigher.Click += new System.EventHandler(this.btnPP_MarkerPkHigher_Click);
            // 
            // lblPP_MarkerPkHigher
            // 
            this.lblPP_MarkerPkHigher.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_MarkerPkHigher.Location = new System.Drawing.Point(450, 153);
            this.lblPP_MarkerPkHigher.Name = "lblPP_MarkerPkHigher";
            this.lblPP_MarkerPkHigher.Size = new System.Drawing.Size(165, 23);
            this.lblPP_MarkerPkHigher.TabIndex = 28;
            this.lblPP_MarkerPkHigher.Text = "-";
            this.lblPP_MarkerPkHigher.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_MarkerPkLower
            // 
            this.btnPP_MarkerPkLower.Location = new System.Drawing.Point(303, 182);
            this.btnPP_MarkerPkLower.Name = "btnPP_MarkerPkLower";
            this.btnPP_MarkerPkLower.Size = new System.Drawing.Size(141, 23);
            this.btnPP_MarkerPkLower.TabIndex = 29;
            this.btnPP_MarkerPkLower.Text = "PP_MarkerPkLower( )";
            this.btnPP_MarkerPkLower.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_MarkerPkLower.UseVisualStyleBackColor = true;
            this.btnPP_MarkerPkLower.Click += new System.EventHandler(this.btnPP_MarkerPkLower_Click);
            // 
            // lblPP_MarkerPkLower
            // 
            this.lblPP_MarkerPkLower.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_MarkerPkLower.Location = new System.Drawing.Point(450, 182);
            this.lblPP_MarkerPkLower.Name = "lblPP_MarkerPkLower";
            this.lblPP_MarkerPkLower.Size = new System.Drawing.Size(165, 23);
            this.lblPP_MarkerPkLower.TabIndex = 30;
            this.lblPP_MarkerPkLower.Text = "-";
            this.lblPP_MarkerPkLower.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_MarkerToFirstPk
            // 
            this.btnPP_MarkerToFirstPk.Location = new System.Drawing.Point(303, 211);
            this.btnPP_MarkerToFirstPk.Name = "btnPP_MarkerToFirstPk";
            this.btnPP_MarkerToFirstPk.Size = new System.Drawing.Size(141, 23);
            this.btnPP_MarkerToFirstPk.TabIndex = 31;
            this.btnPP_MarkerToFirstPk.Text = "PP_MarkerToFirstPk( )";
            this.btnPP_MarkerToFirstPk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_MarkerToFirstPk.UseVisualStyleBackColor = true;
            this.btnPP_MarkerToFirstPk.Click += new System.EventHandler(this.btnPP_MarkerToFirstPk_Click);
            // 
            // lblPP_MarkerToFirstPk
            // 
            this.lblPP_MarkerToFirstPk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_MarkerToFirstPk.Location = new System.Drawing.Point(450, 211);
            this.lblPP_MarkerToFirstPk.Name = "lblPP_MarkerToFirstPk";
            this.lblPP_MarkerToFirstPk.Size = new System.Drawing.Size(165, 23);
            this.lblPP_MarkerToFirstPk.TabIndex = 32;
            this.lblPP_MarkerToFirstPk.Text = "-";
            this.lblPP_MarkerToFirstPk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_MarkerToLastPk
            // 
            this.btnPP_MarkerToLastPk.Location = new System.Drawing.Point(303, 240);
            this.btnPP_MarkerToLastPk.Name = "btnPP_MarkerToLastPk";
            this.btnPP_MarkerToLastPk.Size = new System.Drawing.Size(141, 23);
            this.btnPP_MarkerToLastPk.TabIndex = 33;
            this.btnPP_MarkerToLastPk.Text = "PP_MarkerToLastPk( )";
            this.btnPP_MarkerToLastPk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_MarkerToLastPk.UseVisualStyleBackColor = true;
            this.btnPP_MarkerToLastPk.Click += new System.EventHandler(this.btnPP_MarkerToLastPk_Click);
            // 
            // lblPP_MarkerToLastPk
            // 
            this.lblPP_MarkerToLastPk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_MarkerToLastPk.Location = new System.Drawing.Point(450, 240);
            this.lblPP_MarkerToLastPk.Name = "lblPP_MarkerToLastPk";
            this.lblPP_MarkerToLastPk.Size = new System.Drawing.Size(165, 23);
            this.lblPP_MarkerToLastPk.TabIndex = 34;
            this.lblPP_MarkerToLastPk.Text = "-";
            this.lblPP_MarkerToLastPk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_MarkerPrevPk
            // 
            this.btnPP_MarkerPrevPk.Location = new System.Drawing.Point(303, 269);
            this.btnPP_MarkerPrevPk.Name = "btnPP_MarkerPrevPk";
            this.btnPP_MarkerPrevPk.Size = new System.Drawing.Size(141, 23);
            this.btnPP_MarkerPrevPk.TabIndex = 35;
            this.btnPP_MarkerPrevPk.Text = "PP_MarkerPrevPk( )";
            this.btnPP_MarkerPrevPk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_MarkerPrevPk.UseVisualStyleBackColor = true;
            this.btnPP_MarkerPrevPk.Click += new System.EventHandler(this.btnPP_MarkerPrevPk_Click);
            // 
            // lblPP_MarkerPrevPk
            // 
            this.lblPP_MarkerPrevPk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_MarkerPrevPk.Location = new System.Drawing.Point(450, 269);
            this.lblPP_MarkerPrevPk.Name = "lblPP_MarkerPrevPk";
            this.lblPP_MarkerPrevPk.Size = new System.Drawing.Size(165, 23);
            this.lblPP_MarkerPrevPk.TabIndex = 36;
            this.lblPP_MarkerPrevPk.Text = "-";
            this.lblPP_MarkerPrevPk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_MarkerNextPk
            // 
            this.btnPP_MarkerNextPk.Location = new System.Drawing.Point(303, 298);
            this.btnPP_MarkerNextPk.Name = "btnPP_MarkerNextPk";
            this.btnPP_MarkerNextPk.Size = new System.Drawing.Size(141, 23);
            this.btnPP_MarkerNextPk.TabIndex = 37;
            this.btnPP_MarkerNextPk.Text = "PP_MarkerNextPk( )";
            this.btnPP_MarkerNextPk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_MarkerNextPk.UseVisualStyleBackColor = true;
            this.btnPP_MarkerNextPk.Click += new System.EventHandler(this.btnPP_MarkerNextPk_Click);
            // 
            // lblPP_MarkerNextPk
            // 
            this.lblPP_MarkerNextPk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_MarkerNextPk.Location = new System.Drawing.Point(450, 298);
            this.lblPP_MarkerNextPk.Name = "lblPP_MarkerNextPk";
            this.lblPP_MarkerNextPk.Size = new System.Drawing.Size(165, 23);
            this.lblPP_MarkerNextPk.TabIndex = 38;
            this.lblPP_MarkerNextPk.Text = "-";
            this.lblPP_MarkerNextPk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_MarkerPosIsValid
            // 
            this.btnPP_MarkerPosIsValid.Location = new System.Drawing.Point(303, 327);
            this.btnPP_MarkerPosIsValid.Name = "btnPP_MarkerPosIsValid";
            this.btnPP_MarkerPosIsValid.Size = new System.Drawing.Size(141, 23);
            this.btnPP_MarkerPosIsValid.TabIndex = 39;
            this.btnPP_MarkerPosIsValid.Text = "PP_MarkerPosIsValid( )";
            this.btnPP_MarkerPosIsValid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_MarkerPosIsValid.UseVisualStyleBackColor = true;
            this.btnPP_MarkerPosIsValid.Click += new System.EventHandler(this.btnPP_MarkerPosIsValid_Click);
            // 
            // lblPP_MarkerPosIsValid
            // 
            this.lblPP_MarkerPosIsValid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_MarkerPosIsValid.Location = new System.Drawing.Point(450, 327);
            this.lblPP_MarkerPosIsValid.Name = "lblPP_MarkerPosIsValid";
            this.lblPP_MarkerPosIsValid.Size = new System.Drawing.Size(165, 23);
            this.lblPP_MarkerPosIsValid.TabIndex = 40;
            this.lblPP_MarkerPosIsValid.Text = "-";
            this.lblPP_MarkerPosIsValid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetMarkerAmp
            // 
            this.btnGetMarkerAmp.Location = new System.Drawing.Point(621, 8);
            this.btnGetMarkerAmp.Name = "btnGetMarkerAmp";
            this.btnGetMarkerAmp.Size = new System.Drawing.Size(141, 23);
            this.btnGetMarkerAmp.TabIndex = 41;
            this.btnGetMarkerAmp.Text = "PP_GetMarkerAmp( )";
            this.btnGetMarkerAmp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetMarkerAmp.UseVisualStyleBackColor = true;
            this.btnGetMarkerAmp.Click += new System.EventHandler(this.btnGetMarkerAmp_Click);
            // 
            // lblGetMarkerAmp
            // 
            this.lblGetMarkerAmp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetMarkerAmp.Location = new System.Drawing.Point(768, 8);
            this.lblGetMarkerAmp.Name = "lblGetMarkerAmp";
            this.lblGetMarkerAmp.Size = new System.Drawing.Size(162, 23);
            this.lblGetMarkerAmp.TabIndex = 42;
            this.lblGetMarkerAmp.Text = "-";
            this.lblGetMarkerAmp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetMarkerDeltaAmp
            // 
            this.btnGetMarkerDeltaAmp.Location = new System.Drawing.Point(621, 37);
            this.btnGetMarkerDeltaAmp.Name = "btnGetMarkerDeltaAmp";
            this.btnGetMarkerDeltaAmp.Size = new System.Drawing.Size(141, 23);
            this.btnGetMarkerDeltaAmp.TabIndex = 43;
            this.btnGetMarkerDeltaAmp.Text = "PP_GetMarkerDeltaAmp( )";
            this.btnGetMarkerDeltaAmp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetMarkerDeltaAmp.UseVisualStyleBackColor = true;
            this.btnGetMarkerDeltaAmp.Click += new System.EventHandler(this.btnGetMarkerDeltaAmp_Click);
            // 
            // lblGetMarkerDeltaAmp
            // 
            this.lblGetMarkerDeltaAmp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetMarkerDeltaAmp.Location = new System.Drawing.Point(768, 37);
            this.lblGetMarkerDeltaAmp.Name = "lblGetMarkerDeltaAmp";
            this.lblGetMarkerDeltaAmp.Size = new System.Drawing.Size(162, 23);
            this.lblGetMarkerDeltaAmp.TabIndex = 44;
            this.lblGetMarkerDeltaAmp.Text = "-";
            this.lblGetMarkerDeltaAmp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnSetGetMarkerPosition
            // 
            this.btnSetGetMarkerPosition.Location = new System.Drawing.Point(621, 66);
            this.btnSetGetMarkerPosition.Name = "btnSetGetMarkerPosition";
            this.btnSetGetMarkerPosition.Size = new System.Drawing.Size(141, 23);
            this.btnSetGetMarkerPosition.TabIndex = 45;
            this.btnSetGetMarkerPosition.Text = "Set/get marker position";
            this.btnSetGetMarkerPosition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetGetMarkerPosition.UseVisualStyleBackColor = true;
            this.btnSetGetMarkerPosition.Click += new System.EventHandler(this.btnSetGetMarkerPosition_Click);
            // 
            // udSetGetMarkerPosition
            // 
            this.udSetGetMarkerPosition.Location = new System.Drawing.Point(768, 68);
            this.udSetGetMarkerPosition.Maximum = new decimal(new int[] {
            10000,
            0,
            0,
            0});
            this.udSetGetMarkerPosition.Name = "udSetGetMarkerPosition";
            this.udSetGetMarkerPosition.Size = new System.Drawing.Size(60, 20);
            this.udSetGetMarkerPosition.TabIndex = 46;
            // 
            // lblSetGetMarkerPosition
            // 
            this.lblSetGetMarkerPosition.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetGetMarkerPosition.Location = new System.Drawing.Point(834, 66);
            this.lblSetGetMarkerPosition.Name = "lblSetGetMarkerPosition";
            this.lblSetGetMarkerPosition.Size = new System.Drawing.Size(96, 23);
            this.lblSetGetMarkerPosition.TabIndex = 47;
            this.lblSetGetMarkerPosition.Text = "-";
            this.lblSetGetMarkerPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnSetGetMarkerTime
            // 
            this.btnSetGetMarkerTime.Location = new System.Drawing.Point(621, 95);
            this.btnSetGetMarkerTime.Name = "btnSetGetMarkerTime";
            this.btnSetGetMarkerTime.Size = new System.Drawing.Size(141, 23);
            this.btnSetGetMarkerTime.TabIndex = 48;
            this.btnSetGetMarkerTime.Text = "Set/get marker time";
            this.btnSetGetMarkerTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetGetMarkerTime.UseVisualStyleBackColor = true;
            this.btnSetGetMarkerTime.Click += new System.EventHandler(this.btnSetGetMarkerTime_Click);
            // 
            // udSetGetMarkerTime
            // 
            this.udSetGetMarkerTime.DecimalPlaces = 3;
            this.udSetGetMarkerTime.Location = new System.Drawing.Point(768, 97);
            this.udSetGetMarkerTime.Maximum = new decimal(new int[] {
            100000,
            0,
            0,
            0});
            this.udSetGetMarkerTime.Name = "udSetGetMarkerTime";
            this.udSetGetMarkerTime.Size = new System.Drawing.Size(60, 20);
            this.udSetGetMarkerTime.TabIndex = 49;
            // 
            // lblSetGetMarkerTime
            // 
            this.lblSetGetMarkerTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetGetMarkerTime.Location = new System.Drawing.Point(834, 95);
            this.lblSetGetMarkerTime.Name = "lblSetGetMarkerTime";
            this.lblSetGetMarkerTime.Size = new System.Drawing.Size(96, 23);
            this.lblSetGetMarkerTime.TabIndex = 50;
            this.lblSetGetMarkerTime.Text = "-";
            this.lblSetGetMarkerTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnSetGetDeltaMarkerTime
            // 
            this.btnSetGetDeltaMarkerTime.Location = new System.Drawing.Point(621, 124);
            this.btnSetGetDeltaMarkerTime.Name = "btnSetGetDeltaMarkerTime";
            this.btnSetGetDeltaMarkerTime.Size = new System.Drawing.Size(141, 23);
            this.btnSetGetDeltaMarkerTime.TabIndex = 51;
            this.btnSetGetDeltaMarkerTime.Text = "Set/get delta time";
            this.btnSetGetDeltaMarkerTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSetGetDeltaMarkerTime.UseVisualStyleBackColor = true;
            this.btnSetGetDeltaMarkerTime.Click += new System.EventHandler(this.btnSetGetDeltaMarkerTime_Click);
            // 
            // udSetGetDeltaMarkerTime
            // 
            this.udSetGetDeltaMarkerTime.DecimalPlaces = 3;
            this.udSetGetDeltaMarkerTime.Location = new System.Drawing.Point(768, 126);
            this.udSetGetDeltaMarkerTime.Maximum = new decimal(new int[] {
            100000,
            0,
            0,
            0});
            this.udSetGetDeltaMarkerTime.Minimum = new decimal(new int[] {
            100000,
            0,
            0,
            -2147483648});
            this.udSetGetDeltaMarkerTime.Name = "udSetGetDeltaMarkerTime";
            this.udSetGetDeltaMarkerTime.Size = new System.Drawing.Size(60, 20);
            this.udSetGetDeltaMarkerTime.TabIndex = 52;
            // 
            // lblSetGetDeltaMarkerTime
            // 
            this.lblSetGetDeltaMarkerTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblSetGetDeltaMarkerTime.Location = new System.Drawing.Point(834, 124);
            this.lblSetGetDeltaMarkerTime.Name = "lblSetGetDeltaMarkerTime";
            this.lblSetGetDeltaMarkerTime.Size = new System.Drawing.Size(96, 23);
            this.lblSetGetDeltaMarkerTime.TabIndex = 53;
            this.lblSetGetDeltaMarkerTime.Text = "-";
            this.lblSetGetDeltaMarkerTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetMarkerPosition
            // 
            this.btnGetMarkerPosition.Location = new System.Drawing.Point(621, 153);
            this.btnGetMarkerPosition.Name = "btnGetMarkerPosition";
            this.btnGetMarkerPosition.Size = new System.Drawing.Size(141, 23);
            this.btnGetMarkerPosition.TabIndex = 54;
            this.btnGetMarkerPosition.Text = "PP_GetMarkerPosition( )";
            this.btnGetMarkerPosition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetMarkerPosition.UseVisualStyleBackColor = true;
            this.btnGetMarkerPosition.Click += new System.EventHandler(this.btnGetMarkerPosition_Click);
            // 
            // lblGetMarkerPosition
            // 
            this.lblGetMarkerPosition.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetMarkerPosition.Location = new System.Drawing.Point(768, 153);
            this.lblGetMarkerPosition.Name = "lblGetMarkerPosition";
            this.lblGetMarkerPosition.Size = new System.Drawing.Size(162, 23);
            this.lblGetMarkerPosition.TabIndex = 55;
            this.lblGetMarkerPosition.Text = "-";
            this.lblGetMarkerPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // button2
            // 
            this.button2.Location = new System.Drawing.Point(621, 182);
            this.button2.Name = "button2";
            this.button2.Size = new System.Drawing.Size(141, 23);
            this.button2.TabIndex = 56;
            this.button2.Text = "Get marker time";
            this.button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.button2.UseVisualStyleBackColor = true;
            this.button2.Click += new System.EventHandler(this.button2_Click_2);
            // 
            // lblGetMarkerTime
            // 
            this.lblGetMarkerTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetMarkerTime.Location = new System.Drawing.Point(768, 182);
            this.lblGetMarkerTime.Name = "lblGetMarkerTime";
            this.lblGetMarkerTime.Size = new System.Drawing.Size(162, 23);
            this.lblGetMarkerTime.TabIndex = 57;
            this.lblGetMarkerTime.Text = "-";
            this.lblGetMarkerTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnGetDeltaMarkerTime
            // 
            this.btnGetDeltaMarkerTime.Location = new System.Drawing.Point(621, 211);
            this.btnGetDeltaMarkerTime.Name = "btnGetDeltaMarkerTime";
            this.btnGetDeltaMarkerTime.Size = new System.Drawing.Size(141, 23);
            this.btnGetDeltaMarkerTime.TabIndex = 58;
            this.btnGetDeltaMarkerTime.Text = "PP_GetMarkerDeltaTime( )";
            this.btnGetDeltaMarkerTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnGetDeltaMarkerTime.UseVisualStyleBackColor = true;
            this.btnGetDeltaMarkerTime.Click += new System.EventHandler(this.btnGetDeltaMarkerTime_Click);
            // 
            // lblGetDeltaMarkerTime
            // 
            this.lblGetDeltaMarkerTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblGetDeltaMarkerTime.Location = new System.Drawing.Point(768, 211);
            this.lblGetDeltaMarkerTime.Name = "lblGetDeltaMarkerTime";
            this.lblGetDeltaMarkerTime.Size = new System.Drawing.Size(162, 23);
            this.lblGetDeltaMarkerTime.TabIndex = 59;
            this.lblGetDeltaMarkerTime.Text = "-";
            this.lblGetDeltaMarkerTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetPulseEdgesPosition
            // 
            this.btnPP_GetPulseEdgesPosition.Location = new System.Drawing.Point(621, 240);
            this.btnPP_GetPulseEdgesPosition.Name = "btnPP_GetPulseEdgesPosition";
            this.btnPP_GetPulseEdgesPosition.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetPulseEdgesPosition.TabIndex = 60;
            this.btnPP_GetPulseEdgesPosition.Text = "Pulse edges, position";
            this.btnPP_GetPulseEdgesPosition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetPulseEdgesPosition.UseVisualStyleBackColor = true;
            this.btnPP_GetPulseEdgesPosition.Click += new System.EventHandler(this.btnPP_GetPulseEdgesPosition_Click);
            // 
            // udPulseEdgesPos
            // 
            this.udPulseEdgesPos.Location = new System.Drawing.Point(768, 242);
            this.udPulseEdgesPos.Maximum = new decimal(new int[] {
            60,
            0,
            0,
            0});
            this.udPulseEdgesPos.Name = "udPulseEdgesPos";
            this.udPulseEdgesPos.Size = new System.Drawing.Size(60, 20);
            this.udPulseEdgesPos.TabIndex = 61;
            this.udPulseEdgesPos.Value = new decimal(new int[] {
            3,
            0,
            0,
            0});
            // 
            // lblPulseEdgesPos
            // 
            this.lblPulseEdgesPos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPulseEdgesPos.Location = new System.Drawing.Point(621, 269);
            this.lblPulseEdgesPos.Name = "lblPulseEdgesPos";
            this.lblPulseEdgesPos.Size = new System.Drawing.Size(308, 23);
            this.lblPulseEdgesPos.TabIndex = 63;
            this.lblPulseEdgesPos.Text = "-";
            this.lblPulseEdgesPos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetPulseEdgesTime
            // 
            this.btnPP_GetPulseEdgesTime.Location = new System.Drawing.Point(621, 298);
            this.btnPP_GetPulseEdgesTime.Name = "btnPP_GetPulseEdgesTime";
            this.btnPP_GetPulseEdgesTime.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetPulseEdgesTime.TabIndex = 64;
            this.btnPP_GetPulseEdgesTime.Text = "Pulse edges, time";
            this.btnPP_GetPulseEdgesTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetPulseEdgesTime.UseVisualStyleBackColor = true;
            this.btnPP_GetPulseEdgesTime.Click += new System.EventHandler(this.btnPP_GetPulseEdgesTime_Click);
            // 
            // udPulseEdgesTime
            // 
            this.udPulseEdgesTime.DecimalPlaces = 1;
            this.udPulseEdgesTime.Location = new System.Drawing.Point(768, 300);
            this.udPulseEdgesTime.Maximum = new decimal(new int[] {
            60,
            0,
            0,
            0});
            this.udPulseEdgesTime.Name = "udPulseEdgesTime";
            this.udPulseEdgesTime.Size = new System.Drawing.Size(60, 20);
            this.udPulseEdgesTime.TabIndex = 65;
            this.udPulseEdgesTime.Value = new decimal(new int[] {
            3,
            0,
            0,
            0});
            // 
            // lblPulseEdgesTime
            // 
            this.lblPulseEdgesTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPulseEdgesTime.Location = new System.Drawing.Point(621, 327);
            this.lblPulseEdgesTime.Name = "lblPulseEdgesTime";
            this.lblPulseEdgesTime.Size = new System.Drawing.Size(308, 23);
            this.lblPulseEdgesTime.TabIndex = 66;
            this.lblPulseEdgesTime.Text = "-";
            this.lblPulseEdgesTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.tabPPGates.Controls.Add(this.btnPP_GetGateOverShoot);
            this.tabPPGates.Controls.Add(this.lblPP_GetGateOverShoot);
            this.tabPPGates.Controls.Add(this.btnPP_GetGatePulsePower);
            this.tabPPGates.Controls.Add(this.lblPP_GetGatePulsePower);
            // 
            // btnPP_GetGateOverShoot
            // 
            this.btnPP_GetGateOverShoot.Location = new System.Drawing.Point(6, 8);
            this.btnPP_GetGateOverShoot.Name = "btnPP_GetGateOverShoot";
            this.btnPP_GetGateOverShoot.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetGateOverShoot.TabIndex = 0;
            this.btnPP_GetGateOverShoot.Text = "PP_GetGateOverShoot( )";
            this.btnPP_GetGateOverShoot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetGateOverShoot.UseVisualStyleBackColor = true;
            this.btnPP_GetGateOverShoot.Click += new System.EventHandler(this.btnPP_GetGateOverShoot_Click);
            // 
            // lblPP_GetGateOverShoot
            // 
            this.lblPP_GetGateOverShoot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetGateOverShoot.Location = new System.Drawing.Point(153, 8);
            this.lblPP_GetGateOverShoot.Name = "lblPP_GetGateOverShoot";
            this.lblPP_GetGateOverShoot.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetGateOverShoot.TabIndex = 1;
            this.lblPP_GetGateOverShoot.Text = "-";
            this.lblPP_GetGateOverShoot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnPP_GetGatePulsePower
            // 
            this.btnPP_GetGatePulsePower.Location = new System.Drawing.Point(6, 37);
            this.btnPP_GetGatePulsePower.Name = "btnPP_GetGatePulsePower";
            this.btnPP_GetGatePulsePower.Size = new System.Drawing.Size(141, 23);
            this.btnPP_GetGatePulsePower.TabIndex = 2;
            this.btnPP_GetGatePulsePower.Text = "PP_GetGatePulsePower( )";
            this.btnPP_GetGatePulsePower.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnPP_GetGatePulsePower.UseVisualStyleBackColor = true;
            this.btnPP_GetGatePulsePower.Click += new System.EventHandler(this.btnPP_GetGatePulsePower_Click);
            // 
            // lblPP_GetGatePulsePower
            // 
            this.lblPP_GetGatePulsePower.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblPP_GetGatePulsePower.Location = new System.Drawing.Point(153, 37);
            this.lblPP_GetGatePulsePower.Name = "lblPP_GetGatePulsePower";
            this.lblPP_GetGatePulsePower.Size = new System.Drawing.Size(160, 23);
            this.lblPP_GetGatePulsePower.TabIndex = 3;
            this.lblPP_GetGatePulsePower.Text = "-";
            this.lblPP_GetGatePulsePower.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.tabOptions.Controls.Add(this.txtPassWord);
            this.tabOptions.Controls.Add(this.btnLB_SetModelNumber);
            this.tabOptions.Controls.Add(this.cboLB_SetModelNumber);
            this.tabOptions.Controls.Add(this.lblLB_SetModelNumber);
            this.tabOptions.Controls.Add(this.btnLB_SetSerialNumber);
            this.tabOptions.Controls.Add(this.txtLB_SetSerialNumber);
            this.tabOptions.Controls.Add(this.lblLB_SetSerialNumber);
            // 
            // txtPassWord
            // 
            this.txtPassWord.Location = new System.Drawing.Point(153, 9);
            this.txtPassWord.Name = "txtPassWord";
            this.txtPassWord.PasswordChar = '*';
            this.txtPassWord.Size = new System.Drawing.Size(100, 20);
            this.txtPassWord.TabIndex = 1;
            // 
            // btnLB_SetModelNumber
            // 
            this.btnLB_SetModelNumber.Location = new System.Drawing.Point(6, 37);
            this.btnLB_SetModelNumber.Name = "btnLB_SetModelNumber";
            this.btnLB_SetModelNumber.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SetModelNumber.TabIndex = 2;
            this.btnLB_SetModelNumber.Text = "LB_SetModelNumber( )";
            this.btnLB_SetModelNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetModelNumber.UseVisualStyleBackColor = true;
            this.btnLB_SetModelNumber.Click += new System.EventHandler(this.btnLB_SetModelNumber_Click);
            // 
            // cboLB_SetModelNumber
            // 
            this.cboLB_SetModelNumber.FormattingEnabled = true;
            this.cboLB_SetModelNumber.Items.AddRange(new object[] {
            "MNUknwn",
            "LB4xxA",
            "LB478A",
            "LB479A",
            "LB480A",
            "LB559A",
            "LB579A",
            "LB589A",
            "LB679A",
            "LB680A",
            "GT8888A",
            "GT8551A",
            "GT8552A",
            "GT8553A",
            "GT8554A",
            "GT8555A",
            "GT8888B",
            "GT8551B",
            "GT8552B",
            "GT8553B",
            "GT8554B",
            "GT8555B",
            "SPS8",
            "PSM4110",
            "PSM4120",
            "PSM5110",
            "PSM5120",
            "PSM3110",
            "PSM3120",
            "PSM3310",
            "PSM3320",
            "PSM3510",
            "PSM4410",
            "PSM4320",
            "PSM5410",
            "PSM5320"});
            this.cboLB_SetModelNumber.Location = new System.Drawing.Point(153, 38);
            this.cboLB_SetModelNumber.Name = "cboLB_SetModelNumber";
            this.cboLB_SetModelNumber.Size = new System.Drawing.Size(100, 21);
            this.cboLB_SetModelNumber.TabIndex = 3;
            // 
            // lblLB_SetModelNumber
            // 
            this.lblLB_SetModelNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetModelNumber.Location = new System.Drawing.Point(259, 37);
            this.lblLB_SetModelNumber.Name = "lblLB_SetModelNumber";
            this.lblLB_SetModelNumber.Size = new System.Drawing.Size(160, 23);
            this.lblLB_SetModelNumber.TabIndex = 4;
            this.lblLB_SetModelNumber.Text = "-";
            this.lblLB_SetModelNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnLB_SetSerialNumber
            // 
            this.btnLB_SetSerialNumber.Location = new System.Drawing.Point(6, 66);
            this.btnLB_SetSerialNumber.Name = "btnLB_SetSerialNumber";
            this.btnLB_SetSerialNumber.Size = new System.Drawing.Size(141, 23);
            this.btnLB_SetSerialNumber.TabIndex = 5;
            this.btnLB_SetSerialNumber.Text = "LB_SetSerialNumber( )";
            this.btnLB_SetSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_SetSerialNumber.UseVisualStyleBackColor = true;
            this.btnLB_SetSerialNumber.Click += new System.EventHandler(this.btnLB_SetSerialNumber_Click);
            // 
            // txtLB_SetSerialNumber
            // 
            this.txtLB_SetSerialNumber.Location = new System.Drawing.Point(153, 67);
            this.txtLB_SetSerialNumber.MaxLength = 6;
            this.txtLB_SetSerialNumber.Name = "txtLB_SetSerialNumber";
            this.txtLB_SetSerialNumber.Size = new System.Drawing.Size(100, 20);
            this.txtLB_SetSerialNumber.TabIndex = 6;
            // 
            // lblLB_SetSerialNumber
            // 
            this.lblLB_SetSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblLB_SetSerialNumber.Location = new System.Drawing.Point(259, 66);
            this.lblLB_SetSerialNumber.Name = "lblLB_SetSerialNumber";
            this.lblLB_SetSerialNumber.Size = new System.Drawing.Size(160, 23);
            this.lblLB_SetSerialNumber.TabIndex = 7;
            this.lblLB_SetSerialNumber.Text = "-";
            this.lblLB_SetSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.tabDiag.Controls.Add(this.btnLB_DiagCW);
            this.tabDiag.Controls.Add(this.udAverages);
            this.tabDiag.Controls.Add(this.chkContinuousDiag);
            this.tabDiag.Controls.Add(this.chkLogToList);
            this.tabDiag.Controls.Add(this.btnClrDiagList);
            this.tabDiag.Controls.Add(this.lstDiagRslt);
            this.tabDiag.Controls.Add(this.groupBox1);
            this.tabDiag.Controls.Add(this.groupBox2);
            this.tabDiag.Controls.Add(this.button1);
            this.tabDiag.Controls.Add(this.button48);
            this.tabDiag.Controls.Add(this.button47);
            this.tabDiag.Controls.Add(this.listBox1);
            this.tabDiag.Controls.Add(this.button49);
            this.tabDiag.Controls.Add(this.udBurstDelay);
            this.tabDiag.Controls.Add(this.udBurstTime);
            this.tabDiag.Controls.Add(this.chkBurstTrigExt);
            this.tabDiag.Controls.Add(this.lblBurstPeak);
            this.tabDiag.Controls.Add(this.lblBurstAvg);
            this.tabDiag.Controls.Add(this.lblBurstMin);
            // 
            // btnLB_DiagCW
            // 
            this.btnLB_DiagCW.Location = new System.Drawing.Point(6, 8);
            this.btnLB_DiagCW.Name = "btnLB_DiagCW";
            this.btnLB_DiagCW.Size = new System.Drawing.Size(141, 23);
            this.btnLB_DiagCW.TabIndex = 0;
            this.btnLB_DiagCW.Text = "LB_DiagCW( )";
            this.btnLB_DiagCW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnLB_DiagCW.UseVisualStyleBackColor = true;
            this.btnLB_DiagCW.Click += new System.EventHandler(this.btnLB_DiagCW_Click);
            // 
            // udAverages
            // 
            this.udAverages.Location = new System.Drawing.Point(206, 10);
            this.udAverages.Maximum = new decimal(new int[] {
            10000,
            0,
            0,
            0});
            this.udAverages.Minimum = new decimal(new int[] {
            2,
            0,
            0,
            0});
            this.udAverages.Name = "udAverages";
            this.udAverages.Size = new System.Drawing.Size(70, 20);
            this.udAverages.TabIndex = 2;
            this.udAverages.Value = new decimal(new int[] {
            100,
            0,
            0,
            0});
            this.udAverages.ValueChanged += new System.EventHandler(this.udAverages_ValueChanged);
            // 
            // chkContinuousDiag
            // 
            this.chkContinuousDiag.AutoSize = true;
            this.chkContinuousDiag.Location = new System.Drawing.Point(284, 11);
            this.chkContinuousDiag.Name = "chkContinuousDiag";
            this.chkContinuousDiag.Size = new System.Drawing.Size(79, 17);
            this.chkContinuousDiag.TabIndex = 3;
            this.chkContinuousDiag.Text = "Continuous";
            this.chkContinuousDiag.UseVisualStyleBackColor = true;
            this.chkContinuousDiag.CheckedChanged += new System.EventHandler(this.chkContinuousDiag_CheckedChanged);
            // 
            // chkLogToList
            // 
            this.chkLogToList.AutoSize = true;
            this.chkLogToList.Checked = true;
            this.chkLogToList.CheckState = System.Windows.Forms.CheckState.Checked;
            this.chkLogToList.Location = new System.Drawing.Point(371, 11);
            this.chkLogToList.Name = "chkLogToList";
            this.chkLogToList.Size = new System.Drawing.Size(78, 17);
            this.chkLogToList.TabIndex = 4;
            this.chkLogToList.Text = "Log to list";
            this.chkLogToList.UseVisualStyleBackColor = true;
            // 
            // btnClrDiagList
            // 
            this.btnClrDiagList.Location = new System.Drawing.Point(510, 8);
            this.btnClrDiagList.Name = "btnClrDiagList";
            this.btnClrDiagList.Size = new System.Drawing.Size(100, 23);
            this.btnClrDiagList.TabIndex = 5;
            this.btnClrDiagList.Text = "Clear list";
            this.btnClrDiagList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnClrDiagList.UseVisualStyleBackColor = true;
            this.btnClrDiagList.Click += new System.EventHandler(this.btnClr_Click);
            // 
            // lstDiagRslt
            // 
            this.lstDiagRslt.FormattingEnabled = true;
            this.lstDiagRslt.HorizontalScrollbar = true;
            this.lstDiagRslt.Location = new System.Drawing.Point(6, 37);
            this.lstDiagRslt.Name = "lstDiagRslt";
            this.lstDiagRslt.Size = new System.Drawing.Size(604, 199);
            this.lstDiagRslt.TabIndex = 6;
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.chkLog2File);
            this.groupBox1.Controls.Add(this.txtPath);
            this.groupBox1.Controls.Add(this.btnBrowse);
            this.groupBox1.Controls.Add(this.txtFileName);
            this.groupBox1.Controls.Add(this.btnNewDefault);
            this.groupBox1.Controls.Add(this.rbCreateOverwrite);
            this.groupBox1.Controls.Add(this.rbAppend);
            this.groupBox1.Location = new System.Drawing.Point(616, 2);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(313, 122);
            this.groupBox1.TabIndex = 7;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "Log to file";
            // 
            // chkLog2File
            // 
            this.chkLog2File.AutoSize = true;
            this.chkLog2File.Location = new System.Drawing.Point(8, 18);
            this.chkLog2File.Name = "chkLog2File";
            this.chkLog2File.Size = new System.Drawing.Size(75, 17);
            this.chkLog2File.TabIndex = 0;
            this.chkLog2File.Text = "Log to file";
            this.chkLog2File.UseVisualStyleBackColor = true;
            // 
            // txtPath
            // 
            this.txtPath.Location = new System.Drawing.Point(66, 41);
            this.txtPath.Name = "txtPath";
            this.txtPath.Size = new System.Drawing.Size(162, 20);
            this.txtPath.TabIndex = 2;
            // 
            // btnBrowse
            // 
            this.btnBrowse.Location = new System.Drawing.Point(234, 40);
            this.btnBrowse.Name = "btnBrowse";
            this.btnBrowse.Size = new System.Drawing.Size(71, 23);
            this.btnBrowse.TabIndex = 3;
            this.btnBrowse.Text = "Browse...";
            this.btnBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnBrowse.UseVisualStyleBackColor = true;
            this.btnBrowse.Click += new System.EventHandler(this.btnBrowse_Click);
            // 
            // txtFileName
            // 
            this.txtFileName.Location = new System.Drawing.Point(66, 70);
            this.txtFileName.Name = "txtFileName";
            this.txtFileName.Size = new System.Drawing.Size(162, 20);
            this.txtFileName.TabIndex = 5;
            // 
            // btnNewDefault
            // 
            this.btnNewDefault.Location = new System.Drawing.Point(234, 69);
            this.btnNewDefault.Name = "btnNewDefault";
            this.btnNewDefault.Size = new System.Drawing.Size(71, 23);
            this.btnNewDefault.TabIndex = 6;
            this.btnNewDefault.Text = "Default";
            this.btnNewDefault.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnNewDefault.UseVisualStyleBackColor = true;
            this.btnNewDefault.Click += new System.EventHandler(this.btnNewDefault_Click);
            // 
            // rbCreateOverwrite
            // 
            this.rbCreateOverwrite.AutoSize = true;
            this.rbCreateOverwrite.Checked = true;
            this.rbCreateOverwrite.Location = new System.Drawing.Point(8, 97);
            this.rbCreateOverwrite.Name = "rbCreateOverwrite";
            this.rbCreateOverwrite.Size = new System.Drawing.Size(104, 17);
            this.rbCreateOverwrite.TabIndex = 7;
            this.rbCreateOverwrite.TabStop = true;
            this.rbCreateOverwrite.Text = "Create/overwrite";
            this.rbCreateOverwrite.UseVisualStyleBackColor = true;
            // 
            // rbAppend
            // 
            this.rbAppend.AutoSize = true;
            this.rbAppend.Location = new System.Drawing.Point(130, 97);
            this.rbAppend.Name = "rbAppend";
            this.rbAppend.Size = new System.Drawing.Size(62, 17);
            this.rbAppend.TabIndex = 8;
            this.rbAppend.TabStop = true;
            this.rbAppend.Text = "Append";
            this.rbAppend.UseVisualStyleBackColor = true;
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.cmdDiagSweep);
            this.groupBox2.Controls.Add(this.rbDiagSgl);
            this.groupBox2.Controls.Add(this.rbDiagCont);
            this.groupBox2.Controls.Add(this.udDiagSweepInterval);
            this.groupBox2.Controls.Add(this.lblDiagSweepPass);
            this.groupBox2.Controls.Add(this.lblDiagSweepFail);
            this.groupBox2.Location = new System.Drawing.Point(616, 128);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(313, 108);
            this.groupBox2.TabIndex = 8;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "Diagnostic sweep";
            // 
            // cmdDiagSweep
            // 
            this.cmdDiagSweep.Location = new System.Drawing.Point(8, 18);
            this.cmdDiagSweep.Name = "cmdDiagSweep";
            this.cmdDiagSweep.Size = new System.Drawing.Size(141, 23);
            this.cmdDiagSweep.TabIndex = 0;
            this.cmdDiagSweep.Text = "Take a sweep";
            this.cmdDiagSweep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.cmdDiagSweep.UseVisualStyleBackColor = true;
            this.cmdDiagSweep.Click += new System.EventHandler(this.cmdDiagSweep_Click);
            // 
            // rbDiagSgl
            // 
            this.rbDiagSgl.AutoSize = true;
            this.rbDiagSgl.Checked = true;
            this.rbDiagSgl.Location = new System.Drawing.Point(155, 21);
            this.rbDiagSgl.Name = "rbDiagSgl";
            this.rbDiagSgl.Size = new System.Drawing.Size(54, 17);
            this.rbDiagSgl.TabIndex = 1;
            this.rbDiagSgl.TabStop = true;
            this.rbDiagSgl.Text = "Single";
            this.rbDiagSgl.UseVisualStyleBackColor = true;
            this.rbDiagSgl.CheckedChanged += new System.EventHandler(this.rbDiagSgl_CheckedChanged);
            // 
            // rbDiagCont
            // 
            this.rbDiagCont.AutoSize = true;
            this.rbDiagCont.Location = new System.Drawing.Point(155, 48);
            this.rbDiagCont.Name = "rbDiagCont";
            this.rbDiagCont.Size = new System.Drawing.Size(79, 17);
            this.rbDiagCont.TabIndex = 2;
            this.rbDiagCont.TabStop = true;
            this.rbDiagCont.Text = "Every (ms)";
            this.rbDiagCont.UseVisualStyleBackColor = true;
            this.rbDiagCont.Click += new System.EventHandler(this.rbDiagCont_Click);
            // 
            // udDiagSweepInterval
            // 
            this.udDiagSweepInterval.Location = new System.Drawing.Point(248, 47);
            this.udDiagSweepInterval.Maximum = new decimal(new int[] {
            60000,
            0,
            0,
            0});
            this.udDiagSweepInterval.Minimum = new decimal(new int[] {
            100,
            0,
            0,
            0});
            this.udDiagSweepInterval.Name = "udDiagSweepInterval";
            this.udDiagSweepInterval.Size = new System.Drawing.Size(57, 20);
            this.udDiagSweepInterval.TabIndex = 3;
            this.udDiagSweepInterval.Value = new decimal(new int[] {
            1000,
            0,
            0,
            0});
            this.udDiagSweepInterval.ValueChanged += new System.EventHandler(this.udDiagSweepInterval_ValueChanged);
            // 
            // lblDiagSweepPass
            // 
            this.lblDiagSweepPass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblDiagSweepPass.Location = new System.Drawing.Point(8, 47);
            this.lblDiagSweepPass.Name = "lblDiagSweepPass";
            this.lblDiagSweepPass.Size = new System.Drawing.Size(141, 23);
            this.lblDiagSweepPass.TabIndex = 4;
            this.lblDiagSweepPass.Text = "-";
            this.lblDiagSweepPass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblDiagSweepFail
            // 
            this.lblDiagSweepFail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblDiagSweepFail.Location = new System.Drawing.Point(8, 76);
            this.lblDiagSweepFail.Name = "lblDiagSweepFail";
            this.lblDiagSweepFail.Size = new System.Drawing.Size(141, 23);
            this.lblDiagSweepFail.TabIndex = 5;
            this.lblDiagSweepFail.Text = "-";
            this.lblDiagSweepFail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // button1
            // 
            this.button1.Location = new System.Drawing.Point(6, 248);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(141, 23);
            this.button1.TabIndex = 9;
            this.button1.Text = "LB_DiagStoreCoeff( )";
            this.button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.button1.UseVisualStyleBackColor = true;
            this.button1.Click += new System.EventHandler(this.button1_Click_1);
            // 
            // button48
            // 
            this.button48.Location = new System.Drawing.Point(6, 277);
            this.button48.Name = "button48";
            this.button48.Size = new System.Drawing.Size(141, 23);
            this.button48.TabIndex = 10;
            this.button48.Text = "LB_DiagGetRawBuff( )";
            this.button48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.button48.UseVisualStyleBackColor = true;
            this.button48.Click += new System.EventHandler(this.button48_Click);
            // 
            // button47
            // 
            this.button47.Location = new System.Drawing.Point(6, 306);
            this.button47.Name = "button47";
            this.button47.Size = new System.Drawing.Size(141, 23);
            this.button47.TabIndex = 11;
            this.button47.Text = "Clear";
            this.button47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.button47.UseVisualStyleBackColor = true;
            this.button47.Click += new System.EventHandler(this.button47_Click);
            // 
            // listBox1
            // 
            this.listBox1.FormattingEnabled = true;
            this.listBox1.HorizontalScrollbar = true;
            this.listBox1.Location = new System.Drawing.Point(153, 248);
            this.listBox1.Name = "listBox1";
            this.listBox1.Size = new System.Drawing.Size(250, 108);
            this.listBox1.TabIndex = 12;
            // 
            // button49
            // 
            this.button49.Location = new System.Drawing.Point(410, 265);
            this.button49.Name = "button49";
            this.button49.Size = new System.Drawing.Size(141, 41);
            this.button49.TabIndex = 18;
            this.button49.Text = "LB_MeasureBurst_DBM( )";
            this.button49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.button49.UseVisualStyleBackColor = true;
            this.button49.Click += new System.EventHandler(this.button49_Click);
            // 
            // udBurstDelay
            // 
            this.udBurstDelay.Increment = new decimal(new int[] {
            2,
            0,
            0,
            0});
            this.udBurstDelay.Location = new System.Drawing.Point(559, 266);
            this.udBurstDelay.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            this.udBurstDelay.Name = "udBurstDelay";
            this.udBurstDelay.Size = new System.Drawing.Size(68, 20);
            this.udBurstDelay.TabIndex = 19;
            this.udBurstDelay.Value = new decimal(new int[] {
            500,
            0,
            0,
            0});
            // 
            // udBurstTime
            // 
            this.udBurstTime.Increment = new decimal(new int[] {
            2,
            0,
            0,
            0});
            this.udBurstTime.Location = new System.Drawing.Point(633, 266);
            this.udBurstTime.Maximum = new decimal(new int[] {
            1000000,
            0,
            0,
            0});
            this.udBurstTime.Name = "udBurstTime";
            this.udBurstTime.Size = new System.Drawing.Size(68, 20);
            this.udBurstTime.TabIndex = 20;
            this.udBurstTime.Value = new decimal(new int[] {
            500,
            0,
            0,
            0});
            // 
            // chkBurstTrigExt
            // 
            this.chkBurstTrigExt.AutoSize = true;
            this.chkBurstTrigExt.Location = new System.Drawing.Point(720, 268);
            this.chkBurstTrigExt.Name = "chkBurstTrigExt";
            this.chkBurstTrigExt.Size = new System.Drawing.Size(100, 17);
            this.chkBurstTrigExt.TabIndex = 21;
            this.chkBurstTrigExt.Text = "External Trigger";
            this.chkBurstTrigExt.UseVisualStyleBackColor = true;
            // 
            // lblBurstPeak
            // 
            this.lblBurstPeak.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblBurstPeak.Location = new System.Drawing.Point(559, 310);
            this.lblBurstPeak.Name = "lblBurstPeak";
            this.lblBurstPeak.Size = new System.Drawing.Size(83, 41);
            this.lblBurstPeak.TabIndex = 22;
            this.lblBurstPeak.Text = "-";
            this.lblBurstPeak.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblBurstAvg
            // 
            this.lblBurstAvg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblBurstAvg.Location = new System.Drawing.Point(648, 310);
            this.lblBurstAvg.Name = "lblBurstAvg";
            this.lblBurstAvg.Size = new System.Drawing.Size(83, 41);
            this.lblBurstAvg.TabIndex = 23;
            this.lblBurstAvg.Text = "-";
            this.lblBurstAvg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblBurstMin
            // 
            this.lblBurstMin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.lblBurstMin.Location = new System.Drawing.Point(737, 310);
            this.lblBurstMin.Name = "lblBurstMin";
            this.lblBurstMin.Size = new System.Drawing.Size(83, 41);
            this.lblBurstMin.TabIndex = 24;
            this.lblBurstMin.Text = "-";
            this.lblBurstMin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // tmrContSweep
            // 
            this.tmrContSweep.Interval = 1000;
            this.tmrContSweep.Tick += new System.EventHandler(this.tmrContSweep_Tick);
            // 
            // tmrContSweep2
            // 
            this.tmrContSweep2.Tick += new System.EventHandler(this.tmrContSweep2_Tick);
            // 
            // tmrDiagCW
            // 
            this.tmrDiagCW.Tick += new System.EventHandler(this.tmrDiagCW_Tick);
            // 
            // tabPPSetup
            // 
            this.tabPPSetup.Location = new System.Drawing.Point(4, 22);
            this.tabPPSetup.Name = "tabPPSetup";
            this.tabPPSetup.Padding = new System.Windows.Forms.Padding(3);
            this.tabPPSetup.Size = new System.Drawing.Size(935, 364);
            this.tabPPSetup.TabIndex = 6;
            this.tabPPSetup.Text = "PP Setup";
            this.tabPPSetup.UseVisualStyleBackColor = true;
            // 
            // tabGetTrace
            // 
            this.tabGetTrace.Location = new System.Drawing.Point(4, 22);
            this.tabGetTrace.Name = "tabGetTrace";
            this.tabGetTrace.Padding = new System.Windows.Forms.Padding(3);
            this.tabGetTrace.Size = new System.Drawing.Size(935, 364);
            this.tabGetTrace.TabIndex = 7;
            this.tabGetTrace.Text = "Get Trace";
            this.tabGetTrace.UseVisualStyleBackColor = true;
            // 
            // tabPPMarkers
            // 
            this.tabPPMarkers.Location = new System.Drawing.Point(4, 22);
            this.tabPPMarkers.Name = "tabPPMarkers";
            this.tabPPMarkers.Padding = new System.Windows.Forms.Padding(3);
            this.tabPPMarkers.Size = new System.Drawing.Size(935, 364);
            this.tabPPMarkers.TabIndex = 8;
            this.tabPPMarkers.Text = "PP Markers";
            this.tabPPMarkers.UseVisualStyleBackColor = true;
            // 
            // tabPPGates
            // 
            this.tabPPGates.Location = new System.Drawing.Point(4, 22);
            this.tabPPGates.Name = "tabPPGates";
            this.tabPPGates.Padding = new System.Windows.Forms.Padding(3);
            this.tabPPGates.Size = new System.Drawing.Size(935, 364);
            this.tabPPGates.TabIndex = 9;
            this.tabPPGates.Text = "PP Gates";
            this.tabPPGates.UseVisualStyleBackColor = true;
            // 
            // tabOptions
            // 
            this.tabOptions.Location = new System.Drawing.Point(4, 22);
            this.tabOptions.Name = "tabOptions";
            this.tabOptions.Padding = new System.Windows.Forms.Padding(3);
            this.tabOptions.Size = new System.Drawing.Size(935, 364);
            this.tabOptions.TabIndex = 10;
            this.tabOptions.Text = "Options";
            this.tabOptions.UseVisualStyleBackColor = true;
            // 
            // tabDiag
            // 
            this.tabDiag.Location = new System.Drawing.Point(4, 22);
            this.tabDiag.Name = "tabDiag";
            this.tabDiag.Padding = new System.Windows.Forms.Padding(3);
            this.tabDiag.Size = new System.Drawing.Size(935, 364);
            this.tabDiag.TabIndex = 11;
            this.tabDiag.Text = "Diag";
            this.tabDiag.UseVisualStyleBackColor = true;
            // 
            // RgrTest_Tabbed
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(969, 606);
            this.Controls.Add(this.grpCurrentDevice);
            this.Controls.Add(this.chkAutoFill);
            this.Controls.Add(this.lstLB_SensorList);
            this.Controls.Add(this.btnLB_SensorList);
            this.Controls.Add(this.lblLB_SensorCount);
            this.Controls.Add(this.btnLB_SensorCount);
            this.Controls.Add(this.btnCloseAll);
            this.Controls.Add(this.tabMain);
            this.Name = "RgrTest_Tabbed";
            this.Text = "Power Meter Test Harness C#";
            this.grpCurrentDevice.ResumeLayout(false);
            this.grpCurrentDevice.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.udAddress)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udIndex)).EndInit();
            this.tabMain.ResumeLayout(false);
            this.tabIndexAddress.ResumeLayout(false);
            this.tabIndexAddress.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_IsSensorConnected_Addr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetAddress_SN_Addr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_WillAddressConflict)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_ChangeAddress_NewAddress)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetAddress_Idx_Address)).EndInit();
            this.tabInitCW.ResumeLayout(false);
            this.tabInitCW.PerformLayout();
            this.tabMeasSettings_1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetCWReference)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetOffset)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udSetDutyCyclePerCent)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetPulseCriteria)).EndInit();
            this.tabLimits.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.udSetSingleSidedLimit)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetDoubleSidedLimit_Lower)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udLB_SetDoubleSidedLimit_Upper)).EndInit();
            this.tabTriggering.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.udSetTTLTriggerInTimeOut)).EndInit();
            this.tabRecorderOut.ResumeLayout(false);
            this.tabRecorderOut.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.udSetRecorderOutSetup_One)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udSetRecorderOutSetup_Zero)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_SetTraceAvgs_Avgs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_SetTriggerLevel_Level)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_SetSweepDelay_Delay)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_SetTimeOut)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbTrace)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_GetPeaks_Idx_PkCrit_Mkrs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPP_GetPeaks_Idx_MeasThresh_Mkrs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udMkrIdx)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udSetGetMarkerPosition)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udSetGetMarkerTime)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udSetGetDeltaMarkerTime)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPulseEdgesPos)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPulseEdgesTime)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udAverages)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udDiagSweepInterval)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udBurstDelay)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udBurstTime)).EndInit();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}
