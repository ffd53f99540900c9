/*
 * Drives a Windows Forms test harness that calls LB_API2_Declarations to list attached sensors,
 * pick one, and then read or change its address, index, serial number, model, firmware,
 * calibration date, frequency, units and averaging, or take CW and pulse readings. Picking a row
 * in the sensor list, or editing the address, index and serial-number controls, stores the target
 * in currAddr, currIdx and currSN. Most button handlers read those fields rather than the
 * controls, so a sensor must be chosen or entered first. Each library call returns an int status,
 * and handlers differ on what counts as success (above 0, at least 1, or exactly 1). The result or
 * a failure message goes into a label beside the button, and CURR_UNITS chooses how MeasCW and
 * MeasPulse format a reading.
 */
using System;
using System.Windows.Forms;
using System.Text;

namespace Dallaren_TestHarness
{
    /// <summary>
    /// Summary description for RgrTest.
    /// </summary>
    public partial class RgrTest_Tabbed : System.Windows.Forms.Form
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        private frmCode frm = null;

        public RgrTest_Tabbed()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Unticks chkAddCode; it is public so that code outside this form can switch the option
        /// off.
        /// </summary>
        public void DisableAddText()
        {
            chkAddCode.Checked = false;
        }

        private void btnCloseAll_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Shows the count from LB_SensorCnt without touching sensDesc or the sensor list.
        /// </summary>
        private void btnSensorCount_Click(System.Object sender, System.EventArgs e)
        {
            lblLB_SensorCount.Text = LB_API2_Declarations.LB_SensorCnt().ToString();
        }

        /// <summary>
        /// Rebuilds the sensor list and sensDesc together so that row i of lstLB_SensorList
        /// describes sensDesc[i], which the selection handler depends on. A count of zero or less
        /// skips the buffer and shows the no-sensor message. Otherwise the call is handed a
        /// reference to sensDesc[0] plus cnt, so the whole array serves as the buffer it fills.
        /// </summary>
        private void btnLB_SensorList_Click(System.Object sender, System.EventArgs e)
        {
            int cnt = LB_API2_Declarations.LB_SensorCnt();

            lstLB_SensorList.Items.Clear();
            if (cnt > 0)
            {
                // Make the buffer as big as it could possibly need to be
                sensDesc = new LB_API2_Declarations.SDByte[cnt];

                // Get the list of sensors
                int status = LB_API2_Declarations.LB_SensorList(ref sensDesc[0], cnt);

                // List the sensors
                if (status >= 1)
                {
                    // Any status of at least 1 lists all cnt entries; the loop does not use status
                    // as a row count.
                    for (int i = 0; i < cnt; i++)
                    {
                        // Each row is index and address right-aligned in three columns, four
                        // spaces after each, then the serial number: index 2, address 17, serial
                        // AB1234 gives "  2     17    AB1234".
                        string desc = string.Format("{0,3:d}    {1,3:d}    ", sensDesc[i].DeviceIndex, sensDesc[i].DeviceAddress) + sensDesc[i].SN();
                        lstLB_SensorList.Items.Add(desc);
                    }
                }
                else
                {
                    sensDesc = new LB_API2_Declarations.SDByte[0];
                    lstLB_SensorList.Items.Add(MSG_ERROR_START + status.ToString());
                }
            }
            else
            {
                sensDesc = new LB_API2_Declarations.SDByte[0];
                lstLB_SensorList.Items.Add(MSG_NO_SENSOR_CONNECTED);
            }
        }

        /// <summary>
        /// Target of the sensor-specific commands, -1 meaning none. They are written by the sensor
        /// list selection, the udAddress and udIndex change handlers and btnClear, and read by most
        /// button handlers.
        /// </summary>
        int currAddr = -1;
        int currIdx = -1;
        int currMarkerIdx = 0;
        int currGateIdx = 0;


        /// <summary>
        /// Copies the selected descriptor's address, index and serial number into the shared target
        /// fields. With chkAutoFill ticked it also mirrors them into the edit controls and queries
        /// the model number and each option, listing the results in lstOptions.
        /// </summary>
        private void lstLB_SensorList_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            int Status;
            int Year = 0;
            int Month = 0;
            int Day = 0;
            LB_API2_Declarations.MODEL_NUMBER MN = LB_API2_Declarations.MODEL_NUMBER.MNUknwn;
            LB_API2_Declarations.FEATURE_STATE Opt = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
            LB_API2_Declarations.CONN_TYPES ConnType = LB_API2_Declarations.CONN_TYPES.NOT_SET;


