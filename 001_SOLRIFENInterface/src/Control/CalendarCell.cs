/*
 * Lets a DataGridView column hold dates that are edited through a DateTimePicker, and lets such a
 * cell also be empty. The cell names CalendarEditingControl as its editor. Each time editing
 * starts, InitializeEditingControl sets the picker's format and value and subscribes the cell to
 * the picker's clear event, and DetachEditingControl removes that subscription again. An empty
 * cell is shown by setting the picker's CustomFormat to a single space, so
 * GetEditingControlFormattedValue hands the grid an empty string, while any change of value
 * restores the pattern kept in CustomFormValue. Delete blanks the cell and Ctrl+V pastes a date
 * from the clipboard.
 */
using System;
using System.Windows.Forms;

namespace SOLRIFEN.Interface.Control
{
    public class CalendarCell : DataGridViewTextBoxCell
    {

        public CalendarCell() : base()
        {
            // "d" is the short date pattern, the one the picker shows as well.
            this.Style.Format = "d";
        }

        public override void InitializeEditingControl(int rowIndex, object initialFormattedValue, DataGridViewCellStyle
            dataGridViewCellStyle)
        {
            try
            {
                // The base call must come first, because only after it does
                // DataGridView.EditingControl hold the picker that the following lines configure.
                base.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle);
                CalendarEditingControl ctl = DataGridView.EditingControl as CalendarEditingControl;

                ctl.Format = DateTimePickerFormat.Custom;
                // The culture's short date pattern (for example "M/d/yyyy" under en-US) is copied
                // into CustomFormValue so that OnValueChanged can bring it back after the format
                // has been blanked.
                ctl.CustomFormat = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern;
                ctl.CustomFormValue = ctl.CustomFormat;
                // This handler is paired with its removal in DetachEditingControl.
                ctl.OnClearEvent += new CalendarEditingControl.OnClear(Ctl_OnClearEvent);

                // A picker can't hold "no date", so it gets the current time as a placeholder and
                // a single-space format hides that time. The format is set after the value because
                // a change of value resets the format in OnValueChanged.
                if (this.Value == null || this.Value.ToString() == "")
                {
                    ctl.Value = (DateTime)DefaultNewRowValue;
                    ctl.CustomFormat = " ";
                }
                else
                {
                    try
                    {
                        // The pattern is restored before the value is set, so a cell that was
                        // blanked earlier in the same control shows its date again.
                        ctl.CustomFormat = ctl.CustomFormValue;
                        ctl.Value = Convert.ToDateTime(this.Value);
                    }
                    catch (Exception ex)
                    {
                        // A value that Convert.ToDateTime can't read is logged and reported, and
                        // the picker keeps whatever value it had.
                        Helper.write_log(ex.Message);
                        Helper.write_log(ex.StackTrace);

                        MessageBox.Show("Invalid date value.");
                    }
                }
            }
            catch (Exception ex)
            {
                // Any other failure while the editor is prepared is only logged, so editing still
                // begins.
                Helper.write_log(ex.Message);
                Helper.write_log(ex.StackTrace);
            }

        }

        /// <summary>
        /// Raised by the picker on Delete; storing "" matches the empty check in
        /// InitializeEditingControl the next time the cell is edited.
        /// </summary>
        private void Ctl_OnClearEvent()
        {
            this.Value = "";
        }

        /// <summary>
        /// The grid can reuse one editing control for later cells, so removing the handler here
        /// stops a Delete in another cell from also clearing this one.
        /// </summary>
        public override void DetachEditingControl()
        {
            CalendarEditingControl ctl = DataGridView?.EditingControl as CalendarEditingControl;
            if (ctl != null)
                ctl.OnClearEvent -= new CalendarEditingControl.OnClear(Ctl_OnClearEvent);
            base.DetachEditingControl();
        }

        public override Type EditType
        {
            get
            {
                return typeof(CalendarEditingControl);
            }
        }

        public override Type ValueType
        {
            get
            {
                return typeof(DateTime);
            }
        }

