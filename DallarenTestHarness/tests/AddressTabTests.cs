/*
 * Drives the index/address tab against the two sensors in the class summary and checks the labels,
 * lists and numeric fields each button fills. Tests that move a sensor's address restore 654321 to
 * address 2 in a finally block, so the next test still finds the same layout. Several tests make
 * the index field and the address field name different sensors on purpose, so each lookup's result
 * shows which key it used.
 */
using System.Windows.Forms;
using Xunit;

namespace Dallaren_TestHarness.Tests
{
    /// <summary>
    /// The sensor list, the current-device group and tabIndexAddress. Sensors (Ui.Sensors):
    /// row 0 = 123456, index 1, address 1, model 4 (LB480A); row 1 = 654321, index 2, address 2,
    /// model 3 (LB479A).
    /// </summary>
    public class AddressTabTests
    {
        /// <summary>
        /// Expected text of the prompt the address-changing handlers raise; the captured dialog
        /// texts must equal it exactly, so any change in wording fails these tests.
        /// </summary>
        const string Reconnect = "Please disconnect and reconnect sensor...then click OK";

        [Fact]
        public void SensorCountAndList()
        {
            Ui.Run("tabIndexAddress", f =>
            {
                Ui.Click(f, "btnLB_SensorCount");
                // Both rows of the sensor table count, so the label must read "2".
                Assert.Equal("2", Ui.Text(f, "lblLB_SensorCount"));

                Ui.Click(f, "btnLB_SensorList");
                ListBox l = Ui.Get<ListBox>(f, "lstLB_SensorList");
                // Each row is index, address and serial in fixed-width columns; the leading and
                // inner spaces are part of the expected strings, so a column-width change fails
                // here.
                Assert.Equal(new object[] { "  1      1    123456", "  2      2    654321" }, new object[] { l.Items[0], l.Items[1] });
                Assert.Equal(2, l.Items.Count);
            });
        }

        [Fact]
        public void SelectWithAutoFill_ThenClear()
        {
            Ui.Run("tabIndexAddress", f =>
            {
                // With row 1 (654321) selected, the device fields are expected to hold its serial,
                // address 2, index 2 and model, and the options list its eight option lines.
                Ui.SelectSensor(f, 1);
                Assert.Equal("654321", Ui.Text(f, "txtSerNo"));
                Assert.Equal(2m, Ui.Get<NumericUpDown>(f, "udAddress").Value);
                Assert.Equal(2m, Ui.Get<NumericUpDown>(f, "udIndex").Value);
                Assert.Equal("LB479A", Ui.Text(f, "lblCurrMN"));
                // The ArrayList copy turns the ListBox item collection into one array, so order
                // and count are both checked against the eight expected lines.
                Assert.Equal(new object[] { "Flt Opt = ST_ON", "Trg Opt = ST_ON", "Rec Out Opt = ST_ON", "Conn type = N_TYPE",
                    "Cal & Wty Opt = ST_OFF", "Best Match Opt = ST_OFF", "Wty Opt Exp = 12/31/30", "Cal Opt Exp = 12/31/30" },
                    new System.Collections.ArrayList(Ui.Get<ListBox>(f, "lstOptions").Items).ToArray());

                Ui.Click(f, "btnClear");
                Assert.Equal("", Ui.Text(f, "txtSerNo"));
                // After btnClear both numeric fields read -1, a value no sensor uses, and the
                // options list is empty.
                Assert.Equal(-1m, Ui.Get<NumericUpDown>(f, "udAddress").Value);
                Assert.Equal(-1m, Ui.Get<NumericUpDown>(f, "udIndex").Value);
                Assert.Empty(Ui.Get<ListBox>(f, "lstOptions").Items);
                // the cleared device is what the jobs now use
                Ui.Click(f, "btnLB_GetAddress_Idx");
                // A lookup for index -1 finds no sensor, so "Failed" shows the job read the
                // cleared field rather than the earlier selection.
                Assert.Equal("Failed", Ui.Text(f, "lblLB_GetAddress_Idx"));
            });
        }

