using System;
using System.ComponentModel;
using System.Windows.Forms;


namespace Brarozo.Cyvovan.Controls.Extended
{
    /// <summary>
    /// Derives from <b>System.Windows.Form.TextBox</b>
    /// <p style="font-family:Arial; font-size:8pt">CONBox is a version of TextBox where entry is limited to 
    /// a  9 character ECON or SCON number. 
    /// The CONBox ensures entry of a valid ECON or SCON.</p>
    /// </summary>
    public class CONBox:TextBox
    {
        /// <summary>
        /// Shows the error icon beside this box; every path that rejects input sets it and every
        /// path that accepts input clears it.
        /// </summary>
        private System.Windows.Forms.ErrorProvider ErrorMessage;
        private System.ComponentModel.Container components = null;

        /// <summary>
        /// Only this starting message names a range; choosing a type through TypeOfCON replaces it
        /// with a shorter message that has no range.
        /// </summary>
        private string sERRORMSG = "Invalid ECON number - must be in the range E3000000A-E3999999Z";
        private string sCONType = "E";
        private CONType oCONType = CONType.ECON;

        #region enums

        /// <summary>
        /// Defines the type of CON.  Either
        /// <ul>
        /// <li>ECON</li>
        /// <li>SCON</li>
        /// </ul>
        /// </summary>
        public enum CONType
        {
            /// <summary>
            /// ECON Number
            /// </summary>
            ECON,
            /// <summary>
            /// SCON Number
            /// </summary>
            SCON
        }

        #endregion enums

        #region constructors

        /// <summary>
        /// Public constructor
        /// </summary>
        public CONBox()
        {
            // This call is required by the Windows.Forms Designer.
            InitializeComponent();

            // Nine characters is the whole reference: one type letter, seven digits, then a final
            // letter.
            this.MaxLength = 9;
        }


        #endregion constructors
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose( bool disposing )
        {
            if( disposing )
            {
                if( components != null )
                    components.Dispose();
            }
            base.Dispose( disposing );
        }

        #region Windows Form Designer generated code
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
            // ErrorMessage
            this.ErrorMessage.DataMember = null;
        }
        #endregion
        /// <summary>
        /// The text - can only be in the format Eddddddddd or Sddddddd where d is an integer
        /// </summary>
        [BrowsableAttribute(true),
            CategoryAttribute("Appearance"),
            DescriptionAttribute("The text contain in the control 2")]
        public override string Text
        {
            get
            {
                return base.Text;
            }
            set
            {
                // Invalid text is still stored, so the caller's value is never silently lost; the
                // box keeps focus and shows the error until the user corrects it.
                StringValidation oValidate = new StringValidation(this);
                if ( oValidate.IsCONType(value, this.sCONType ) == true)
                {
                    base.Text = value;
                    this.ErrorMessage.SetError(this, "");
                }
                else
                {
                    this.ErrorMessage.SetError(this, this.sERRORMSG);
                    base.Text = value;
                    this.Focus();
                }
            }
        }

        /// <summary>
        /// Type of CON, can be ECON or SCON
        /// </summary>
        [BrowsableAttribute(true),
        CategoryAttribute("Behavior"),
        DescriptionAttribute("The type of CON Box, either ECON or SCON")]
        public CONType TypeOfCON
        {
            get{return this.oCONType;}
            set
            {
                this.oCONType = value;
                // The letter chosen here is what OnKeyPress accepts as the first character and
                // what IsCONType checks against, so it must change together with the type.
                switch (this.oCONType)
                {
                    case CONType.ECON:
                        this.sCONType = "E";
                        this.sERRORMSG = "Invalid ECON number";
                        break;
                    case CONType.SCON:
                        this.sCONType = "S";
                        this.sERRORMSG = "Invalid SCON number";
                        break;
                }
            }
        }

        #region protected overrides - Key Handler and Leave

        /// <summary>
        /// Ensures that this control only allows entry as per an ECON or SCON
        /// </summary>
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            // clear any error messages
            this.ErrorMessage.SetError(this, "");

            // Backspace and the clipboard shortcuts always go through unchecked, so pasted text is
            // only checked later in OnLeave.
            if (e.KeyChar == 8     // backspace
                || e.KeyChar == 3  // control C
                || e.KeyChar == 22 // control v 
                || e.KeyChar == 24 // control x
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
            
            // The type letter is accepted in either case, but only as the first character; at any
            // other position it falls through to the later checks.
            if (e.KeyChar.ToString().ToUpper() == this.sCONType) // allow it through, it could be E or S char
                if (this.Text.Length == 0)
                {
                    base.OnKeyPress(e);
                    return;
                }
            
            // Any letter is accepted when eight characters are already present, which makes it the
            // ninth and final character.
            if (e.KeyChar >= 'A' && e.KeyChar <= 'Z' || e.KeyChar >= 'a' && e.KeyChar <= 'z')
                if (this.Text.Length == 8 ) // we might need to allow their numberic value through
                {
                    base.OnKeyPress(e);
                    return;
                }

            if (this.Text.Length > 0)
            {
                try
                {
                    // int.Parse on a single character succeeds only for a digit, so the exception
                    // is what rejects any other key.
                    int.Parse(e.KeyChar.ToString());
                    base.OnKeyPress(e);
                }
                catch
                {
                    e.Handled = true;
                    this.ErrorMessage.SetError(this,this.sERRORMSG);
                }
            }
            else
            {
                // With an empty box only the type letter can start the entry, so anything else is
                // refused here.
                e.Handled = true;
                this.ErrorMessage.SetError(this,this.sERRORMSG);
            }

        }

        /// <summary>
        /// Ensures that the entered data matches a current ECON or SCON format
        /// </summary>
        protected override void OnLeave(EventArgs e)
        {
            StringValidation oValidate = new StringValidation(this);

            // Focus is kept while the text fails validation, and base.OnLeave is never raised, so
            // Leave handlers see only valid text.
            if (oValidate.IsCONType(this.Text, this.sCONType) != true)
            {
                this.Focus();
                this.ErrorMessage.SetError(this,this.sERRORMSG);
            }
            else
            {
                this.ErrorMessage.SetError(this,"");
                base.OnLeave (e);
            }
        }
        #endregion
    }
}