            try
            {
                // The selection only maps onto sensDesc when the list holds exactly one row per
                // descriptor. After an error or a "no sensor" message the list has one row that is
                // not a sensor, and sensDesc is emptied, so the lengths differ. If sensDesc is
                // still null, the catch below shows the exception.
                if (sensDesc.Length == lstLB_SensorList.Items.Count)
                {
                    // A cleared selection reports -1 and is ignored, leaving the previous target
                    // in place.
                    if (lstLB_SensorList.SelectedIndex >= 0)
                    {
                        if (chkAutoFill.CheckState == CheckState.Checked)
                        {


                            currAddr = sensDesc[lstLB_SensorList.SelectedIndex].DeviceAddress;
                            currIdx = sensDesc[lstLB_SensorList.SelectedIndex].DeviceIndex;
                            currSN = sensDesc[lstLB_SensorList.SelectedIndex].SN();


                            // Assigning these controls raises txtSerNo_TextChanged,
                            // udAddress_ValueChanged and udIndex_ValueChanged, which write the
                            // same values back into currSN, currAddr and currIdx. A Value outside
                            // an up-down control's Minimum and Maximum throws, and the catch at
                            // the end reports it.
                            txtSerNo.Text = currSN;
                            udAddress.Value = currAddr;
                            udIndex.Value = currIdx;
                            // The model is queried by address, while every option below is queried
                            // by serial number.
                            Status = LB_API2_Declarations.LB_GetModelNumber_Addr(currAddr, ref MN);
                            // Each query ends the whole refresh on its first failure, so
                            // lstOptions keeps only the lines added before it.
                            if (Status < 1)
                            {
                                MessageBox.Show("Error getting model number");
                                return;
                            }
                            lblCurrMN.Text = MN.ToString();


                            lstOptions.Items.Clear();
                            // Opt is reset before each option query, so a call that succeeds
                            // without writing it shows ST_OFF rather than the previous option's
                            // state.
                            Opt = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
                            Status = LB_API2_Declarations.LB_GetFilterOpt(currSN, ref Opt);
                            if (Status < 1)
                            {
                                MessageBox.Show("Error getting filter option");
                                return;
                            }
                            lstOptions.Items.Add("Flt Opt = " + Opt.ToString());


                            Opt = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
                            Status = LB_API2_Declarations.LB_GetTriggerOpt(currSN, ref Opt);
                            if (Status < 1)
                            {
                                MessageBox.Show("Error getting trigger option");
                                return;
                            }
                            lstOptions.Items.Add("Trg Opt = " + Opt.ToString());


                            Opt = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
                            Status = LB_API2_Declarations.LB_GetRecorderOutOption(currSN, ref Opt);
                            if (Status < 1)
                            {
                                MessageBox.Show("Error getting recorder out option");
                                return;
                            }
                            lstOptions.Items.Add("Rec Out Opt = " + Opt.ToString());


                            Status = LB_API2_Declarations.LB_GetConnectorOption(currSN, ref ConnType);
                            if (Status < 1)
                            {
                                MessageBox.Show("Error getting connect type option");
                                return;
                            }
                            lstOptions.Items.Add("Conn type = " + ConnType.ToString());


                            Opt = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
                            Status = LB_API2_Declarations.LB_GetCalAndWtyOption(currSN, ref Opt);
                            if (Status < 1)
                            {
                                MessageBox.Show("Error getting cal and warranty option");
                                return;
                            }
                            lstOptions.Items.Add("Cal & Wty Opt = " + Opt.ToString());


                            Opt = LB_API2_Declarations.FEATURE_STATE.ST_OFF;
                            Status = LB_API2_Declarations.LB_GetBestMatchOpt(currSN, ref Opt);
                            if (Status < 1)
                            {
                                MessageBox.Show("Error getting best match option");
                                return;
                            }
                            lstOptions.Items.Add("Best Match Opt = " + Opt.ToString());


                            // Year, Month and Day are shared by both expiry reads; the calibration
                            // read overwrites what the warranty read returned.
                            Status = LB_API2_Declarations.LB_GetWtyOptExpDate(currSN, ref Year, ref Month, ref Day);
                            if (Status < 1)
                            {
                                MessageBox.Show("Error getting warranty option expiration date");
                                return;
                            }
                            // Shown as MM/DD/YY with two-digit padding: month 3, day 7, year 25
                            // gives "03/07/25". A four-digit year would print in full.
                            lstOptions.Items.Add("Wty Opt Exp = " + string.Format("{0:D2}/", Month) + string.Format("{0:D2}/", Day) + string.Format("{0:D2}", Year));



                            Status = LB_API2_Declarations.LB_GetCalOptExpDate(currSN, ref Year, ref Month, ref Day);
                            if (Status < 1)
                            {
                                MessageBox.Show("Error getting cal option expiration date");
                                return;
                            }
                            lstOptions.Items.Add("Cal Opt Exp = " + string.Format("{0:D2}/", Month) + string.Format("{0:D2}/", Day) + string.Format("{0:D2}", Year));

                        }
                        else
                        {
                            // Without auto-fill only the shared fields change; the edit controls,
                            // model label and lstOptions keep their earlier contents.
                            currAddr = sensDesc[lstLB_SensorList.SelectedIndex].DeviceAddress;
                            currIdx = sensDesc[lstLB_SensorList.SelectedIndex].DeviceIndex;
                            currSN = sensDesc[lstLB_SensorList.SelectedIndex].SN();
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error selecting sensor: " + ex.Message);
            }
        }


        /// <summary>
        /// Resets the target to none. Setting the up-down controls to -1 needs their Minimum to be
        /// at most -1, otherwise the assignment throws; their change handlers also fire and write
        /// the same values again.
        /// </summary>
        private void btnClear_Click(object sender, EventArgs e)
        {
            currSN = "";
            txtSerNo.Text = "";
            currAddr = -1;
            udAddress.Value = -1;
            currIdx = -1;
            udIndex.Value = -1;
            lstOptions.Items.Clear();
        }

        /// <summary>
        /// Looks up the address by serial number; only a positive result is an address, zero or
        /// below is shown as failure. currSN is first forced to exactly six characters, and the
        /// adjusted value stays in currSN for later calls while txtSerNo keeps the typed text:
        /// "AB12" becomes "AB12  " and "AB123456" becomes "AB1234". A null currSN throws on Length,
        /// which the catch shows as failure.
        /// </summary>
        private void btnLB_GetAddress_SN_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                int StatusOrAddress = 0;


                //We need 6 bytes
                if (currSN.Length < 6)
                {
                    currSN = currSN + new string(' ', 6 - currSN.Length);
                }
                else if(currSN.Length > 6)
                {
                    currSN = currSN.Substring(0, 6);
                }


                //Get the address
                StatusOrAddress = LB_API2_Declarations.LB_GetAddress_SN(currSN);


                //Process the result
                if (StatusOrAddress > 0)
                    lblLB_GetAddress_SN.Text = StatusOrAddress.ToString();
                else
                    //FAILED
                    lblLB_GetAddress_SN.Text = MSG_FAILED;
            }
            catch (Exception ex)
            {
                lblLB_GetAddress_SN.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Looks up the address for currIdx; with no try/catch here, an exception from the call is
        /// not turned into a failure label, and any result of zero or less shows failure.
        /// </summary>
        private void btnLB_GetAddress_Idx_Click(System.Object sender, System.EventArgs e)
        {
            int StatusOrAddress;


            //Get the address
            StatusOrAddress = LB_API2_Declarations.LB_GetAddress_Idx(currIdx);


            //Process the result
            if (StatusOrAddress > 0)
                lblLB_GetAddress_Idx.Text = StatusOrAddress.ToString();
            else
                //Failed
                lblLB_GetAddress_Idx.Text = MSG_FAILED;
        }

        /// <summary>
        /// Writes udLB_SetAddress_Idx_Address to the sensor at currIdx. A status of at least 1
        /// starts a check: the user is asked to disconnect and reconnect the sensor, and once the
        /// box returns OK the address is read back by index. Success is shown only if the read-back
        /// equals the requested address; if the box returns anything else the label keeps its old
        /// text.
        /// </summary>
        private void btnLB_SetAddress_Idx_Click(System.Object sender, System.EventArgs e)
        {
            int status; //Status or Address
            int newAddr;


            //Get the new address
            newAddr = Decimal.ToInt32(udLB_SetAddress_Idx_Address.Value);
            //Set the address
            status = LB_API2_Declarations.LB_SetAddress_Idx(currIdx, newAddr);


            //Process the result
            if (status >= 1)
            {
                DialogResult dlgres = MessageBox.Show(MSG_DISCONNECT_RECONNECT_SENSOR);
                if (dlgres == DialogResult.OK)
                {
                    //Check that the address was set correctly
                    if (newAddr == LB_API2_Declarations.LB_GetAddress_Idx(currIdx))
                    {
                        //SUCCESS
                        lblLB_SetAddress_Idx.Text = MSG_SUCCESS;
                    }
                    else
                    {
                        //FAILURE
                        lblLB_SetAddress_Idx.Text = MSG_FAILED;
                    }
                }
            }
            else
            {
                //FAILURE
                lblLB_SetAddress_Idx.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Same set, reconnect and read-back sequence as the index version, but both the write and
        /// the check use currSN. The serial number goes out as it stands, padded only if an earlier
        /// address lookup by serial already adjusted currSN.
        /// </summary>
        private void btnLB_SetAddress_SN_Click(System.Object sender, System.EventArgs e)
        {
            try {
                int status;     //Status or Address
                int newAddr;


                //Get the new address
                newAddr = Decimal.ToInt32(udLB_SetAddress_SN_Addr.Value);
                //Set the address
                status = LB_API2_Declarations.LB_SetAddress_SN(currSN, newAddr);


                //Process the result
                if (status >= 1)
                {
                    DialogResult dlgres = MessageBox.Show(MSG_DISCONNECT_RECONNECT_SENSOR);
                    if (dlgres == DialogResult.OK)
                    {
                        //Check that the address was set correctly
                        if (newAddr == LB_API2_Declarations.LB_GetAddress_SN(currSN))
                        {
                            //SUCCESS
                            lblLB_SetAddress_SN.Text = MSG_SUCCESS;
                        }
                        else
                        {
                            //FAILURE
                            lblLB_SetAddress_SN.Text = MSG_FAILED;
                        }
                    }
                }
                else
                {
                    //FAILURE
                    lblLB_SetAddress_SN.Text = MSG_FAILED;
                }
            }
            catch (System.Exception)
            {
                lblLB_SetAddress_SN.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Moves the sensor found at currAddr to udLB_ChangeAddress_NewAddress. After the reconnect
        /// prompt it verifies by reading the address now found at currIdx, so the check compares
        /// against whichever sensor holds that index after reconnection.
        /// </summary>
        private void btnLB_ChangeAddress_Click(System.Object sender, System.EventArgs e)
        {
            //NOTE: This function needs to be generic enough to HANDLE ANY COMBINATION OF INPUTS!
            try
            {
                DialogResult dlgres = DialogResult.None;
                int status;     //Status or Address
                int newAddr;    //New address requested


                //Get the new address
                newAddr = Decimal.ToInt32(udLB_ChangeAddress_NewAddress.Value);
                //Change the address
                status = LB_API2_Declarations.LB_ChangeAddress(currAddr, newAddr);


                //Process the result
                if (status >= 1)
                {
                    dlgres = MessageBox.Show(MSG_DISCONNECT_RECONNECT_SENSOR);
                    if (dlgres == DialogResult.OK)
                    {
                        //Check that the address was set correctly
                        if (newAddr == LB_API2_Declarations.LB_GetAddress_Idx(currIdx))
                        {
                            //SUCCESS
                            lblLB_ChangeAddress.Text = MSG_SUCCESS;
                        }
                        else
                        {
                            lblLB_ChangeAddress.Text = MSG_FAILED;
                        }
                    }
                }
                else
                {
                    //FAILURE
                    lblLB_ChangeAddress.Text = MSG_FAILED;
                }
            }
            catch (System.Exception)
            {
                lblLB_ChangeAddress.Text = MSG_FAILED;
            }
        }

        private void lblLB_ChangeAddress_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Index lookups treat any result below 1 as failure, so a reported index must be 1 or more
        /// to be shown.
        /// </summary>
        private void btnLB_GetIndex_Addr_Click(System.Object sender, System.EventArgs e)
        {
            int addr = currAddr;
            int index = LB_API2_Declarations.LB_GetIndex_Addr(addr);
            if (index < 1)
                lblLB_GetIndex_Addr.Text = MSG_FAILED;
            else
                lblLB_GetIndex_Addr.Text = index.ToString();
        }

        /// <summary>
        /// Sends currSN as entered; no six-character adjustment is applied here.
        /// </summary>
        private void btnLB_GetIndex_SN_Click(System.Object sender, System.EventArgs e)
        {
            string sn = currSN;
            int index = LB_API2_Declarations.LB_GetIndex_SN(sn);
            if (index < 1)
                lblLB_GetIndex_SN.Text = MSG_FAILED;
            else
                lblLB_GetIndex_SN.Text = index.ToString();
        }

        /// <summary>
        /// Three-way result: a negative value is a failed call, 1 or more means a conflict, and
        /// exactly 0 means none.
        /// </summary>
        private void btnLB_AddressConflictExists_Click(System.Object sender, System.EventArgs e)
        {
            //NOTE THAT THIS FUNCTION DOES NOT REQUIRE A SELECTED SENSOR

            int conflict = LB_API2_Declarations.LB_AddressConflictExists();
            if (conflict < 0)
            {
                lblLB_AddressConflictExists.Text = MSG_FAILED;
            }
            else if (conflict >= 1)
            {
                lblLB_AddressConflictExists.Text = MSG_ADRESSCONFLICTEXISTS_TRUE;
            }
            else
            {
                lblLB_AddressConflictExists.Text = MSG_ADRESSCONFLICTEXISTS_FALSE;
            }
        }

        /// <summary>
        /// The (int) cast truncates the decimal up-down value. The mapping matches the conflict
        /// check, but a negative result shows MSG_ADRESSCONFLICTEXISTS_FAILED instead of
        /// MSG_FAILED.
        /// </summary>
        private void btnLB_WillAddressConflict_Click(System.Object sender, System.EventArgs e)
        {

            //NOTE THAT THIS FUNCTION DOES NOT REQUIRE A SELECTED SENSOR


            int newAddr = (int)udLB_WillAddressConflict.Value;
            int willConflict = LB_API2_Declarations.LB_WillAddressConflict(newAddr);
            if (willConflict < 0)
                lblLB_WillAddressConflict.Text = MSG_ADRESSCONFLICTEXISTS_FAILED;
            else if (willConflict >= 1)
                lblLB_WillAddressConflict.Text = MSG_ADRESSCONFLICTEXISTS_TRUE;
            else
                lblLB_WillAddressConflict.Text = MSG_ADRESSCONFLICTEXISTS_FALSE;
        }

        /// <summary>
        /// The LED calls count as successful only when they return exactly 1; any other value, 2
        /// included, shows failure.
        /// </summary>
        private void btnLB_BlinkLED_Idx_Click(object sender, EventArgs e)
        {
            int idx = currIdx;
            int res = LB_API2_Declarations.LB_BlinkLED_Idx(idx);
            if(res != 1)
                lblLB_BlinkLED_Idx.Text = MSG_FAILED;
            else
                lblLB_BlinkLED_Idx.Text = MSG_SUCCESS;
        }

        private void btnLB_BlinkLED_Addr_Click(System.Object sender, System.EventArgs e)
        {
            int Addr = currAddr;
            int res = LB_API2_Declarations.LB_BlinkLED_Addr(Addr);
            if (res != 1)
                lblLB_BlinkLED_Addr.Text = MSG_FAILED;
            else
                lblLB_BlinkLED_Addr.Text = MSG_SUCCESS;
        }

        /// <summary>
        /// Unlike the index and address versions, the serial version catches exceptions and shows
        /// them as a failure.
        /// </summary>
        private void btnLB_BlinkLED_SN_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                string SN = currSN;
                int res = LB_API2_Declarations.LB_BlinkLED_SN(SN);
                if (res != 1)
                    lblLB_BlinkLED_SN.Text = MSG_FAILED;
                else
                    lblLB_BlinkLED_SN.Text = MSG_SUCCESS;
            }
            catch (Exception ex)
            {
                lblLB_BlinkLED_SN.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Reads the firmware text into a 20-byte buffer passed by its first element. The returned
        /// value is only tested for success; all 20 bytes are decoded as ASCII, so any bytes the
        /// call leaves at zero appear as NUL characters at the end of the label.
        /// </summary>
        private void btnLB_GetFirmwareVersion_Click(System.Object sender, System.EventArgs e)
        {
            byte[] ByteBuffer = new byte[20];
            int Addr = currAddr;
            try
            {
                int StatusOrLength;
                StatusOrLength = LB_API2_Declarations.LB_GetFirmwareVersion(Addr, ref ByteBuffer[0], 20);
                if (StatusOrLength >= 1)
                    lblVersion.Text = System.Text.Encoding.ASCII.GetString(ByteBuffer);
                else
                    lblVersion.Text = MSG_FAILED;
            }
            catch(Exception ex)
            {
                lblVersion.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Sends the picked date with a two-digit year, taken as the remainder by 100: a year of
        /// 2031 is sent as 31. Only a status above 0 counts as success.
        /// </summary>
        private void btnLB_SetCalDueDate_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                string SN = currSN;
                int Year = dtLB_SetCalDueDate.Value.Year % 100;
                int Month = dtLB_SetCalDueDate.Value.Month;
                int Day = dtLB_SetCalDueDate.Value.Day;
                int Status = LB_API2_Declarations.LB_SetCalDueDate(SN, Year, Month, Day);
                if (Status > 0)
                {
                    lblLB_SetCalDueDate.Text = MSG_SUCCESS;
                }
                else
                {
                    lblLB_SetCalDueDate.Text = MSG_FAILED;
                }
            }
            catch (Exception ex)
            {
                lblLB_SetCalDueDate.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Shows the due date as MM/DD/YY, the same layout as the option expiry dates in the
        /// selection handler.
        /// </summary>
        private void btnLB_GetCalDueDate_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                string SN = currSN;
                int Year = 0;
                int Month = 0;
                int Day = 0;
                int Status = LB_API2_Declarations.LB_GetCalDueDate(SN, ref Year, ref Month, ref Day);
                if (Status > 0)
                {
                    lblLB_GetCalDueDate.Text = string.Format("{0:D2}/", Month) + string.Format("{0:D2}/", Day) + string.Format("{0:D2}", Year);
                }
                else
                {
                    lblLB_GetCalDueDate.Text = MSG_FAILED;
                }
            }
            catch (Exception ex)
            {
                lblLB_GetCalDueDate.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Model lookups start MN at MNUknwn and show its name only when the status is at least 1.
        /// </summary>
        private void btnLB_GetModelNumber_SN_Click(System.Object sender, System.EventArgs e)
        {
            string SN = currSN;
            LB_API2_Declarations.MODEL_NUMBER MN = LB_API2_Declarations.MODEL_NUMBER.MNUknwn;
            try
            {
                int Status = LB_API2_Declarations.LB_GetModelNumber_SN(SN, ref MN);
                if (Status >= 1)
                {
                    lblLB_GetModelNumber_SN.Text = MN.ToString();
                }
                else
                {
                    lblLB_GetModelNumber_SN.Text = MSG_FAILED;
                }
            }
            catch (Exception ex)
            {
                lblLB_GetModelNumber_SN.Text = MSG_FAILED;
            }
        }

        private void btnLB_GetModelNumber_Idx_Click(System.Object sender, System.EventArgs e)
        {
            int Idx = currIdx;
            LB_API2_Declarations.MODEL_NUMBER MN = LB_API2_Declarations.MODEL_NUMBER.MNUknwn;
            int Status = LB_API2_Declarations.LB_GetModelNumber_Idx(Idx, ref MN);
            if (Status >= 1)//SUCCESS
            {
                lblLB_GetModelNumber_Idx.Text = MN.ToString();
            }//SUCCESS
            else
            {
                lblLB_GetModelNumber_Idx.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// The serial number comes back in a six-byte buffer passed by its first element; all six
        /// bytes are decoded as ASCII whatever length the call reports.
        /// </summary>
        private void btnLB_GetSerNo_Idx_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                ASCIIEncoding AsciiEncoding = new ASCIIEncoding();

                int idx = currIdx;
                Byte[] SerNo = new Byte[6];

                int StatusOrLength = LB_API2_Declarations.LB_GetSerNo_Idx(idx, ref SerNo[0]);
                if (StatusOrLength >= 1)//SUCCESS
                    lblLB_GetSerNo_Idx.Text = AsciiEncoding.GetString(SerNo);
                else//FAILURE
                    lblLB_GetSerNo_Idx.Text = MSG_FAILED;
            }
            catch (Exception ex)
            {
                //FAILURE
                lblLB_GetSerNo_Idx.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Address-keyed twin of the index serial lookup, using the same six-byte buffer and
        /// success test.
        /// </summary>
        private void btnLB_GetSerNo_Addr_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                ASCIIEncoding AsciiEncoding = new ASCIIEncoding();

                int Addr = currAddr;
                Byte[] SerNo = new Byte[6];

                int StatusOrLength = LB_API2_Declarations.LB_GetSerNo_Addr(Addr, ref SerNo[0]);
                if (StatusOrLength >= 1)//SUCCESS
                    lblLB_GetSerNo_Addr.Text = AsciiEncoding.GetString(SerNo);
                else//FAILURE
                    lblLB_GetSerNo_Addr.Text = MSG_FAILED;
            }
            catch (Exception ex)
            {
                //FAILURE
                lblLB_GetSerNo_Addr.Text = MSG_FAILED;
            }
        }

        private void btnLB_GetModelNumber_Addr_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                int Addr = currAddr;
                LB_API2_Declarations.MODEL_NUMBER MN = LB_API2_Declarations.MODEL_NUMBER.MNUknwn;

                int Status = LB_API2_Declarations.LB_GetModelNumber_Addr(Addr, ref MN);
                if (Status >= 1)//SUCCESS
                {
                    lblLB_GetModelNumber_Addr.Text = MN.ToString();
                }//SUCCESS
                else
                {
                    lblLB_GetModelNumber_Addr.Text = MSG_FAILED;
                }
            }
            catch (Exception ex)
            {
                lblLB_GetModelNumber_Addr.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Checks the serial typed in txtLB_IsSensorConnected_SN, not currSN. A result of 0 or 1
        /// maps to the false and true texts shared with the conflict checks; any other value is a
        /// failure.
        /// </summary>
        private void btnLB_IsSensorConnected_SN_Click(System.Object sender, System.EventArgs e)
        {
            try {
                string sn = txtLB_IsSensorConnected_SN.Text;

                switch (LB_API2_Declarations.LB_IsSensorConnected_SN(sn)) {
                case (0):
                    lblLB_IsSensorConnected_SN.Text = MSG_ADRESSCONFLICTEXISTS_FALSE;
                    break;
                case (1):
                    lblLB_IsSensorConnected_SN.Text = MSG_ADRESSCONFLICTEXISTS_TRUE;
                    break;
                default:
                    lblLB_IsSensorConnected_SN.Text = MSG_FAILED;
                    break;
                }
            }
            catch (Exception ex) {
                lblLB_IsSensorConnected_SN.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Uses the udLB_IsSensorConnected_Addr value, truncated by the cast, instead of currAddr.
        /// </summary>
        private void btnLB_IsSensorConnected_Addr_Click(System.Object sender, System.EventArgs e)
        {
            try {
                int Addr = (int)udLB_IsSensorConnected_Addr.Value;

                switch (LB_API2_Declarations.LB_IsSensorConnected_Addr(Addr)) {
                case (0):
                    lblLB_IsSensorConnected_Addr.Text = MSG_ADRESSCONFLICTEXISTS_FALSE;
                    break;
                case (1):
                    lblLB_IsSensorConnected_Addr.Text = MSG_ADRESSCONFLICTEXISTS_TRUE;
                    break;
                default:
                    lblLB_IsSensorConnected_Addr.Text = MSG_FAILED;
                    break;
                }
            }
            catch (Exception ex) {
                lblLB_IsSensorConnected_Addr.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// The wait text is painted by Refresh before the initialize call runs synchronously on the
        /// UI thread; without it the label would only repaint after the call returns, showing the
        /// final result alone.
        /// </summary>
        private void btnLB_InitializeSensor_Idx_Click(System.Object sender, System.EventArgs e)
        {
            lblLB_InitializeSensor_Idx.Text = MSG_PLEASE_WAIT;
            lblLB_InitializeSensor_Idx.Refresh();
            int idx = currIdx;
            int res = LB_API2_Declarations.LB_InitializeSensor_Idx(idx);
            if (res >= 1)
                lblLB_InitializeSensor_Idx.Text = MSG_SUCCESS;
            else
                lblLB_InitializeSensor_Idx.Text = MSG_FAILED;
        }

        private void btnLB_InitializeSensor_Addr_Click(System.Object sender, System.EventArgs e)
        {
            lblLB_InitializeSensor_Addr.Text = MSG_PLEASE_WAIT;
            lblLB_InitializeSensor_Addr.Refresh();
            int Addr = currAddr;
            int res = LB_API2_Declarations.LB_InitializeSensor_Addr(Addr);
            if (res >= 1)
                lblLB_InitializeSensor_Addr.Text = MSG_SUCCESS;
            else//FAILURE
                lblLB_InitializeSensor_Addr.Text = MSG_FAILED;
        }

        private void btnLB_InitializeSensor_SN_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                lblLB_InitializeSensor_SN.Text = MSG_PLEASE_WAIT;
                lblLB_InitializeSensor_SN.Refresh();
                string SN = currSN;
                int res = LB_API2_Declarations.LB_InitializeSensor_SN(SN);
                if (res >= 1)
                    lblLB_InitializeSensor_SN.Text = MSG_SUCCESS;
                else
                    lblLB_InitializeSensor_SN.Text = MSG_FAILED;
            }
            catch (Exception ex)
            {
                lblLB_InitializeSensor_SN.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// The index, serial and address edit handlers write straight into the shared target
        /// fields, so a typed value replaces the list selection for every later command.
        /// </summary>
        private void udIndex_ValueChanged(object sender, EventArgs e)
        {
            currIdx = (int)udIndex.Value;
        }

        private void txtSerNo_TextChanged(object sender, EventArgs e)
        {
            currSN = txtSerNo.Text;
        }

        private void udAddress_ValueChanged(object sender, EventArgs e)
        {
            currAddr = (int)udAddress.Value;
        }

        private void btnLB_SetFrequency_Click(System.Object sender, System.EventArgs e)
        {
            try
            {

                int addr   = currAddr;
                double freq = Convert.ToDouble(txtLB_SetFrequency.Text);
                int status = LB_API2_Declarations.LB_SetFrequency(addr, freq);

                if (status > 0)
                {
                    txtLB_SetFrequency.Text = string.Format("{0:f}", freq);
                    lblLB_SetFrequency.Text = MSG_SUCCESS;
                }
                else
                {
                    txtLB_SetFrequency.Text = MSG_FAILED;
                    lblLB_SetFrequency.Text = MSG_FAILED;
                }
            }
            catch (Exception ex)
            {
                txtLB_SetFrequency.Text = MSG_FAILED;
                lblLB_SetFrequency.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// On failure the box shows "-" instead of a number.
        /// </summary>
        private void btnLB_GetFrequency_Click(System.Object sender, System.EventArgs e)
        {
            int Addr = currAddr;
            double Freq = 0.0;
            int status = LB_API2_Declarations.LB_GetFrequency(Addr, ref Freq);

            if (status > 0)
            {
                txtLB_GetFrequency.Text = string.Format("{0:f}", Freq);
                lblLB_GetFrequency.Text = MSG_SUCCESS;
            }
            else
            {
                txtLB_GetFrequency.Text = "-";
                lblLB_GetFrequency.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Units the sensor is taken to use, starting at DBM. Only the unit set and get handlers
        /// change it; MeasCW and MeasPulse use it to choose a suffix and number format, and do not
        /// convert the reading.
        /// </summary>
        LB_API2_Declarations.PWR_UNITS CURR_UNITS = LB_API2_Declarations.PWR_UNITS.DBM;
        bool inMeasurement = false;
        bool overWriteComplete = false;
        long diagSweepPassCntr = 0;
        long diagSweepFailCntr = 0;

        /// <summary>
        /// The combo box index is cast straight to PWR_UNITS, so the items must be in the same
        /// order as the enum values, and with nothing selected -1 is passed on as is. CURR_UNITS
        /// changes only when the set succeeds.
        /// </summary>
        private void btnLB_SetMeasurementPowerUnits_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            LB_API2_Declarations.PWR_UNITS pwrunit = (LB_API2_Declarations.PWR_UNITS)cboLB_SetMeasurementPowerUnits.SelectedIndex;
            int status = LB_API2_Declarations.LB_SetMeasurementPowerUnits(addr, pwrunit);

            if (status > 0)
            {
                CURR_UNITS = pwrunit;
                lblLB_SetMeasurementPowerUnits.Text = MSG_SUCCESS;
            }
            else
            {
                lblLB_SetMeasurementPowerUnits.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// A successful read also updates CURR_UNITS, bringing the reading format back in line with
        /// the sensor.
        /// </summary>
        private void btnLB_GetMeasurementPowerUnits_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            LB_API2_Declarations.PWR_UNITS pwrunit = LB_API2_Declarations.PWR_UNITS.DBM;
            int status = LB_API2_Declarations.LB_GetMeasurementPowerUnits(addr, ref pwrunit);

            if (status > 0)
            {
                lblLB_GetMeasurementPowerUnits.Text = "Units = " + pwrunit.ToString();
                CURR_UNITS = pwrunit;
            }
            else
            {
                lblLB_GetMeasurementPowerUnits.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// Convert.ToInt32 throws on text such as "4.5" or "abc"; the catch writes the failure into
        /// the text box rather than lblLB_SetAverages, which keeps its earlier text.
        /// </summary>
        private void btnLB_SetAverages_Click(object sender, EventArgs e)
        {
            try
            {
                int addr = currAddr;
                int averages = Convert.ToInt32(txtLB_SetAverages.Text);
                int status = LB_API2_Declarations.LB_SetAverages(addr, averages);

                if (status > 0)
                {
                    txtLB_SetAverages.Text = string.Format("{0:D}", averages);
                    lblLB_SetAverages.Text = MSG_SUCCESS;
                }
                else
                {
                    lblLB_SetAverages.Text = MSG_FAILED;
                }
            }
            catch (Exception ex)
            {
                txtLB_SetAverages.Text = MSG_FAILED;
            }
        }

        /// <summary>
        /// averages starts at 1 and is shown only when the status is above 0.
        /// </summary>
        private void btnLB_GetAverages_Click(object sender, EventArgs e)
        {
            int addr = currAddr;
            int averages = 1;
            int status = LB_API2_Declarations.LB_GetAverages(addr, ref averages);

            if (status > 0)
            {
                txtLB_GetAverages.Text = string.Format("{0:D}", averages);
                lblLB_GetAverages.Text = MSG_SUCCESS;
            }
            else
            {
                lblLB_GetAverages.Text = MSG_FAILED;
            }
        }


        /// <summary>
        /// Reads a single CW value, together with a pass/fail result when the checkbox is ticked. A
        /// failed read shows a failure.
        /// </summary>
        private void MeasCW()
        {
            // Does not initialize the sensor; btnLB_MeasureCW_Click does that before calling here.
            int addr = currAddr;
            LB_API2_Declarations.PASS_FAIL_RESULT pf = LB_API2_Declarations.PASS_FAIL_RESULT.NO_DETERMINATION;
            double CW = 0.0;
            int result = 0;

            // With the box ticked the pass/fail variant also fills pf; otherwise pf stays
            // NO_DETERMINATION and is not shown.
            if (ckCWPF.Checked)
            {
                result = LB_API2_Declarations.LB_MeasureCW_PF(addr, ref CW, ref pf);
            }
            else
            {
                result = LB_API2_Declarations.LB_MeasureCW(addr, ref CW);
            }

            if (result > 0)
            {
                // dB units print fixed-point with two decimals and V and W print in scientific
                // notation: -12.5 in DBM gives "-12.50 dBm" and 0.00123 in W gives "1.230000E-003
                // W". A CURR_UNITS value with no case leaves the label's previous text, and the
                // pass/fail suffix is still appended to it.
                switch (CURR_UNITS)
                {
                    case LB_API2_Declarations.PWR_UNITS.DBKW:
                        lblLB_MeasureCW.Text = string.Format("{0:F} dBkW", CW);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBM:
                        lblLB_MeasureCW.Text = string.Format("{0:F} dBm", CW);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBMV:
                        lblLB_MeasureCW.Text = string.Format("{0:F} dBmV", CW);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBREL:
                        lblLB_MeasureCW.Text = string.Format("{0:F} dB (rel)", CW);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBUV:
                        lblLB_MeasureCW.Text = string.Format("{0:F} dBuV", CW);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBV:
                        lblLB_MeasureCW.Text = string.Format("{0:F} dBV", CW);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBW:
                        lblLB_MeasureCW.Text = string.Format("{0:F} dBW", CW);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.V:
                        lblLB_MeasureCW.Text = string.Format("{0:E} V", CW);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.W:
                        lblLB_MeasureCW.Text = string.Format("{0:E} W", CW);
                        break;
                }

                if(ckCWPF.Checked)
                {
                    lblLB_MeasureCW.Text = lblLB_MeasureCW.Text + " - " + pf.ToString();
                }
            }
            else
                lblLB_MeasureCW.Text = MSG_FAILED;
        }


        /// <summary>
        /// Initializes the sensor at currAddr before every reading; a failed initialization shows
        /// failure and skips the measurement.
        /// </summary>
        private void btnLB_MeasureCW_Click(object sender, EventArgs e)
        {

            int addr = currAddr;
            lblLB_MeasureCW.Text = MSG_PLEASE_WAIT;
            lblLB_MeasureCW.Refresh();
            int status = LB_API2_Declarations.LB_InitializeSensor_Addr(addr);
            if (status >= 1)
            {
                MeasCW();
            }
            else
                lblLB_MeasureCW.Text = MSG_FAILED;
        }


        /// <summary>
        /// Pulse counterpart of MeasCW: one call returns pulse, peak and CW power plus duty cycle,
        /// and pf is filled only when ckPulsePF is ticked. No initialization happens here.
        /// </summary>
        private void MeasPulse()
        {
            int addr = currAddr;

            int result = 0;
            LB_API2_Declarations.PASS_FAIL_RESULT pf = LB_API2_Declarations.PASS_FAIL_RESULT.NO_DETERMINATION;
            double Pulse = 0.0;
            double Peak = 0.0;
            double CW = 0.0;
            double DutyCycle = 0.0;

            if (ckPulsePF.Checked)
            {
                result = LB_API2_Declarations.LB_MeasurePulse_PF(addr, ref Pulse, ref Peak, ref CW, ref DutyCycle, ref pf);
            }
            else
            {
                result = LB_API2_Declarations.LB_MeasurePulse(addr, ref Pulse, ref Peak, ref CW, ref DutyCycle);
            }

            if (result > 0)
            {
                // Duty cycle is taken as a fraction and printed as a percentage with F even for V
                // and W: 0.25 becomes "25.00%". As in MeasCW, an unmatched unit leaves the label's
                // previous text.
                switch (CURR_UNITS)
                {
                    case LB_API2_Declarations.PWR_UNITS.DBKW:
                        lblLB_MeasurePulse.Text = string.Format("Pulse={0:F} dBkW,  Peak={1:F} dBkW, CW={2:F} dBkW, DC={3:F}%,", Pulse, Peak, CW, DutyCycle *100);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBM:
                        lblLB_MeasurePulse.Text = string.Format("Pulse={0:F} dBm,  Peak={1:F} dBm, CW={2:F} dBm, DC={3:F}%,", Pulse, Peak, CW, DutyCycle * 100);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBMV:
                        lblLB_MeasurePulse.Text = string.Format("Pulse={0:F} dBmV,  Peak={1:F} dBmV, CW={2:F} dBmV, DC={3:F}%,", Pulse, Peak, CW, DutyCycle * 100);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBREL:
                        lblLB_MeasurePulse.Text = string.Format("Pulse={0:F} dB,  Peak={1:F} dB, CW={2:F} dB, DC={3:F}%,", Pulse, Peak, CW, DutyCycle * 100);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBUV:
                        lblLB_MeasurePulse.Text = string.Format("Pulse={0:F} dBuV,  Peak={1:F} dBuV, CW={2:F} dBuV, DC={3:F}%,", Pulse, Peak, CW, DutyCycle * 100);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBV:
                        lblLB_MeasurePulse.Text = string.Format("Pulse={0:F} dBV,  Peak={1:F} dBV, CW={2:F} dBV, DC={3:F}%,", Pulse, Peak, CW, DutyCycle * 100);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.DBW:
                        lblLB_MeasurePulse.Text = string.Format("Pulse={0:F} dBW,  Peak={1:F} dBW, CW={2:F} dBW, DC={3:F}%,", Pulse, Peak, CW, DutyCycle * 100);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.V:
                        lblLB_MeasurePulse.Text = string.Format("Pulse={0:E} V,  Peak={1:E} V, CW={2:E} V, DC={3:F}%,", Pulse, Peak, CW, DutyCycle * 100);
                        break;
                    case LB_API2_Declarations.PWR_UNITS.W:
                        lblLB_MeasurePulse.Text = string.Format("Pulse={0:E} W,  Peak={1:E} W, CW={2:E} W, DC={3:F}%,", Pulse, Peak, CW, DutyCycle* 100);
                        break;
                }

                if (ckPulsePF.Checked)
                {
                    lblLB_MeasurePulse.Text = lblLB_MeasurePulse.Text + " - " + pf.ToString();
                }
            }
            else
                lblLB_MeasurePulse.Text = MSG_FAILED;
        }

    }
}
