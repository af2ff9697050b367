/*
 * Lays a borderless text box over a WinForms date picker's text area, so dates are typed and shown
 * in the layout chosen by FormatEx while the base picker still supplies the calendar, spin buttons
 * and check box. Typed characters pass through txtDateTime_OnKeyPress, which refuses letters. When
 * the box is left, FormatText and FormatTextDate validate the text, set base Value, call
 * FormatTextBox to rewrite the box in the chosen layout and copy the result into sibling pickers
 * named in LinkedTo. Calendar and spin choices flow the other way, through OnValueChanged and
 * CloseUp. The SetDate and DateDone flags are cleared by the enter, leave, drop-down and key
 * handlers and set by FormatText; they decide whether validation runs and whether ValueChanged is
 * raised. DateTimePicker_Resize recomputes the box's placement from the control width, ShowButtons
 * and ShowCheckBox.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using System.Collections;
using System.Globalization;

namespace Brarozo.Cyvovan.Controls.Extended
{
    public class DateTimePicker : System.Windows.Forms.DateTimePicker
    {

        #region Constants
        /// <summary>
        /// Width in pixels kept clear for the drop-down or spin button, and also for the check box;
        /// ButtonWidth and CheckWidth take either this value or zero.
        /// </summary>
        private const int BTNWIDTH = 18;
        /// <summary>
        /// Pixels subtracted from the text box width when the control is wider than CTL_MAX_SML;
        /// DateTimePicker_Resize shows a worked width.
        /// </summary>
        const int TXT_LBL_ADJ_LGE = 17;
        /// <summary>
        /// Smaller subtraction, used when the control is CTL_MAX_SML pixels wide or narrower.
        /// </summary>
        const int TXT_LBL_ADJ_SML = 10;
        /// <summary>
        /// Width threshold at or below which DateTimePicker_Resize uses TXT_LBL_ADJ_SML instead of
        /// TXT_LBL_ADJ_LGE.
        /// </summary>
        private const int CTL_MAX_SML = 88;
        /// <summary>
        /// Top offset of the text box, chosen by the constructor when the OS major version is 6 or
        /// higher; otherwise iTxtLblYOffset keeps its initial value of 2.
        /// </summary>
        private const int Y_OFF_VISTA = 3;
        private const int Y_OFF_PREVISTA = 2;
        #endregion

        #region Variables Declarations
        /// <summary>
        /// Holds the text users type and see; the Text, ReadOnly and selection members read and
        /// write this box rather than the base picker.
        /// </summary>
        private System.Windows.Forms.TextBox txtDateTime;
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// FormatText sets this when it starts validating and clears it again if the parse,
        /// reformat or link lookup fails. The enter, leave, drop-down and Enter-key handlers clear
        /// it so that the next FormatText call runs. OnValueChanged raises ValueChanged for typed
        /// text only while it is true.
        /// </summary>
        private bool SetDate = false;
        /// <summary>
        /// Limits FormatText to one validation until a key press or the box's Enter handler clears
        /// this flag again.
        /// </summary>
        private bool DateDone = false;
        /// <summary>
        /// True while the box has focus; UpdateText does nothing unless it is set.
        /// </summary>
        private bool IsFocused = false;
        /// <summary>
        /// Shows the error icon and message beside the control for invalid characters or dates; an
        /// empty message clears it.
        /// </summary>
        private System.Windows.Forms.ErrorProvider ErrorMessage;
        private System.Windows.Forms.ToolTip Tooltip;
        /// <summary>
        /// Default date kept by RunDate; it is never earlier than MinDate.
        /// </summary>
        private System.DateTime dRunDate;
        /// <summary>
        /// Box text recorded when the control is entered; CloseUp treats an empty value here as a
        /// control that started blank.
        /// </summary>
        private string onEnterDate;
        /// <summary>
        /// Comma-separated Name values of sibling pickers, as assigned through LinkedTo.
        /// </summary>
        private string mvarLinkedTo;
        /// <summary>
        /// True from DropDown until CloseUp copies the calendar's date into the box; while it is
        /// set, OnValueChanged treats value changes as calendar picks.
        /// </summary>
        private bool bDroppedDown = false;
        private dtpCustomExtensions mvarFormatEx;
        /// <summary>
        /// Format description built by InitialiseCustomMessage; it serves as the tooltip and is
        /// also quoted in the invalid-date error.
        /// </summary>
        private string mvarCustomFormatMessage;
        /// <summary>
        /// Picker most recently resolved by FormatText; it is reused as the loop variable while
        /// text is pushed to each linked control.
        /// </summary>
        private DateTimePicker LinkTo; //used for linked control
        #endregion

        #region Getters and Setters

        /// <summary>
        /// Caret position in the inner box; negative values are ignored rather than passed on.
        /// </summary>
        public int SelectionStart
        {
            get
            {
                return txtDateTime.SelectionStart;
            }
            set
            {
                if (value > -1)
                {
                    txtDateTime.SelectionStart = value;
                }
            }
        }

        /// <summary>
        /// Length of the selected text in the inner box; negative values are ignored.
        /// </summary>
        public int SelectionLength
        {
            get
            {
                return txtDateTime.SelectionLength;
            }
            set
            {
                if (value > -1)
                {
                    txtDateTime.SelectionLength = value;
                }
            }
        }

        /// <summary>
        /// Exposes the drop-down flag; setting it changes how OnValueChanged and CloseUp treat the
        /// next value change.
        /// </summary>
        public bool DroppedDown {
            get
            {
                return bDroppedDown;
            }
            set
            {
                bDroppedDown = value;
            }
        }

        /// <summary>
        /// The setter only replaces the field; the event handlers and the Controls entry made in
        /// InitializeComponent stay with the box created there.
        /// </summary>
        public System.Windows.Forms.TextBox DateTextBox {
            get
            {
                return txtDateTime;
            }
            set
            {
                txtDateTime = value;
            }
        }
        #endregion

        /// <summary>
        /// Width in pixels kept clear for the drop-down or spin button; it is zero when ShowButtons
        /// is false, so the box spreads over that area.
        /// </summary>
        private int ButtonWidth = 18;
        /// <summary>
        /// Top offset of the text box inside the control.
        /// </summary>
        private int iTxtLblYOffset = 2;
        private bool mvarShowButtons = true;
        /// <summary>
        /// Picker instances resolved from LinkedArray by the last successful FormatText call.
        /// </summary>
        private ArrayList LinkToArray = new ArrayList();
        /// <summary>
        /// Trimmed names split from LinkedTo; for example, "dtpEnd, dtpStop" gives "dtpEnd" and
        /// "dtpStop".
        /// </summary>
        private ArrayList LinkedArray = new ArrayList();
        /// <summary>
        /// Pixels kept clear on the left for the check box: BTNWIDTH when ShowCheckBox is true,
        /// otherwise zero.
        /// </summary>
        private int CheckWidth = 0;

        public DateTimePicker()
        {
            // Creates the box, error provider and tooltip that every later step uses, so it must
            // run first.
            InitializeComponent();
            // The native format is fixed at Custom, so CustomFormat, which InitialiseCustomMessage
            // sets, governs what the picker draws beneath the box.
            base.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
            if (System.Environment.OSVersion.Version.Major >= 6)
            {
                iTxtLblYOffset = Y_OFF_VISTA;
            }

            // Places and sizes the box for the initial width before any Resize event fires.
            DateTimePicker_Resize(this, null);

            // Assigning through the property rather than the field also builds the tooltip text
            // and sets CustomFormat.
            FormatEx = dtpCustomExtensions.dtpShort;
            dRunDate = System.DateTime.Now;

            // Zero is BorderStyle.None, so the box shows no border of its own inside the picker's
            // border.
            txtDateTime.BorderStyle = 0;
        }

        //Required by the Windows Form Designer
        protected override void Dispose(bool disposing)
        {
            // Only container components such as the tooltip are released here, and only on
            // explicit disposal.
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        //Designer required method - do not modify
        //the content of this method with the code editor
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.txtDateTime = new System.Windows.Forms.TextBox();
            this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
            this.Tooltip = new System.Windows.Forms.ToolTip(this.components);
            this.SuspendLayout();
            //
            //txtDateTime
            //
            this.txtDateTime.Location = new System.Drawing.Point(333, 17);
            this.txtDateTime.MaxLength = 50;
            this.txtDateTime.Name = "txtDateTime";
            this.txtDateTime.TabIndex = 0;
            this.txtDateTime.Text = "";
            this.txtDateTime.ForeColorChanged += new System.EventHandler(this.txtDateTime_ForeColorChanged);
            this.txtDateTime.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtDateTime_OnKeyPress);
            this.txtDateTime.BackColorChanged += new System.EventHandler(this.txtDateTime_BackColorChanged);
            this.txtDateTime.Leave += new System.EventHandler(this.txtDateTime_Leave);
            this.txtDateTime.Enter += new System.EventHandler(this.txtDateTime_Enter);
            this.Controls.AddRange(new System.Windows.Forms.Control[] { this.txtDateTime });
            this.Value = new System.DateTime(1753, 1, 1, 0, 0, 0);
            //
            //DateTimePicker
            //
            this.DropDown += new System.EventHandler(this.DateTimePicker_DropDown);
            this.FontChanged += new System.EventHandler(this.DateTimePicker_FontChanged);
            this.Resize += new System.EventHandler(this.DateTimePicker_Resize);
            this.Enter += new System.EventHandler(this.DateTimePicker_Enter);
            this.CloseUp += new System.EventHandler(this.DateTimePicker_CloseUp);
            this.ForeColorChanged += new System.EventHandler(this.DateTimePicker_ForeColorChanged);
            this.BackColorChanged += new System.EventHandler(this.DateTimePicker_BackColorChanged);
            this.ValueChanged += new System.EventHandler(this.FormatOrValueChanged);
            this.FormatChanged += new System.EventHandler(this.FormatOrValueChanged);
            this.ResumeLayout(false);
        }

        #region Public Get/Set Methods
        /// <summary>
        /// Hides the base Format with a read-only version, so code typed as this class cannot move
        /// it away from the Custom value set in the constructor; FormatEx takes its place.
        /// </summary>
        [Browsable(false)]
        public new System.Windows.Forms.DateTimePickerFormat Format
        {
            get
            {
                return base.Format;
            }
        }

        [Category("Appearance"),
        Browsable(true),
        Description("Format Extensions replaces Format gets sets display Formats")]
        public dtpCustomExtensions FormatEx
        {
            get
            {
                return mvarFormatEx;
            }

            set
            {
                // Rebuilds the tooltip message and CustomFormat; text already in the box is not
                // reformatted until FormatTextBox runs again.
                mvarFormatEx = value;
                InitialiseCustomMessage();
            }
        }

        [Category("Appearance"),
        Browsable(true),
        Description("Hides DropDown and Spin Buttons, Allows keyed entry only.")]
        public bool ShowButtons
        {
            get
            {
                return mvarShowButtons;
            }
            set
            {
                // The change is ignored while ReadOnly is set, which is why the ReadOnly setter
                // clears ShowButtons before it makes the box read-only.
                if (!this.ReadOnly)
                {
                    mvarShowButtons = value;
                    if (mvarShowButtons)
                    {
                        ButtonWidth = BTNWIDTH;
                    }
                    else
                    {
                        ButtonWidth = 0;
                    }
                    // Re-lays out the box so that it grows over, or backs off from, the button
                    // area.
                    DateTimePicker_Resize(this, null);
                }
            }
        }

        [Category("Appearance"),
        Browsable(true),
        Description("Hides DropDown and Spin Buttons, Allows keyed entry only.")]
        public new bool ShowCheckBox
        {
            get
            {
                return base.ShowCheckBox;
            }
            set
            {
                // Ignored while ReadOnly, like ShowButtons.
                if (!this.ReadOnly)
                {
                    base.ShowCheckBox = value;
                    if (base.ShowCheckBox)
                    {
                        CheckWidth = BTNWIDTH;
                    }
                    else
                    {
                        CheckWidth = 0;
                    }
                    // The box moves right by CheckWidth and narrows by the same amount.
                    DateTimePicker_Resize(this, null);
                }
            }
        }

        /// <summary>
        /// Hides the base Text: through this type it reads and writes the inner box, while code
        /// that holds the control as the base WinForms type reaches the base property instead.
        /// </summary>
        [Category("Behavior"),
        Description("Date and Time displayed"),
        Browsable(true)]
        public new string Text
        {
            get
            {
                return txtDateTime.Text;
            }
            set
            {
                try
                {
                    // The raw value is stored first so that FormatTextBox can parse it; if that
                    // fails, the value stays in the box unformatted and only SetDate is cleared.
                    txtDateTime.Text = value;
                    // An empty string just blanks the box and leaves Value untouched.
                    if (value != "")
                    {
                        FormatTextBox();
                    }
                }
                catch
                {
                    SetDate = false;
                }
            }
        }

        [Category("Appearance"),
        Browsable(true),
        Description("Uses Updown control to select dates instead of Dropdown control")]
        public new bool ShowUpDown
        {
            get
            {
                return base.ShowUpDown;
            }
            set
            {
                // Ignored while ReadOnly; the layout is refreshed because the spin buttons take
                // the place of the drop-down button.
                if (!this.ReadOnly)
                {
                    base.ShowUpDown = value;
                    DateTimePicker_Resize(this, null);
                }
            }
        }

        /// <summary>
        /// Re-declared only to carry designer attributes; the BackColorChanged handler copies the
        /// colour to the inner box.
        /// </summary>
        [Category("Appearance"),
        Browsable(true),
        Description("The Backround Colour user to display Text and Graphics in this Control")]
        public new Color BackColor
        {
            get
            {
                return base.BackColor;
            }
            set
            {
                base.BackColor = value;
            }
        }

        [Category("Appearance"),
        Browsable(true),
        Description("The ForeGround Colour user to display Text and Graphics in this Control")]
        public new Color ForeColor
        {
            get
            {
                return base.ForeColor;
            }
            set
            {
                base.ForeColor = value;
            }
        }

        [Category("Behavior"),
        Description("Used to set whether the control can be edited"),
        Browsable(true)]
        public new bool ReadOnly
        {
            get
            {
                return txtDateTime.ReadOnly;
            }
            set
            {
                // The button options are switched off before the box becomes read-only, because
                // their setters check ReadOnly and would ignore the change afterwards.
                if (value == true)
                {
                    this.ShowCheckBox = false;
                    this.ShowUpDown = false;
                    this.ShowButtons = false;
                    txtDateTime.ReadOnly = value;
                }
                else
                {
                    // ReadOnly is cleared first so that the ShowButtons setter takes effect; the
                    // check box and spin buttons stay off until they are set again.
                    txtDateTime.ReadOnly = value;
                    this.ShowButtons = true;
                }
            }
        }

        [Category("Behavior"),
        Browsable(true),
        Description("Set Get another Date Picker Control that this control receives data from.")]
        public string LinkedTo
        {
            get
            {
                return mvarLinkedTo;
            }
            set
            {
                // The name list is rebuilt on each assignment; FormatText looks the names up among
                // the parent's controls only later.
                mvarLinkedTo = value;
                if (LinkedArray != null)
                {
                    LinkedArray.Clear();
                }
                // Null or empty leaves LinkedArray empty, so no picker receives this control's
                // text.
                if (mvarLinkedTo != "" && mvarLinkedTo != null)
                {
                    string[] sp;
                    sp = mvarLinkedTo.Split(",".ToCharArray());
                    for (int i = 0; i < sp.Length; i++)
                    {
                        LinkedArray.Add(sp[i].Trim());
                    }
                }
            }
        }

        [Category("Behavior"),
        Description("Set Get the default date to show in the Date Time Picker"),
        Browsable(true)]
        public System.DateTime RunDate
        {
            get
            {
                return dRunDate;
            }
            set
            {
                // Dates before MinDate are raised to MinDate, so RunDate never falls below the
                // picker's lower bound.
                if (value < base.MinDate)
                {
                    value = base.MinDate;
                }
                dRunDate = value;
            }
        }
        #endregion

        private void DateTimePicker_Resize(System.Object sender, System.EventArgs e)
        {
            // The box starts two pixels in from the left, after any check box area, at the
            // OS-dependent top offset.
            txtDateTime.Location = new System.Drawing.Point(2 + this.CheckWidth, this.iTxtLblYOffset);
            // Example: a control 200 wide with buttons and no check box gives a box of 200 - 18 -
            // 0 - 17 = 165 pixels; a control 80 wide gives 80 - 18 - 0 - 10 = 52.
            if (this.Width <= CTL_MAX_SML)
            {
                txtDateTime.Size = new System.Drawing.Size(this.Width - this.ButtonWidth - this.CheckWidth - TXT_LBL_ADJ_SML, this.Height);
            }
            else
            {
                txtDateTime.Size = new System.Drawing.Size(this.Width - this.ButtonWidth - this.CheckWidth - TXT_LBL_ADJ_LGE, this.Height);
            }
        }

        private void DateTimePicker_FontChanged(System.Object sender, System.EventArgs e)
        {
            // Keeps the box's font in step with the control's font.
            txtDateTime.Font = this.Font;
        }

        private void DateTimePicker_BackColorChanged(System.Object sender, System.EventArgs e)
        {
            // Picker-to-box half of the colour sync. The box handler then finds the colours equal
            // and stops, so the pair does not loop.
            txtDateTime.BackColor = BackColor;
        }

        private void txtDateTime_BackColorChanged(System.Object sender, System.EventArgs e)
        {
            // Box-to-picker half of the sync; the inequality test ends a round trip started by
            // either side.
            if (txtDateTime.BackColor != BackColor)
            {
                BackColor = txtDateTime.BackColor;
            }
        }

        private void DateTimePicker_ForeColorChanged(System.Object sender, System.EventArgs e)
        {
            // Same two-way sync for the foreground colour.
            txtDateTime.ForeColor = ForeColor;
        }

        private void txtDateTime_ForeColorChanged(System.Object sender, System.EventArgs e)
        {
            if (txtDateTime.ForeColor != ForeColor)
            {
                ForeColor = txtDateTime.ForeColor;
            }
        }

        protected override void OnLeave(EventArgs e)
        {
            try
            {
                // Reformats whatever the box holds when focus leaves the whole control. Any
                // exception from that, such as a failed parse, is swallowed here and only clears
                // SetDate.
                FormatTextBox();
            }
            catch
            {
                SetDate = false;
            }
            base.OnLeave(e);
        }

        private void FormatOrValueChanged(System.Object sender, System.EventArgs e)
        {
            // A blank box stays blank when the value or the format changes.
            if (this.Text != "")
            {
                try
                {
                    FormatTextBox();
                }
                catch
                {
                    SetDate = false;
                }
            }
        }

        private void txtDateTime_Enter(System.Object sender, System.EventArgs e)
        {
            IsFocused = true;
            // Refreshes the tooltip in case the format changed since it was last built.
            Tooltip.SetToolTip(txtDateTime, mvarCustomFormatMessage);
            if (txtDateTime.Text.Length > 0)
            {
                // Selecting all the text lets the first keystroke replace the previous date.
                txtDateTime.SelectionStart = 0;
                txtDateTime.SelectionLength = txtDateTime.Text.Length;
            }
            // Clearing both flags lets FormatText validate once when the box is left.
            DateDone = false;
            // If MinDate has been moved above RunDate, RunDate is raised to it and the picker
            // moves to that minimum too.
            if (dRunDate < base.MinDate)
            {
                dRunDate = base.MinDate;
                base.Value = base.MinDate;
            }
            SetDate = false;
        }

        /// <summary>
        /// Returns the text as a short date string when it parses and lies within MinDate to
        /// MaxDate, and an empty string otherwise; FormatText treats an empty result as invalid.
        /// </summary>
        private string FormatTextDate(string sDate)
        {
            string sRtn = "";
            try
            {
                System.DateTime d;
                d = new System.DateTime();
                // Parses under the current culture; a successful parse is normalised through
                // ToShortDateString before the range check.
                d = System.DateTime.Parse(sDate);
                sRtn = d.ToShortDateString();
                try
                {
                    // The non-short-circuit | evaluates both comparisons; a date outside either
                    // bound empties the result.
                    if (System.DateTime.Parse(sRtn) < base.MinDate | System.DateTime.Parse(sRtn) > base.MaxDate)
                    {
                        sRtn = "";
                    }
                }
                catch
                {
                    sRtn = "";
                }
            }
            catch
            {
                // Digit runs that do not parse are split into two-character groups, so "010203"
                // becomes "01/02/03".
                if (sDate.Length == 6)
                {
                    sRtn = sDate.ToCharArray()[0].ToString() + sDate.ToCharArray()[1].ToString();
                    sRtn = sRtn + "/" + sDate.ToCharArray()[2].ToString() + sDate.ToCharArray()[3].ToString();
                    sRtn = sRtn + "/" + sDate.ToCharArray()[4].ToString() + sDate.ToCharArray()[5].ToString();
                    try
                    {
                        // The rebuilt string must still parse under the current culture and lie
                        // within the range; otherwise the result is empty.
                        if (System.DateTime.Parse(sRtn) < base.MinDate | System.DateTime.Parse(sRtn) > base.MaxDate)
                        {
                            sRtn = "";
                        }
                    }
                    catch
                    {
                        sRtn = "";
                    }
                }
                else if (sDate.Length == 8)
                {
                    // Eight characters keep the last four as the year, so "01022030" becomes
                    // "01/02/2030".
                    sRtn = sDate.ToCharArray()[0].ToString() + sDate.ToCharArray()[1].ToString();
                    sRtn = sRtn + "/" + sDate.ToCharArray()[2].ToString() + sDate.ToCharArray()[3].ToString();
                    sRtn = sRtn + "/" + sDate.ToCharArray()[4].ToString() + sDate.ToCharArray()[5].ToString() + sDate.ToCharArray()[6].ToString() + sDate.ToCharArray()[7].ToString();
                    try
                    {
                        if (System.DateTime.Parse(sRtn) < base.MinDate | System.DateTime.Parse(sRtn) > base.MaxDate)
                        {
                            sRtn = "";
                        }
                    }
                    catch
                    {
                        sRtn = "";
                    }
                }
                else
                {
                    // Text of any other length that does not parse is rejected.
                    sRtn = "";
                }
            }
            return sRtn;
        }

        /// <summary>
        /// Validates the box once per edit. A valid entry sets Value, reformats the box and copies
        /// the text to linked pickers; invalid text is cleared and an error shown; an empty box
        /// resets Value to the current time. It acts only when DateDone and SetDate are both false,
        /// which the enter, leave and key handlers arrange.
        /// </summary>
        private void FormatText()
        {
            if (!DateDone)
            {
                DateDone = true;
                if (!SetDate)
                {
                    // Setting SetDate here both blocks re-entry and marks success; the failure
                    // paths below clear it.
                    SetDate = true;
                    // Clears any earlier error before the new text is checked.
                    ErrorMessage.SetError(this, "");
                    if (FormatTextDate(txtDateTime.Text) != "")
                    {
                        // The box is replaced with the normalised short date, so the Parse on the
                        // next line reads the same date back.
                        txtDateTime.Text = FormatTextDate(txtDateTime.Text);
                        // This assignment is outside the try, so an exception from it reaches the
                        // caller.
                        base.Value = System.DateTime.Parse(txtDateTime.Text);
                        try
                        {
                            // Reformats the box into the FormatEx layout, which can set Value
                            // again from the text.
                            FormatTextBox();
                            // Linked pickers are looked up afresh on every valid entry, so renamed
                            // or newly added siblings are found without resetting LinkedTo.
                            LinkToArray.Clear();
                            if (mvarLinkedTo != "" && mvarLinkedTo != null)
                            {
                                for (int i = 0; i < LinkedArray.Count; i++)
                                {
                                    // Only direct children of the parent are searched, and only
                                    // controls of this class qualify; for each listed name, the
                                    // first control whose Name matches is taken.
                                    for (int j = 0; j < Parent.Controls.Count; j++)
                                    {
                                        if (Parent.Controls[j].Name == LinkedArray[i].ToString() && Parent.Controls[j] is DateTimePicker)
                                        {
                                            LinkTo = (DateTimePicker)Parent.Controls[j];
                                            LinkToArray.Add(LinkTo);
                                            break;
                                        }
                                    }
                                }
                            }
                        }
                        catch
                        {
                            // An exception from reformatting or from the lookup marks the entry
                            // invalid; the failure check below handles it.
                            SetDate = false;
                        }
                        // Each resolved picker receives this control's formatted text through its
                        // Text setter, which reformats it in that picker's own FormatEx. This runs
                        // before the failure check, so pickers resolved before an exception still
                        // receive the text.
                        for (int i = 0; i < LinkToArray.Count; i++)
                        {
                            if (LinkToArray[i] != null)
                            {
                                LinkTo = (DateTimePicker)LinkToArray[i]; //setleave of another time picker link immediately
                                LinkTo.Text = this.Text;
                            }
                        }
                        // Failure path: the error quotes the expected format, the box is emptied
                        // and focus returns to the box.
                        if (SetDate == false)
                        {
                            ErrorMessage.SetError(this, "Invalid Date - valid format is " + mvarCustomFormatMessage);
                            txtDateTime.Text = "";
                            Focus();
                            txtDateTime.Focus();
                            Focus();
                            // Both flags are set after the focus calls, so whatever those calls
                            // trigger, FormatText does nothing more until the enter, key or leave
                            // handlers clear them.
                            DateDone = true;
                            SetDate = true;
                            return;
                        }
                    }
                    else if (txtDateTime.Text.Trim() != "")
                    {
                        // Reached for non-blank text that FormatTextDate rejects. SetDate was set
                        // to true above, so the text is cleared and a short error is shown.
                        if (SetDate == true)
                        {
                            txtDateTime.Text = "";
                            ErrorMessage.SetError(this, "Invalid date.");
                        }
                    }
                    else if (SetDate == true)
                    {
                        // Blank box: Value moves to the current time and any error is cleared,
                        // while the box itself stays empty.
                        DateDone = true;
                        if (base.Value != System.DateTime.Now)
                        {
                            base.Value = System.DateTime.Now;
                        }
                        ErrorMessage.SetError(this, "");
                    }
                }
            }
        }

        private void txtDateTime_Leave(System.Object sender, System.EventArgs e)
        {
            // Clearing SetDate on leaving the box lets FormatText validate what was typed.
            IsFocused = false;
            SetDate = false;
            FormatText();
        }

        private void DateTimePicker_Enter(System.Object sender, System.EventArgs e)
        {
            // The control's Enter hands focus straight to the box and remembers the text present
            // at entry.
            onEnterDate = this.Text;
            SetDate = false;
            txtDateTime.Focus();
        }

        private void DateTimePicker_DropDown(System.Object sender, System.EventArgs e)
        {
            // These flags let OnValueChanged and CloseUp copy calendar picks into the box.
            SetDate = false;
            bDroppedDown = true;
        }

        private void DateTimePicker_CloseUp(System.Object sender, System.EventArgs e)
        {
            // Also runs in spin mode, where no drop-down occurs.
            if (bDroppedDown || this.ShowUpDown == true)
            {
                if (SetDate == false)
                {
                    // The value is written in its general form under the current culture;
                    // FormatTextBox then reparses it and rewrites it in the FormatEx layout.
                    txtDateTime.Text = base.Value.ToString();
                    FormatTextBox();
                    bDroppedDown = false;
                    txtDateTime.Focus();
                    Focus();
                }
                // A control that was blank on entry and still holds MinDate is blanked again, so
                // opening and closing the calendar does not leave the minimum date showing.
                if (onEnterDate == "" && base.Value == base.MinDate)
                {
                    this.Text = "";
                }
            }
        }

        /// <summary>
        /// Decides whether ValueChanged handlers, including FormatOrValueChanged, see a change. In
        /// drop-down or spin mode, changes are copied into the box and raised while SetDate is
        /// false. Otherwise they are raised only while SetDate is true and the box is non-empty.
        /// Any other change, such as FormatText's reset of a blank box, is not raised.
        /// </summary>
        protected override void OnValueChanged(System.EventArgs eventargs)
        {
            if (bDroppedDown || this.ShowUpDown == true)
            {
                if (SetDate == false)
                {
                    // Reformatting sets Value again; any further OnValueChanged call that causes
                    // takes this same branch.
                    txtDateTime.Text = base.Value.ToString();
                    FormatTextBox();
                    base.OnValueChanged(eventargs);
                }
            }
            else if (txtDateTime.Text != "")
            {
                if (SetDate == true)
                {
                    base.OnValueChanged(eventargs);
                }
            }
        }

        #region Format Methods
        /// <summary>
        /// Builds the tooltip text for the active FormatEx, mostly by formatting the current time
        /// with the layout that FormatEx names, and sets CustomFormat for the native text beneath
        /// the box. The example is taken when FormatEx is assigned, so it does not change as the
        /// clock moves.
        /// </summary>
        private void InitialiseCustomMessage()
        {
            string stod;
            switch (mvarFormatEx)
            {
                case dtpCustomExtensions.dtpCustom:
                    // The message is whatever CustomFormat holds when FormatEx is assigned; a
                    // later CustomFormat change does not show until FormatEx is set again.
                    mvarCustomFormatMessage = this.CustomFormat;
                    break;
                case dtpCustomExtensions.dtpLong:
                    // The Long, Short and Time cases show the culture's pattern string rather than
                    // a formatted example.
                    mvarCustomFormatMessage = "Long Date (" + System.Globalization.DateTimeFormatInfo.CurrentInfo.LongDatePattern + ")";
                    // Every case except Custom and the morning/afternoon case leaves the native
                    // format as year-month-day.
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpShort:
                    mvarCustomFormatMessage = "Short Date (" + System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpTime:
                    mvarCustomFormatMessage = "Long Time AM/PM (" + System.Globalization.DateTimeFormatInfo.CurrentInfo.LongTimePattern + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpDayFullName:
                    this.mvarCustomFormatMessage = "Day of the Week Full Name (" + System.DateTime.Now.ToString("dddd", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpDayShortName:
                    this.mvarCustomFormatMessage = "Day of the Week Short Name (" + System.DateTime.Now.ToString("ddd", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpLongDateLongTime24Hour:
                    this.mvarCustomFormatMessage = "Long Date Long Time 24 Hour (" + System.DateTime.Now.ToString("D", System.Windows.Forms.Application.CurrentCulture) + " " + System.DateTime.Now.ToString("HH:mm:ss", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpLongDateLongTimeAMPM:
                    this.mvarCustomFormatMessage = "Long Date Long Time AM/PM (" + System.DateTime.Now.ToString("D", System.Windows.Forms.Application.CurrentCulture) + " " + System.DateTime.Now.ToString("hh:mm:ss tt", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpLongDateShortTime24Hour:
                    this.mvarCustomFormatMessage = "Long Date Short Time 24 Hour (" + System.DateTime.Now.ToString("D", System.Windows.Forms.Application.CurrentCulture) + " " + System.DateTime.Now.ToString("HH:mm", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpLongDateShortTimeAMPM:
                    this.mvarCustomFormatMessage = "Long Date Short Time AM/PM (" + System.DateTime.Now.ToString("D", System.Windows.Forms.Application.CurrentCulture) + " " + System.DateTime.Now.ToString("hh:mm tt", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpLongTime24Hour:
                    this.mvarCustomFormatMessage = "Long Time 24 Hour (" + System.DateTime.Now.ToString("HH:mm:ss", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpMonthFullName:
                    this.mvarCustomFormatMessage = "Month Full Name (" + System.DateTime.Now.ToString("MMMM", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpMonthNameAndDay:
                    this.mvarCustomFormatMessage = "Month Name and Day (" + System.DateTime.Now.ToString("M", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpMonthShortName:
                    this.mvarCustomFormatMessage = "Month Short Name (" + System.DateTime.Now.ToString("MMM", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "MM-dd-yyyy HH:mm:ss";
                    // The second assignment wins, leaving year-month-day like the other cases.
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpShortDateLongTime24Hour:
                    this.mvarCustomFormatMessage = "Short Date Long Time 24 Hour (" + System.DateTime.Now.ToString("d", System.Windows.Forms.Application.CurrentCulture) + " " + System.DateTime.Now.ToString("HH:mm:ss", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpShortDateLongTimeAMPM:
                    // "G" already combines the short date with the long time, so one call is
                    // enough.
                    this.mvarCustomFormatMessage = "Short Date Long Time AM/PM (" + System.DateTime.Now.ToString("G", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpShortDateShortTime24Hour:
                    this.mvarCustomFormatMessage = " Short Date Short Time 24 Hour (" + System.DateTime.Now.ToString("d", System.Windows.Forms.Application.CurrentCulture) + " " + System.DateTime.Now.ToString("HH:mm", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpShortDateShortTimeAMPM:
                    this.mvarCustomFormatMessage = " Short Date Short Time AM/PM (" + System.DateTime.Now.ToString("d", System.Windows.Forms.Application.CurrentCulture) + " " + System.DateTime.Now.ToString("hh:mm tt", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpShortTime24Hour:
                    this.mvarCustomFormatMessage = "Short Time 24 Hour (" + System.DateTime.Now.ToString("HH:mm", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpShortTimeAMPM:
                    this.mvarCustomFormatMessage = "Short Time AM/PM (" + System.DateTime.Now.ToString("hh:mm tt", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpSortableDateAndTimeLocalTime:
                    this.mvarCustomFormatMessage = "Sortable Date and Local Time (" + System.DateTime.Now.ToString("s", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpUTFLocalDateAndLongTime24Hour:
                    this.mvarCustomFormatMessage = "UTF Local Date and Long Time 24 Hour (" + System.DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpUTFLocalDateAndLongTimeAMPM:
                    this.mvarCustomFormatMessage = "UTF Local Date and Long Time AM/PM (" + System.DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss tt", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpUTFLocalDateAndShortTime24Hour:
                    this.mvarCustomFormatMessage = "UTF Local Date and Short Time 24 Hour (" + System.DateTime.Now.ToString("yyyy-MM-dd HH:mm", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpUTFLocalDateAndShortTimeAMPM:
                    this.mvarCustomFormatMessage = "UTF Local Date and Short Time AM/PM (" + System.DateTime.Now.ToString("yyyy-MM-dd HH:mm tt", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpYear4Digit:
                    this.mvarCustomFormatMessage = "4 Digit Year (" + System.DateTime.Now.ToString("yyyy", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpYearAndMonthName:
                    this.mvarCustomFormatMessage = "Year and Month Name (" + System.DateTime.Now.ToString("Y", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpShortDateAMPM:
                    this.mvarCustomFormatMessage = "Short Date AM/PM (" + System.DateTime.Now.ToString("d", System.Windows.Forms.Application.CurrentCulture) + " " + System.DateTime.Now.ToString("tt", System.Windows.Forms.Application.CurrentCulture) + ")";
                    this.CustomFormat = "yyyy-MM-dd";
                    break;
                case dtpCustomExtensions.dtpShortDateMorningAfternoon:
                    // Before noon the example shows "AM"; from 12:00 on it shows "Afternoon", so
                    // at 15:30 the message ends with "Afternoon)".
                    stod = "AM";
                    if (System.DateTime.Now.Hour >= 12) {
                        stod = "Afternoon";
                    }
                    this.mvarCustomFormatMessage = "Short Date Morning/Afternoon (" + System.DateTime.Now.ToString("d", System.Windows.Forms.Application.CurrentCulture) + " " + stod + ")";
                    // This case alone sets a native format with the month first and a 24-hour
                    // time.
                    this.CustomFormat = "MM-dd-yyyy HH:mm:ss";
                    break;
            }
            // Applied at once, so the tooltip is current even before the box is next entered.
            Tooltip.SetToolTip(txtDateTime, mvarCustomFormatMessage);
        }

        /// <summary>
        /// Parses the box text into base Value and rewrites the box from Value in the FormatEx
        /// layout under Application.CurrentCulture. Several cases first try other readings of short
        /// entries, such as day or month names or a bare year. Exceptions propagate: the Text
        /// setter, OnLeave, FormatOrValueChanged and FormatText catch them and clear SetDate, while
        /// CloseUp and OnValueChanged do not.
        /// </summary>
        private void FormatTextBox()
        {
            int i;
            System.DateTime daycheck;
            int i2;
            System.DateTime daycheckshort;
            int i3;
            string[] mth;
            int i4;
            string[] mth2;
            string amPm;
            switch (mvarFormatEx)
            {
                case dtpCustomExtensions.dtpCustom:
                    // Example: with CustomFormat "dd.MM.yyyy", text that parses as 5 March 2030 is
                    // rewritten as "05.03.2030".
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString(this.CustomFormat, System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpDayFullName:
                    try
                    {
                        base.Value = System.DateTime.Parse(txtDateTime.Text);
                    }
                    catch
                    {
                        // On a failed parse, January 1 to 7 of the current year cover each weekday
                        // once. The entry is compared, ignoring case, with the English DayOfWeek
                        // name in full or its first three letters, so "tue" or "Tuesday" selects
                        // the Tuesday in that week. With no match, Value stays as it was.
                        for (i = 1; i < 8; i++) {
                            daycheck = System.DateTime.Parse(System.DateTime.Now.Year.ToString() + "-01-" + i.ToString());
                            if (daycheck.DayOfWeek.ToString().ToLower() == (txtDateTime.Text).ToLower()
                                || daycheck.DayOfWeek.ToString().Substring(0, 3).ToLower() == (txtDateTime.Text).ToLower()) {
                                base.Value = System.DateTime.Parse(System.DateTime.Now.Year.ToString() + "-01-" + i.ToString());
                                break;
                            }
                        }

                    }
                    // The display uses the culture's full day name, which can differ from the
                    // English names accepted above.
                    txtDateTime.Text = this.Value.ToString("dddd", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpDayShortName:
                    try
                    {
                        base.Value = System.DateTime.Parse(txtDateTime.Text);
                    }
                    catch
                    {
                        // Same weekday search as the full-name case, but the result is shown with
                        // the abbreviated day name.
                        for (i2 = 1; i2 < 8; i2++)
                        {
                            daycheckshort = System.DateTime.Parse(System.DateTime.Now.Year.ToString() + "-01-" + i2.ToString());
                            if (daycheckshort.DayOfWeek.ToString().ToLower() == (txtDateTime.Text).ToLower()
                                || daycheckshort.DayOfWeek.ToString().Substring(0, 3).ToLower() == (txtDateTime.Text).ToLower())
                            {
                                base.Value = System.DateTime.Parse(System.DateTime.Now.Year.ToString() + "-01-" + i2.ToString());
                                break;
                            }
                        }
                    }
                    txtDateTime.Text = this.Value.ToString("ddd", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpLongDateLongTime24Hour:
                    // Each plain case takes the same two steps: parse under the current culture
                    // into Value, then format Value back into the box. A time-only layout drops
                    // the date from the box, though Value keeps it.
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("D", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("HH:mm:ss", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpLongDateLongTimeAMPM:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("D", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("hh:mm:ss tt", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpLongDateShortTime24Hour:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("D", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("HH:mm", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpLongDateShortTimeAMPM:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("D", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("hh:mm tt", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpLongTime24Hour:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("HH:mm:ss", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpMonthFullName:
                    try
                    {
                        base.Value = System.DateTime.Parse(txtDateTime.Text);
                    }
                    catch
                    {
                        // Fallback for entries that do not parse: the text, or its first three
                        // characters, is compared with English month abbreviations, ignoring case.
                        // Text shorter than three characters that matches none makes Substring
                        // throw, and that exception reaches the caller.
                        mth = new string[] { "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec" };
                        for (i3 = 0; i3 < 12; i3++) {
                            if (mth[i3].ToLower() == (txtDateTime.Text).ToLower()
                                || mth[i3].ToLower() == (txtDateTime.Text).Substring(0, 3).ToLower()) {
                                // i3 is zero-based, so i3 + 1 is the month number; index 2 builds
                                // day 01 of month 3 in the current year.
                                base.Value = System.DateTime.Parse(System.DateTime.Now.Year.ToString() + "-" + (i3 + 1) + "-01");
                                break;
                            }
                        }
                    }
                    // Displays the culture's full month name.
                    txtDateTime.Text = this.Value.ToString("MMMM", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpMonthShortName:
                    try
                    {
                        base.Value = System.DateTime.Parse(txtDateTime.Text);
                    }
                    catch
                    {
                        // Same month search as the full-name case; the box then shows the
                        // abbreviated month.
                        mth2 = new string[] { "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec" };
                        for (i4 = 0; i4 < 12; i4++) {
                            if (mth2[i4].ToLower() == (txtDateTime.Text).ToLower()
                                || mth2[i4].ToLower() == (txtDateTime.Text).Substring(0, 3).ToLower()) {
                                base.Value = System.DateTime.Parse(System.DateTime.Now.Year.ToString() + "-" + (i4 + 1) + "-01");
                                break;
                            }
                        }
                    }
                    txtDateTime.Text = this.Value.ToString("MMM", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpMonthNameAndDay:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    // "M" shows only month and day, though Value keeps the year.
                    txtDateTime.Text = this.Value.ToString("M", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpShortDateLongTime24Hour:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("d", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("HH:mm:ss", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpShortDateLongTimeAMPM:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("d", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("hh:mm:ss tt", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpShortDateShortTime24Hour:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("d", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("HH:mm", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpShortDateShortTimeAMPM:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("d", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("hh:mm tt", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpShortTime24Hour:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("HH:mm", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpShortTimeAMPM:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("hh:mm tt", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpSortableDateAndTimeLocalTime:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    // "s" gives the sortable pattern, for example 2030-03-05T14:07:09.
                    txtDateTime.Text = this.Value.ToString("s", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpUTFLocalDateAndLongTime24Hour:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    // These four cases put year-month-day first regardless of culture, followed by
                    // the chosen time layout.
                    txtDateTime.Text = this.Value.ToString("yyyy-MM-dd", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("HH:mm:ss", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpUTFLocalDateAndLongTimeAMPM:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("yyyy-MM-dd", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("hh:mm:ss tt", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpUTFLocalDateAndShortTime24Hour:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("yyyy-MM-dd", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("HH:mm", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpUTFLocalDateAndShortTimeAMPM:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    txtDateTime.Text = this.Value.ToString("yyyy-MM-dd", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("hh:mm tt", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpYear4Digit:
                    try
                    {
                        base.Value = System.DateTime.Parse(txtDateTime.Text);
                    }
                    catch
                    {
                        // A bare year that does not parse on its own is read as January 1 of that
                        // year: "2031" becomes "01 01 2031".
                        base.Value = System.DateTime.Parse("01 01 " + txtDateTime.Text);
                    }
                    txtDateTime.Text = this.Value.ToString("yyyy", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpYearAndMonthName:
                    try
                    {
                        base.Value = System.DateTime.Parse(txtDateTime.Text);
                    }
                    catch
                    {
                        try
                        {
                            txtDateTime.Text = System.DateTime.Now.Year.ToString() + " " + int.Parse(txtDateTime.Text, System.Windows.Forms.Application.CurrentCulture);
                        }
                        catch
                        {
                            // Text that is not a whole number gets " 01" appended before parsing,
                            // so "Mar 2030" becomes "Mar 2030 01".
                            base.Value = System.DateTime.Parse(txtDateTime.Text + " 01"); //incase someone enters the month name or 2 digits called 01
                        }
                    }
                    // "Y" shows the culture's year-and-month pattern.
                    txtDateTime.Text = this.Value.ToString("Y", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpShortDateAMPM:
                    // Text ending in "pm", in any case, is given a 13:00 time so the parsed value
                    // falls in the afternoon. Text shorter than two characters makes Substring
                    // throw.
                    if (txtDateTime.Text.Substring(txtDateTime.Text.Length - 2, 2).ToLower() == "pm") {
                        txtDateTime.Text = txtDateTime.Text.Substring(0, txtDateTime.Text.Length - 2); //chop pm
                        txtDateTime.Text = txtDateTime.Text + " 13:00"; //add pm hour
                    }
                    else
                    {
                        // Otherwise any trailing "am" is removed and 01:00 appended, so
                        // "05/06/2030 am" parses as that date at 01:00, and a date with no suffix
                        // is treated as morning.
                        if (txtDateTime.Text.Substring(txtDateTime.Text.Length - 2, 2).ToLower() == "am") {
                            txtDateTime.Text = txtDateTime.Text.Substring(0, txtDateTime.Text.Length - 2); //chop am
                        }
                        txtDateTime.Text = txtDateTime.Text + " 01:00"; //add am hour
                    }
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    // The box shows the short date and the culture's AM/PM designator for the hour
                    // set above.
                    txtDateTime.Text = this.Value.ToString("d", System.Windows.Forms.Application.CurrentCulture) + " " + this.Value.ToString("tt", System.Windows.Forms.Application.CurrentCulture);
                    break;
                case dtpCustomExtensions.dtpShortDateMorningAfternoon:
                    // Defaults to Morning; the hour parsed below decides the label.
                    amPm = "Morning";
                    if (txtDateTime.Text.Substring(txtDateTime.Text.Length - 2, 2).ToLower() == "pm") {
                        txtDateTime.Text = txtDateTime.Text.Substring(0, txtDateTime.Text.Length - 2); //chop pm
                        txtDateTime.Text = txtDateTime.Text + " 13:00"; //add pm hour
                    }
                    else
                    {
                        if (txtDateTime.Text.Substring(txtDateTime.Text.Length - 2, 2).ToLower() == "am") {
                            txtDateTime.Text = txtDateTime.Text.Substring(0, txtDateTime.Text.Length - 2); //chop am
                        }
                        txtDateTime.Text = txtDateTime.Text + " 01:00"; //add am hour
                    }
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    // An hour of 12 or later gives Afternoon; the 13:00 added for a pm suffix is
                    // one such hour.
                    if (this.Value.Hour >= 12) {
                        amPm = "Afternoon";
                    }
                    txtDateTime.Text = this.Value.ToString("d", System.Windows.Forms.Application.CurrentCulture) + " " + amPm;
                    break;
                case dtpCustomExtensions.dtpLong:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    // Long date in the current culture; Value keeps the time part but the box does
                    // not show it.
                    txtDateTime.Text = this.Value.ToLongDateString();
                    break;
                case dtpCustomExtensions.dtpShort:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    // The box is rewritten in the current culture's short date pattern, so it
                    // parses back to the same date under that culture.
                    txtDateTime.Text = this.Value.ToShortDateString();
                    break;
                case dtpCustomExtensions.dtpTime:
                    base.Value = System.DateTime.Parse(txtDateTime.Text);
                    // Long time only; the date part stays in Value.
                    txtDateTime.Text = this.Value.ToLongTimeString();
                    break;
            }
        }
        #endregion

        /// <summary>
        /// Filters each character typed into the box. Escape moves focus to the picker, Enter moves
        /// to the next control, and letters are refused with an error. Everything else goes to the
        /// picker's own KeyPress as a copy and is left in the box. Every key clears DateDone, so
        /// the next leave validates again.
        /// </summary>
        private void txtDateTime_OnKeyPress(System.Object sender, System.Windows.Forms.KeyPressEventArgs e)
        {
            DateDone = false;
            // 27 is Escape: focus goes to the picker itself and the key is not forwarded.
            if (e.KeyChar == 27) {
                Focus();
                return;
            }
            // Backspace, Ctrl+C, Ctrl+V and Ctrl+X are passed on unchanged. The picker's KeyPress is
            // raised on a copy: Mono's picker edits its own date there and marks the key handled,
            // which would keep it out of the box.
            if (e.KeyChar == 8 | e.KeyChar == 3 | e.KeyChar == 22 | e.KeyChar == 24 | e.KeyChar == 27) {
                base.OnKeyPress(new System.Windows.Forms.KeyPressEventArgs(e.KeyChar));
                return;
            }
            // 13 is Enter. Focus moves forward in tab order, including controls that are not tab
            // stops, and wraps at the end. The key is swallowed so no character reaches the box,
            // and both flags are cleared so that leaving the box validates the entry.
            if (e.KeyChar == 13) {
                this.FindForm().SelectNextControl(this, true, false, false, true);
                e.Handled = true;
                DateDone = false;
                SetDate = false;
                return;
            }
            StringValidation sv = new StringValidation(this);
            // Only ASCII letters A to Z in either case are blocked; digits, separators and other
            // characters, including accented letters, reach the box.
            if ((e.KeyChar >= 'A') & (e.KeyChar <= 'Z') | (e.KeyChar >= 'a') & (e.KeyChar <= 'z')) {
                e.Handled = true;
                ErrorMessage.SetError(this, "Invalid character.");
            } else
            {
                base.OnKeyPress(new System.Windows.Forms.KeyPressEventArgs(e.KeyChar));
                // A valid keystroke clears any error left by an earlier refused character.
                ErrorMessage.SetError(this, "");
            }
        }

        #region Custom date/time API
        //API for refreshing format
        public void UpdateText()
        {
            // Lets callers force validation of the text being typed. It runs only while the box
            // has focus, and FormatText still needs DateDone and SetDate both false, as they are
            // after entering the box and typing.
            if (IsFocused == true)
            {
                try
                {
                    FormatText();
                }
                catch
                {
                    // Exceptions from FormatText, such as one from its Value assignment outside
                    // its own try, end here and only clear SetDate.
                    SetDate = false;
                }
            }
        }
       
        /// <summary>
        /// Display layouts selectable through FormatEx; FormatTextBox and InitialiseCustomMessage
        /// switch on them. Members without an explicit value number from 0 (dtpLong) to 28
        /// (dtpCustom), so the type's default is dtpLong, though the constructor picks dtpShort.
        /// </summary>
        public enum dtpCustomExtensions : int
        {
            dtpLong,
            dtpShort,
            dtpTime,
            dtpShortDateShortTimeAMPM,
            dtpShortDateLongTimeAMPM,
            dtpShortDateShortTime24Hour,
            dtpShortDateLongTime24Hour,
            dtpLongDateShortTimeAMPM,
            dtpLongDateLongTimeAMPM,
            dtpLongDateShortTime24Hour,
            dtpLongDateLongTime24Hour,
            dtpSortableDateAndTimeLocalTime,
            dtpUTFLocalDateAndShortTimeAMPM,
            dtpUTFLocalDateAndLongTimeAMPM,
            dtpUTFLocalDateAndShortTime24Hour,
            dtpUTFLocalDateAndLongTime24Hour,
            dtpShortTimeAMPM,
            dtpShortTime24Hour,
            dtpLongTime24Hour,
            dtpYearAndMonthName,
            dtpMonthNameAndDay,
            dtpYear4Digit,
            dtpMonthFullName,
            dtpMonthShortName,
            dtpDayFullName,
            dtpDayShortName,
            dtpShortDateAMPM,
            dtpShortDateMorningAfternoon,
            dtpCustom,
            /// <summary>
            /// These aliases share numbers with earlier members, so dtpISO8601, CustomFormat and
            /// CustomVariance behave exactly as dtpCustom, and RunDate and dtpCustomExtensions
            /// behave as dtpShort. A switch can hold only one case per number.
            /// </summary>
            dtpISO8601 = dtpCustom,
            CustomFormat = dtpCustom,
            CustomVariance = dtpCustom,
            RunDate = dtpShort,
            dtpCustomExtensions = dtpShort
        }
        #endregion
    }
}
