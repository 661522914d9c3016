/*
 * Checks that a CalendarCell's editing control clears its value on Delete, and that it refuses an
 * unparsable clipboard paste with a message box while accepting a parsable one. The constructor
 * builds a one-column grid with a single row and shows the form. It then creates the editing
 * control from the cell's EditType and attaches it to the grid by hand, so each test starts from a
 * picker holding the row's date. Keys go through the protected OnKeyDown by reflection, so the
 * control's own key handling runs without real keyboard focus.
 */
using System;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using SOLRIFEN.Interface.Control;
using Xunit;

namespace CsParts.Tests
{
    /// <summary>
    /// A CalendarCell column in a SafeDataGridView, edited from the keyboard with the cell's own
    /// editing control (Mono's grid hands every cell its text box, so the control is joined to the
    /// grid here as the grid joins it on Windows).
    /// </summary>
    public class CalendarCellTests : IDisposable
    {
        readonly Form form = new Form();
        readonly SafeDataGridView grid = new SafeDataGridView { Dock = DockStyle.Fill };
        readonly DateTimePicker picker;
        readonly DateTime due = new DateTime(2026, 12, 24);

        public CalendarCellTests()
        {
            var cell = new CalendarCell();
            grid.Columns.Add(new DataGridViewColumn(cell) { Name = "Due" });
            grid.Rows.Add(due);
            form.Controls.Add(grid);
            form.Show();
            // The control is created from EditType rather than from a named type, so the test
            // exercises whatever the cell reports; the cast requires that type to derive from
            // DateTimePicker.
            picker = (DateTimePicker)Activator.CreateInstance(cell.EditType);
            ((IDataGridViewEditingControl)picker).EditingControlDataGridView = grid;
            grid.Controls.Add(picker);
            picker.Value = due;
        }

        public void Dispose() => form.Dispose();

        void Key(Keys key) =>
            typeof(Control).GetMethod("OnKeyDown", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(picker, new object[] { new KeyEventArgs(key) });

        [Fact]
        public void DeleteClearsTheDate()
        {
            Key(Keys.Delete);
            // The Commit context asks for the value the grid would store, and an empty string
            // there means the date was cleared rather than reset.
            Assert.Equal("", ((IDataGridViewEditingControl)picker).GetEditingControlFormattedValue(DataGridViewDataErrorContexts.Commit));
        }

        [Fact]
        public void AnInvalidPastedDateIsRefusedAndTheDateKept()
        {
            Clipboard.SetText("not a date");
            string message = null;
            // The refused paste shows a modal box that blocks inside the Key call. The modal loop
            // still pumps this timer, so its tick reads the box's text from a private field and
            // closes the box; without it the call would never return.
            var timer = new Timer { Interval = 100 };
            timer.Tick += (s, e) =>
            {
                foreach (var box in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList())
                {
                    message = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance)?.GetValue(box) as string;
                    box.Close();
                }
            };
            timer.Start();
            Key(Keys.Control | Keys.V);
            timer.Stop();
            Assert.Equal("Invalid date value.", message);
            Assert.Equal(due, picker.Value);

            // A second, parsable paste shows the handler still accepts input after a refusal; only
            // the date part is compared because a time of day may come with it.
            Clipboard.SetText("2027-01-05");
            Key(Keys.Control | Keys.V);
            Assert.Equal(new DateTime(2027, 1, 5), picker.Value.Date);
        }
    }
}
