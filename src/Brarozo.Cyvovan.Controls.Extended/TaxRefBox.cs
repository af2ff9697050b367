/*
 * A text box for a tax reference. Keystrokes are limited to ASCII letters, digits, editing keys
 * and spaces typed into a non-empty box. On leave, the text must pass IsAlphaNumeric, hold at most
 * 10 characters and contain no space. A failed check sets the ErrorProvider marker and calls Focus
 * without base.OnLeave. The error text lives in a mutable field exposed as ErrorString, and
 * OnLeave overwrites it for each failed rule.
 */
#region Using directives

using System;
using System.Windows.Forms;
using System.ComponentModel;

#endregion

namespace Brarozo.Cyvovan.Controls.Extended
{
	public class TaxRefBox : TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;
		private System.ComponentModel.Container components = null;
		/// <summary>
		/// Not const, because ErrorString and OnLeave both replace it, and every later SetError
		/// uses the current value.
		/// </summary>
		private string sERRORMSG = "Invalid character - must be a letter (a-z or A-Z) or number (1-9)";

		#region Constructor
		public TaxRefBox()
		{
			InitializeComponent();
		}
		#endregion
		
		#region Dispose
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		#endregion

		#region Component Designer generated code

		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
			// 
			// ErrorMessage
			// 
			this.ErrorMessage.DataMember = null;
		}

		#endregion
		#region Properties (Text)
		[Browsable(true),
		Category("Appearance"),
		Description("The text contain in the control 2")]
		public override string Text
		{
			get
			{
				return base.Text;					
			}
			set
			{
				StringValidation Validate = new StringValidation(this);
				// An invalid value is stored anyway with the marker shown, while a valid one
				// leaves any existing marker as it is.
				if (Validate.IsAlphaNumeric(value))
				{
					base.Text = value;
				}
				else
				{
					ErrorMessage.SetError(this, sERRORMSG);
					base.Text = value;
					this.Focus();
				}
			}
		}

		[Browsable(true),
		Category("Appearance"),
		Description("Error message to be displayed")]
		public string ErrorString
		{
			get { return sERRORMSG;}
			set {sERRORMSG = value;}
		}
		#endregion			
		#region On Key Press & Leave
		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			ErrorMessage.SetError(this,"");

			// Allow backspace
			if (e.KeyChar == 8)
			{
				base.OnKeyPress(e);
				return;
			}

			// Allow copy
			if (e.KeyChar == 3)
			{
				base.OnKeyPress(e);
				return;
			}

			// Allow paste
			if (e.KeyChar == 22)
			{
				base.OnKeyPress(e);
				return;
			}

			// Allow cut
			if (e.KeyChar == 24)
			{
				base.OnKeyPress(e);
				return;
			}

			if (e.KeyChar ==(char)32 && this.TextLength > 0)
			{
				// Allow space - only if there is a character in the text before it no leading spaces
				base.OnKeyPress(e);
				return;
			}

			// Intercept [enter] key.
			if (e.KeyChar == (char)13)
			{
				// Enter moves focus to the next tab stop instead of inserting a character.
				this.Parent.SelectNextControl(this,true,false,true,true);
				e.Handled = true;
				return;
			}
			
			// Allow letters
			if ((e.KeyChar >= 'A' && e.KeyChar <= 'Z') ||
				(e.KeyChar >= 'a' && e.KeyChar <= 'z'))
			{
				base.OnKeyPress(e);
				return;
			}
			
			// Allow Numbers
			try
			{		
				int.Parse(e.KeyChar.ToString());
				base.OnKeyPress(e);
			}
			catch
			{
				e.Handled = true;
				ErrorMessage.SetError(this,sERRORMSG);
			}		
		}
		
		protected override void OnLeave(EventArgs e)
		{
			StringValidation Validate = new StringValidation(this);
			// Checks run in this order and the first failure wins. A leading space is caught by
			// StartsWith before the IndexOf test, so IndexOf only needs to match positions above
			// 0, as in "AB 12", where it returns 2.
			if (!Validate.IsAlphaNumeric(this.Text))
			{
				this.Focus();
				ErrorMessage.SetError(this,sERRORMSG);
			}
			else if (Text.Length > 10)
			{
				ErrorMessage.SetError(this,sERRORMSG);
				// This assignment replaces ErrorString too, so later rejected keypresses show this
				// message.
				sERRORMSG = "The Tax reference must contain up to 10 alpha numeric characters";
				this.Focus();
				ErrorMessage.SetError(this,sERRORMSG);
			}
			else if (Text.StartsWith(" "))
			{
				ErrorMessage.SetError(this,sERRORMSG);
				sERRORMSG = "The Tax reference must start with an alpha numeric character";
				this.Focus();
				ErrorMessage.SetError(this,sERRORMSG);
			}
			else if (Text.EndsWith(" "))
			{
			    ErrorMessage.SetError(this,sERRORMSG);
				sERRORMSG = "The Tax reference must not end with a space";
				this.Focus();
				ErrorMessage.SetError(this,sERRORMSG);
			}
			else if (Text.IndexOf(" ") > 0 )
			{
				ErrorMessage.SetError(this,sERRORMSG);
			    sERRORMSG = "The Tax reference must not contain a space";
				this.Focus();
				ErrorMessage.SetError(this,sERRORMSG);
			}
			else
			{
				ErrorMessage.SetError(this,"");
				base.OnLeave(e);
			}
		}
		#endregion
	}
}