        [Fact]
        public void SetAddressByIndex_ThenBySerial()
        {
            Ui.Run("tabIndexAddress", f =>
            {
                // The finally block puts 654321 back at address 2 even when an assertion throws,
                // because the address change outlives this test.
                try
                {
                    Ui.SelectSensor(f, 1);
                    Ui.SetValue(f, "udLB_SetAddress_Idx_Address", 5);
                    // box is expected to end up holding the text of each dialog shown during the
                    // next click; here exactly one, the reconnect prompt.
                    Ui.Answers box = Ui.Answer(DialogResult.OK);
                    Ui.Click(f, "btnLB_SetAddress_Idx");
                    Assert.Equal(new[] { Reconnect }, box);
                    Assert.Equal("Success", Ui.Text(f, "lblLB_SetAddress_Idx"));
                    Ui.Click(f, "btnLB_GetAddress_Idx");
                    // Reading back by index (still 2) returns 5, the address just written.
                    Assert.Equal("5", Ui.Text(f, "lblLB_GetAddress_Idx"));

                    // The second step moves the same sensor, named by the serial 654321 still in
                    // txtSerNo, from address 5 back to 2.
                    Ui.SetValue(f, "udLB_SetAddress_SN_Addr", 2);
                    box = Ui.Answer(DialogResult.OK);
                    Ui.Click(f, "btnLB_SetAddress_SN");
                    // Only the count is checked here: the by-serial set shows exactly one dialog.
                    Assert.Single(box);
                    Assert.Equal("Success", Ui.Text(f, "lblLB_SetAddress_SN"));
                    Ui.Click(f, "btnLB_GetAddress_SN");
                    Assert.Equal("2", Ui.Text(f, "lblLB_GetAddress_SN"));
                }
                finally
                {
                    LB_API2_Declarations.LB_SetAddress_SN("654321", 2);
                }
            });
        }

        [Fact]
        public void ChangeAddress_AndConflictChecks()
        {
            Ui.Run("tabIndexAddress", f =>
            {
                try
                {
                    // At the start the sensors sit at addresses 1 and 2, so no conflict exists; a
                    // move to 1 would collide with 123456 while 3 is free.
                    Ui.SelectSensor(f, 1);
                    Ui.Click(f, "btnLB_AddressConflictExists");
                    Assert.Equal("No", Ui.Text(f, "lblLB_AddressConflictExists"));
                    Ui.SetValue(f, "udLB_WillAddressConflict", 1);
                    Ui.Click(f, "btnLB_WillAddressConflict");
                    Assert.Equal("Yes", Ui.Text(f, "lblLB_WillAddressConflict"));
                    Ui.SetValue(f, "udLB_WillAddressConflict", 3);
                    Ui.Click(f, "btnLB_WillAddressConflict");
                    Assert.Equal("No", Ui.Text(f, "lblLB_WillAddressConflict"));

                    // 654321 moves from address 2 onto 123456's address 1
                    Ui.SetValue(f, "udLB_ChangeAddress_NewAddress", 1);
                    Ui.Answers box = Ui.Answer(DialogResult.OK);
                    // After 654321 takes address 1, both sensors share it, so the conflict check
                    // turns to "Yes".
                    Ui.Click(f, "btnLB_ChangeAddress");
                    Assert.Equal(new[] { Reconnect }, box);
                    Assert.Equal("Success", Ui.Text(f, "lblLB_ChangeAddress"));
                    Ui.Click(f, "btnLB_AddressConflictExists");
                    Assert.Equal("Yes", Ui.Text(f, "lblLB_AddressConflictExists"));
                }
                finally
                {
                    LB_API2_Declarations.LB_SetAddress_SN("654321", 2);
                }
            });
        }

        /// <summary>654321 (index 2) selected, then address 1 typed in: index and address name two sensors.</summary>
        static void TypeDevice(Form f)
        {
            // Leaves index 2 (654321) beside address 1 (123456): every "_Idx" and "_SN" job should
            // answer for 654321 and every "_Addr" job for 123456.
            Ui.SelectSensor(f, 1);
            Ui.SetValue(f, "udAddress", 1);
        }

        [Fact]
        public void IndexByAddressAndBySerial()
        {
            Ui.Run("tabIndexAddress", f =>
            {
                TypeDevice(f);
                Ui.Click(f, "btnLB_GetIndex_Addr");
                // Address 1 belongs to 123456 at index 1, while the serial field still names
                // 654321 at index 2.
                Assert.Equal("1", Ui.Text(f, "lblLB_GetIndex_Addr"));
                Ui.Click(f, "btnLB_GetIndex_SN");
                Assert.Equal("2", Ui.Text(f, "lblLB_GetIndex_SN"));
            });
        }

        [Fact]
        public void SerialByIndexAndByAddress()
        {
            Ui.Run("tabIndexAddress", f =>
            {
                TypeDevice(f);
                Ui.Click(f, "btnLB_GetSerNo_Idx");
                Assert.Equal("654321", Ui.Text(f, "lblLB_GetSerNo_Idx"));
                Ui.Click(f, "btnLB_GetSerNo_Addr");
                // By index 2 the serial is 654321; by address 1 it is 123456.
                Assert.Equal("123456", Ui.Text(f, "lblLB_GetSerNo_Addr"));
            });
        }