        /// <summary>
        /// New rows start at the current date and time, and empty cells use the same value as the
        /// picker's hidden placeholder.
        /// </summary>
        public override object DefaultNewRowValue
        {
            get
            {
                return DateTime.Now;
            }
        }
    }

    /// <summary>
    /// DateTimePicker that implements the interface the grid uses to pass values between a cell and
    /// its editor.
    /// </summary>
    class CalendarEditingControl : DateTimePicker, IDataGridViewEditingControl
    {
        DataGridView dataGridView;
        int rowIndex;
        public delegate void OnClear();
        public event OnClear OnClearEvent;

        bool valueChanged = false;
        /// <summary>
        /// Holds the date pattern set by the cell; CustomFormat switches between this value and " "
        /// to show or hide the date.
        /// </summary>
        public string CustomFormValue = "";

        public CalendarEditingControl()
        {
            this.Format = DateTimePickerFormat.Short;
        }

        public object EditingControlFormattedValue
        {
            get
            {
                // After Trim, " " counts as blank, so an empty cell yields "" and not the
                // placeholder date.
                if (CustomFormat != null && CustomFormat.Trim() != "")
                    return this.Value.ToShortDateString();
                else
                    return "";
            }
            set
            {
                // Only strings are taken: text that won't parse falls back to the current time,
                // and other types leave the value unchanged.
                if (value is String)
                {
                    try
                    {
                        this.Value = DateTime.Parse((String)value);
                    }
                    catch
                    {
                        this.Value = DateTime.Now;
                    }
                }
            }
        }

        public object GetEditingControlFormattedValue(DataGridViewDataErrorContexts context)
        {
            // A blanked picker reports "" so the cell stays empty on commit; a null CustomFormat
            // falls through to the property.
            if (CustomFormat != null && CustomFormat.Trim() == "")
                return "";
            else
                return EditingControlFormattedValue;
        }


        public void ApplyCellStyleToEditingControl(DataGridViewCellStyle dataGridViewCellStyle)
        {
            this.Font = dataGridViewCellStyle.Font;
            CalendarForeColor = dataGridViewCellStyle.ForeColor;
            CalendarMonthBackground = dataGridViewCellStyle.BackColor;
        }


        public int EditingControlRowIndex
        {
            get
            {
                return rowIndex;
            }
            set
            {
                rowIndex = value;
            }
        }

        /// <summary>
        /// Arrow, Home/End and Page keys always stay with the picker for moving between date parts;
        /// any other key goes to the picker only when the grid does not claim it.
        /// </summary>
        public bool EditingControlWantsInputKey(Keys key, bool dataGridViewWantsInputKey)
        {
            switch (key & Keys.KeyCode)
            {
                case Keys.Left:
                case Keys.Up:
                case Keys.Down:
                case Keys.Right:
                case Keys.Home:
                case Keys.End:
                case Keys.PageDown:
                case Keys.PageUp:
                    return true;
                default:
                    return !dataGridViewWantsInputKey;
            }
        }

        public void PrepareEditingControlForEdit(bool selectAll)
        {
            // Calls the Open extension as soon as editing starts; selectAll is not used.
            this.Open();
        }

        public bool RepositionEditingControlOnValueChange
        {
            get
            {
                return false;
            }
        }

        public DataGridView EditingControlDataGridView
        {
            get
            {
                return dataGridView;
            }
            set
            {
                dataGridView = value;
            }
        }

        public bool EditingControlValueChanged
        {
            get
            {
                return valueChanged;
            }
            set
            {
                valueChanged = value;
            }
        }

        public Cursor EditingPanelCursor
        {
            get
            {
                return base.Cursor;
            }
        }

        /// <summary>
        /// Any new value makes the date visible again, marks the control as changed and tells the
        /// grid the cell is dirty, so the value gets committed.
        /// </summary>
        protected override void OnValueChanged(EventArgs eventargs)
        {
            this.CustomFormat = CustomFormValue;
            valueChanged = true;
            this.EditingControlDataGridView.NotifyCurrentCellDirty(true);
            base.OnValueChanged(eventargs);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            // The clipboard text is read with DateTime.Parse; a failure is logged and reported and
            // the value stays unchanged. The key still reaches base.OnKeyDown through the else
            // branch below.
            if (e.Modifiers == Keys.Control && e.KeyCode == Keys.V)
            {
                try
                {
                    this.Value = DateTime.Parse(Clipboard.GetText());
                }
                catch (Exception ex)
                {
                    Helper.write_log(ex.Message);
                    Helper.write_log(ex.StackTrace);
                    MessageBox.Show("Invalid date value.");
                }

                e.Handled = true;
            }

            // Delete blanks the display and raises OnClearEvent so that the owning cell stores "",
            // without passing the key on to the picker.
            if (e.KeyCode == Keys.Delete)
            {
                CustomFormat = " ";
                OnClearEvent?.Invoke();
                e.Handled = true;
            }
            else
            {
                base.OnKeyDown(e);
            }
        }

    }
}
