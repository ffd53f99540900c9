using System;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.ExceptionServices;
using System.Threading;
using System.Windows.Forms;
using Xunit;

// The stand-in's sensors live in the process: tests run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Dallaren_TestHarness.Tests
{
    /// <summary>
    /// Drives the harness form as a user would: shows it, selects a tab, sets controls, clicks,
    /// answers its message boxes and dialogs.
    /// </summary>
    public static class Ui
    {
        /// <summary>serial:address:model:peak dBm, read once by the stand-in at its first call.</summary>
        public const string Sensors = "123456:1:4:-10,654321:2:3:0";

        static Ui()
        {
            Environment.SetEnvironmentVariable("LB_SENSORS", Sensors);
        }

        /// <summary>
        /// Runs test on its own STA thread with a new form shown and tab (a TabPage name, or null)
        /// selected; closes the form afterwards and rethrows what the test threw. Fails after
        /// timeoutMs (e.g. a modal box nobody answered).
        /// </summary>
        public static void Run(string tab, Action<RgrTest_Tabbed> test, int timeoutMs = 60000)
        {
            Exception err = null;
            var th = new Thread(() =>
            {
                RgrTest_Tabbed f = null;
                try
                {
                    f = new RgrTest_Tabbed();
                    f.Show();
                    Application.DoEvents();
                    if (tab != null)
                        Tab(f, tab);
                    test(f);
                }
                catch (Exception e) { err = e; }
                finally
                {
                    try { if (f != null) { f.Close(); f.Dispose(); } } catch (Exception) { }
                }
            });
            th.IsBackground = true;
            th.SetApartmentState(ApartmentState.STA);
            th.Start();
            if (!th.Join(timeoutMs))
                throw new TimeoutException("test did not finish (an unanswered modal box?)");
            if (err != null)
                ExceptionDispatchInfo.Capture(err).Throw();
        }

        /// <summary>Selects the tab page of that name on tabMain.</summary>
        public static void Tab(Form f, string tab)
        {
            Get<TabControl>(f, "tabMain").SelectedTab = Get<TabPage>(f, tab);
            Application.DoEvents();
        }

        /// <summary>The form's field (control, timer, ...) of that name, private or not.</summary>
        public static T Get<T>(Form f, string name) where T : class
        {
            FieldInfo fi = f.GetType().GetField(name, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic);
            if (fi == null)
                throw new ArgumentException("no field " + name);
            T v = fi.GetValue(f) as T;
            if (v == null)
                throw new ArgumentException(name + " is null or not a " + typeof(T).Name);
            return v;
        }

        /// <summary>Text of the named control.</summary>
        public static string Text(Form f, string name)
        {
            return Get<Control>(f, name).Text;
        }

        public static void SetText(Form f, string name, string text)
        {
            Get<Control>(f, name).Text = text;
        }

        /// <summary>Sets a NumericUpDown's Value.</summary>
        public static void SetValue(Form f, string name, decimal value)
        {
            Get<NumericUpDown>(f, name).Value = value;
        }

        /// <summary>Sets a ComboBox's (or ListBox's) SelectedIndex, raising its events.</summary>
        public static void Pick(Form f, string name, int index)
        {
            Get<ListControl>(f, name).SelectedIndex = index;
        }

        /// <summary>Sets a CheckBox or RadioButton, raising its events.</summary>
        public static void Check(Form f, string name, bool on)
        {
            Control c = Get<Control>(f, name);
            if (c is CheckBox)
                ((CheckBox)c).Checked = on;
            else
                ((RadioButton)c).Checked = on;
        }

        /// <summary>
        /// PerformClick on the named button (it must be visible: form shown, its tab selected),
        /// then lets pending messages run.
        /// </summary>
        public static void Click(Form f, string name)
        {
            Button b = Get<Button>(f, name);
            Assert.True(b.Visible && b.Enabled, name + " is not visible and enabled");
            b.PerformClick();
            Application.DoEvents();
        }

        /// <summary>
        /// Raises a control's event through its protected On... method (e.g. "OnClick"), for
        /// controls that have no PerformClick.
        /// </summary>
        public static void Fire(Form f, string name, string onMethod)
        {
            Control c = Get<Control>(f, name);
            MethodInfo m = c.GetType().GetMethod(onMethod, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic,
                null, new[] { typeof(EventArgs) }, null);
            m.Invoke(c, new object[] { EventArgs.Empty });
            Application.DoEvents();
        }

        /// <summary>
        /// Lists the sensors (btnLB_SensorList) and selects row (0-based) of lstLB_SensorList
        /// with chkAutoFill ticked, so the current-device group fills in.
        /// </summary>
        public static void SelectSensor(Form f, int row)
        {
            Check(f, "chkAutoFill", true);
            Click(f, "btnLB_SensorList");
            ListBox l = Get<ListBox>(f, "lstLB_SensorList");
            l.SelectedIndex = -1;
            l.SelectedIndex = row;
            Application.DoEvents();
        }

        /// <summary>
        /// Arms a timer that answers the next count modal forms (message boxes, dialogs) that
        /// open on this thread: edit (if any) runs on each, then it is closed with result. Call it
        /// before the click that opens them. The returned list gets, for each form answered, its
        /// message text (MessageText); Closed tells whether all count were answered.
        /// </summary>
        public static Answers Answer(DialogResult result, Action<Form> edit = null, int count = 1)
        {
            var a = new Answers();
            var t = new System.Windows.Forms.Timer { Interval = 50 };
            t.Tick += (s, e) =>
            {
                Form m = null;
                foreach (Form o in Application.OpenForms)
                    if (o.Modal && o.Visible)
                        m = o;
                if (m == null)
                    return;
                a.Add(MessageText(m));
                try
                {
                    if (edit != null)
                        edit(m);
                }
                catch (Exception ex) { a.Error = ex; }
                m.DialogResult = result;
                if (a.Count >= count)
                {
                    t.Stop();
                    t.Dispose();
                }
            };
            t.Start();
            return a;
        }

        /// <summary>What the modal forms answered by Answer showed.</summary>
        public class Answers : List<string>
        {
            /// <summary>An exception thrown by the edit action, if any.</summary>
            public Exception Error;
        }

        /// <summary>A message box's text (Mono's message box form keeps it in msgbox_text), else the form's Text.</summary>
        public static string MessageText(Form m)
        {
            FieldInfo fi = m.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic);
            return fi != null ? (string)fi.GetValue(m) : m.Text;
        }

        /// <summary>A named control on a dialog form (by Name, searched through its children).</summary>
        public static T On<T>(Form dialog, string name) where T : Control
        {
            Control[] found = dialog.Controls.Find(name, true);
            if (found.Length == 0)
                throw new ArgumentException("no control " + name + " on " + dialog.GetType().Name);
            return (T)found[0];
        }

        /// <summary>Lets the form's timers and messages run for ms milliseconds.</summary>
        public static void Pump(int ms)
        {
            DateTime end = DateTime.Now.AddMilliseconds(ms);
            while (DateTime.Now < end)
            {
                Application.DoEvents();
                Thread.Sleep(10);
            }
        }

        /// <summary>Pumps messages until done() is true or timeoutMs passes; returns done().</summary>
        public static bool Until(Func<bool> done, int timeoutMs = 5000)
        {
            DateTime end = DateTime.Now.AddMilliseconds(timeoutMs);
            while (!done() && DateTime.Now < end)
            {
                Application.DoEvents();
                Thread.Sleep(10);
            }
            return done();
        }
    }
}
