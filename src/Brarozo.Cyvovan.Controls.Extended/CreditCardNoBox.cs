using System;
using System.ComponentModel;
using System.Windows.Forms;



namespace Brarozo.Cyvovan.Controls.Extended
{
    /// <summary>
    /// Derives from <b>System.Windows.Form.TextBox</b>
    /// <p style="font-family:Arial; font-size:8pt">CreditCardNoBox is a version of TextBox where entry is limited to 
    /// a credit card number of up to 19 characters, digits, spaces and '-'.
    /// The CreditCardNoBox ensures entry of a valid credit card number.</p>
    /// </summary>
    public class CreditCardNoBox:TextBox
    {
        private System.Windows.Forms.ErrorProvider ErrorMessage;

        private const string sERRORMSG = "Invalid account number - must be number (0-9) or character -";

        #region constructors
        /// <summary>
        /// CreditCardNoBox constructor
        /// </summary>
        public CreditCardNoBox()
        {
            // This call is required by the Windows.Forms Designer.
            InitializeComponent();

            // Starts empty, so an untouched box passes OnLeave, which skips validation of empty
            // text.
            base.Text = "";
            this.MaxLength = 19;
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
        /// overrides the MaxLength of the TextBox
        /// </summary>
        public override int MaxLength
        {
            get{ return base.MaxLength;}
            // Any value assigned is ignored and the limit stays at 19, so designer or caller
            // settings cannot widen the box.
            set{ base.MaxLength = 19;}
        }
                
        /// <summary>
        /// The foramted text, has change from the standard TextBox.Text 
        /// </summary>
        [BrowsableAttribute(true),
        CategoryAttribute("Appearance"),
        DescriptionAttribute("The formatted Credit card number")]
        public override string Text
        {
            get { return base.Text; }
            set
            {
                // Null or empty clears the box without validation.
                if (value != "" && value != null)
                {
                    StringValidation oValidate = new StringValidation(this);
                    if (oValidate.IsCreditCardNo(value.Trim()) == true)
                    {
                        // Valid values are stored trimmed; invalid ones are stored as given, so
                        // the user sees exactly what failed.
                        base.Text = value.Trim();
                        this.ErrorMessage.SetError(this, "");
                    }
                    else
                    {
                        this.ErrorMessage.SetError(this, sERRORMSG);
                        base.Text = value;
                        this.Focus();
                    }
                }
                else
                {
                    base.Text = "";
                    this.ErrorMessage.SetError(this, "");
                }
            }
        }
        #endregion properties

        #region protected overrides - Key Handler and Leave

        /// <summary>
        /// Traps the key presses
        /// </summary>
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            // clear any error messages
            this.ErrorMessage.SetError(this, "");

            // Esc is let through here as well, unlike in CONBox; pasted text is checked only when
            // the box is left.
            if (e.KeyChar == 8     // backspace
                || e.KeyChar == 3  // control C
                || e.KeyChar == 22 // control v 
                || e.KeyChar == 24 // control x
                || e.KeyChar == 27 // Esc
                )
            {
                base.OnKeyPress(e);
                return;
            }
            
            if (e.KeyChar == (char)Keys.Enter)
            {
                // set focus on next control
                this.Parent.SelectNextControl(this, true, false, true, true);
                e.Handled = true;

                return;
            }
            try
            {
                int.Parse(e.KeyChar.ToString());
                base.OnKeyPress(e);
            }
            catch
            {
                // Char.IsNumber also accepts digits from other scripts that int.Parse rejects, so
                // those pass along with space and '-'.
                if (Char.IsNumber(e.KeyChar) || (e.KeyChar == ' ') || (e.KeyChar == '-'))
                {
                    base.OnKeyPress(e);
                }
                else
                {
                    e.Handled = true;
                    this.ErrorMessage.SetError(this, sERRORMSG);
                }
            }
        }

        /// <summary>
        /// When the control is exited, this trap makes sure it was in the correct format
        /// </summary>
        protected override void OnLeave(EventArgs e)
        {
            StringValidation oValidate = new StringValidation(this);
            // An empty box is accepted without validation, which keeps the field optional.
            if (this.Text != "")
            {
                if (!oValidate.IsCreditCardNo(this.Text))
                {
                    this.Focus();
                    this.ErrorMessage.SetError(this, sERRORMSG);
                }
                else
                {
                    this.ErrorMessage.SetError(this, "");
                    base.OnLeave(e);
                }
            }
            else
            {
                base.OnLeave(e);
            }
        }
        #endregion
    }
}
