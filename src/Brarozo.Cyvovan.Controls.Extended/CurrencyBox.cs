using System;
using System.ComponentModel;
using System.Windows.Forms;



namespace Brarozo.Cyvovan.Controls.Extended
{
    /// <summary>
    /// Derives from <b>System.Windows.Form.TextBox</b>
    /// <p style="font-family:Arial; font-size:8pt">CurrencyBox is a version of TextBox where entry is limited to 
    /// a  16 digit number. Once the control is left is will appear with a formatted amount.<br>
    /// If AllowNegtive is set to TRUE then the user may enter a - at the start of the digit.</br>
    /// The Currency box converts to a decimal value automatically taking into consideration the .xx for cents.
    /// If the user types in a value then that is out of format once of focus then the value is
    /// set to the localised currency value with 0.00.
    /// </p>
    /// <p>
    /// The DecimalValue property retuns the decimal value of the text in the box.
    /// </p>
    /// </summary>
    public class CurrencyBox:TextBox
    {
        private string ERROR_MESSAGE;
        private System.Windows.Forms.ErrorProvider ErrorMessage;

        private bool m_allowNegative = false;

        #region constuctors
        /// <summary>
        /// Public constructor for the currency box control
        /// </summary>
        public CurrencyBox()
        {
            // This call is required by the Windows.Forms Designer.
            InitializeComponent();

            this.ERROR_MESSAGE = "Invalid currency - must be a number (0-9)";
            // Starts at zero in the current culture's currency format, so DecimalValue has
            // parseable text before anything is typed.
            base.Text = 0m.ToString("C");
            this.TextAlign = HorizontalAlignment.Right;
            this.MaxLength = 16;
            
        }

        #endregion constructors

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
            // ErrorMessage
            this.ErrorMessage.DataMember = null;
        }
        #endregion

        #region Properties

		/// <summary>
		/// Allow the user to select a value less than zero
		/// </summary>
		public bool AllowNegative
		{
			get{return this.m_allowNegative;}
			set{this.m_allowNegative = value;}
		}
		
        /// <summary>
        /// The formatted text, has change from the standard TextBox.Text 
        /// </summary>
        [BrowsableAttribute(true),
        CategoryAttribute("Appearance"),
        DescriptionAttribute("The formatted currency value")]
        public override string Text
        {
            get{return base.Text;}
            set
            {
                // Resets to zero first, so assigning null or "" sets the box to zero instead of
                // keeping the old value.
                base.Text = 0.ToString("C");
                
                if ((value != null) && ( value != "" ))
                {    
                    StringValidation oValidate = new StringValidation(this);
                    if ( oValidate.IsCurrency(value) == true)
                    {
                        // Valid input is stored in its formatted form, never as typed.
                        base.Text = oValidate.FormatAsCurrency(value);
                        this.ErrorMessage.SetError(this, "");
                    }
                    else
                    {
                        this.ErrorMessage.SetError(this, this.ERROR_MESSAGE);
                        base.Text = value;
                        this.Focus();
                    }
                }
            }
        }

        /// <summary>
        /// Overrides the number of char allowed in the box
        /// </summary>
        public override int MaxLength
        {
            get{ return base.MaxLength;}
            // Any value assigned is ignored and the limit stays at 16.
            set{ base.MaxLength = 16;}
        }    
            
        /// <summary>
        /// Returns the decimal value representing the text in the box
        /// </summary>
        public decimal DecimalValue
        {
            get
            {
                StringValidation oValidate = new StringValidation(this);
                // Parses the displayed text, which may include currency symbols from formatting.
                return oValidate.FormatCurrencyAsDecimal(base.Text);     
            }
        }                    
        #endregion properties
        
        #region protected overrides - Key Handler and Leave

        /// <summary>
        /// Ensures that only numbers, "-" and "." are valid chars
        /// </summary>
        /// <param name="e">the keypressed event</param>
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            // clear any error messages
            this.ErrorMessage.SetError(this, "");

            // Space is let through unchecked along with the control keys.
            if (e.KeyChar == 8     // backspace
                || e.KeyChar == ' ' // space
                || e.KeyChar == 3 // control C
                || e.KeyChar == 22 // control v 
                || e.KeyChar == 24 // control x
                || e.KeyChar == 27 // esc
                )
            {
                base.OnKeyPress(e);
                return;
            }
            
            if (e.KeyChar == (char)Keys.Enter)
            {
                // set focus on next control
                this.Parent.SelectNextControl(this, true, true, true, true);
                e.Handled = true;

                return;
            }
            StringValidation oValidate = new StringValidation(this);
            // Each key is validated on its own: digits pass IsCurrency, '.' is always allowed, and
            // '-' only when AllowNegative is set.
            if ( oValidate.IsCurrency(e.KeyChar.ToString()) || e.KeyChar == '.' || this.IsNegativeValue(e.KeyChar))
            {
                base.OnKeyPress(e);
            }
            else
            {
                e.Handled = true;
                this.ErrorMessage.SetError(this, this.ERROR_MESSAGE);
            }
        }

		private bool IsNegativeValue(char keyChar)
		{
			bool bRetValue = false;
			// A minus is accepted in any position; this check does not test where it is placed.
			if (this.m_allowNegative && (keyChar == '-'))
				bRetValue = true;

			return bRetValue;
	}

        /// <summary>
        /// Actions the OnLeave event by formating the figure entered into a new value
        /// </summary>
        /// <param name="e"></param>
        protected override void OnLeave(EventArgs e)
        {	
            this.ErrorMessage.SetError(this, "");
            try
            {
                StringValidation oValidate = new StringValidation(this);
                // Assigning through this.Text runs the setter's validation again on the formatted
                // value.
                this.Text = oValidate.FormatAsCurrency(this.Text);
                // Any exception from formatting skips base.OnLeave, so Leave handlers are not
                // raised for text that cannot be formatted.
                base.OnLeave (e);
            }
            catch
            {
                this.ErrorMessage.SetError(this, this.ERROR_MESSAGE);
            }
        }
        #endregion
    }
}