        [Fact]
        public void ModelBySerialIndexAndAddress()
        {
            Ui.Run("tabIndexAddress", f =>
            {
                TypeDevice(f);
                Ui.Click(f, "btnLB_GetModelNumber_SN");
                Assert.Equal("LB479A", Ui.Text(f, "lblLB_GetModelNumber_SN"));
                Ui.Click(f, "btnLB_GetModelNumber_Idx");
                Assert.Equal("LB479A", Ui.Text(f, "lblLB_GetModelNumber_Idx"));
                Ui.Click(f, "btnLB_GetModelNumber_Addr");
                // Serial and index both give 654321's model; only the address lookup reaches
                // 123456's model.
                Assert.Equal("LB480A", Ui.Text(f, "lblLB_GetModelNumber_Addr"));
            });
        }

        [Fact]
        public void FirmwareAndDriverVersion()
        {
            Ui.Run("tabIndexAddress", f =>
            {
                Ui.SelectSensor(f, 0);
                Ui.Click(f, "btnLB_GetFirmwareVersion");
                // The label text may end in NUL padding, which is trimmed before the version is
                // compared.
                Assert.Equal("1.00", Ui.Text(f, "lblVersion").TrimEnd('\0'));
                Ui.Click(f, "btnLB_DriverVersion");
                Assert.Equal("1", Ui.Text(f, "lblLB_DriverVersion"));
            });
        }

        [Fact]
        public void BlinkByIndexAddressAndSerial()
        {
            Ui.Run("tabIndexAddress", f =>
            {
                Ui.SelectSensor(f, 1);
                Ui.Click(f, "btnLB_BlinkLED_Idx");
                Ui.Click(f, "btnLB_BlinkLED_Addr");
                Ui.Click(f, "btnLB_BlinkLED_SN");
                // All three blink jobs target 654321, by index 2, address 2 and serial, and each
                // must succeed.
                Assert.Equal(new[] { "Success", "Success", "Success" },
                    new[] { Ui.Text(f, "lblLB_BlinkLED_Idx"), Ui.Text(f, "lblLB_BlinkLED_Addr"), Ui.Text(f, "lblLB_BlinkLED_SN") });
                // An unknown serial makes only the by-serial blink fail.
                Ui.SetText(f, "txtSerNo", "999999");
                Ui.Click(f, "btnLB_BlinkLED_SN");
                Assert.Equal("Failed", Ui.Text(f, "lblLB_BlinkLED_SN"));
            });
        }

        [Fact]
        public void IsConnectedBySerialAndAddress()
        {
            Ui.Run("tabIndexAddress", f =>
            {
                // The connection checks read their own serial and address inputs, not the
                // current-device fields, so no sensor is selected first.
                Ui.SetText(f, "txtLB_IsSensorConnected_SN", "654321");
                Ui.Click(f, "btnLB_IsSensorConnected_SN");
                Assert.Equal("Yes", Ui.Text(f, "lblLB_IsSensorConnected_SN"));
                Ui.SetText(f, "txtLB_IsSensorConnected_SN", "999999");
                Ui.Click(f, "btnLB_IsSensorConnected_SN");
                Assert.Equal("No", Ui.Text(f, "lblLB_IsSensorConnected_SN"));

                Ui.SetValue(f, "udLB_IsSensorConnected_Addr", 2);
                Ui.Click(f, "btnLB_IsSensorConnected_Addr");
                Assert.Equal("Yes", Ui.Text(f, "lblLB_IsSensorConnected_Addr"));
                // No sensor sits at address 4.
                Ui.SetValue(f, "udLB_IsSensorConnected_Addr", 4);
                Ui.Click(f, "btnLB_IsSensorConnected_Addr");
                Assert.Equal("No", Ui.Text(f, "lblLB_IsSensorConnected_Addr"));
            });
        }

        [Fact]
        public void CalDueDate_SetThenGet()
        {
            Ui.Run("tabInitCW", f =>
            {
                Ui.SelectSensor(f, 0);
                Ui.Click(f, "btnLB_InitializeSensor_SN");   // the stand-in sets the date only on an initialized sensor
                Ui.Tab(f, "tabIndexAddress");
                // The get label shows the picker's date back as two-digit month/day/year.
                Ui.Get<DateTimePicker>(f, "dtLB_SetCalDueDate").Value = new System.DateTime(2031, 3, 15);
                Ui.Click(f, "btnLB_SetCalDueDate");
                Assert.Equal("Success", Ui.Text(f, "lblLB_SetCalDueDate"));
                Ui.Click(f, "btnLB_GetCalDueDate");
                Assert.Equal("03/15/31", Ui.Text(f, "lblLB_GetCalDueDate"));
            });
        }
    }
}
