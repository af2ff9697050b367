/*
 * A text box that limits typing to letters, digits, space and the characters '@', '.' and ',', and
 * checks the whole text with StringValidation.IsAlphaNumericChar when Text is set and when focus
 * leaves. A failed check shows the error provider's message and asks for focus back, and on leave
 * it also withholds the Leave event.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Summary description for IRBox.
	/// </summary>
	public class IRBox : System.Windows.Forms.TextBox
	{
		public System.Windows.Forms.ErrorProvider ErrorMessage;
		private System.ComponentModel.Container components = null;

		private const string sERRORMSG="Invalid character - must be a letter (a-z or A-Z) "+
			"or number (1-9) or character (. , @)";

		public IRBox()
		{
			InitializeComponent();
			this.Text="";
		}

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

		private void InitializeComponent()
		{
			this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
		}

		[Category("Appearance"),
		Description("The text contain in the control 2"), Browsable(true)]
		public override string Text
		{
			get
			{
				return base.Text;
			}
			set
			{
				StringValidation objStringVal = new StringValidation(this);

				// Text that fails the check is still stored, so the caller's value stays in the
				// box for the user to correct while the error icon shows.
				if (objStringVal.IsAlphaNumericChar(value)==true)
				{
					base.Text = value;
				}
				else
				{
					this.ErrorMessage.SetError(this,sERRORMSG);
					base.Text = value;
					base.Focus();
				}
			}
		}

		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			//reset error provider
			this.ErrorMessage.SetError(this,"");

			//...or ctrl X, ctrl C, etc
			if (e.KeyChar==(char)8 || e.KeyChar==(char)32 || e.KeyChar==(char)3 ||
				e.KeyChar==(char)22 || e.KeyChar==(char)24)
			{
				//Backspace or space
				base.OnKeyPress(e);
			}
			else if (e.KeyChar==(char)13)
			{
				// Enter moves to the next control, wrapping past the last one, and Handled stops
				// the character from being typed.
				this.Parent.SelectNextControl(this,true,false,true,true);
				e.Handled=true;
			}
			//alphabetical characters
			else if ((e.KeyChar>=(char)65 && e.KeyChar<=(char)90) || 
				(e.KeyChar>=(char)97 && e.KeyChar<=(char)122))
			{
				base.OnKeyPress(e);
			}
			else
			{
				//If integer
				try	{int intDummy = int.Parse(e.KeyChar.ToString());
						base.OnKeyPress(e);
				}
				catch{
					//Could be , or .
					if (e.KeyChar.ToString()=="@" || 
						e.KeyChar.ToString()=="." || e.KeyChar.ToString()==",")
					{
						base.OnKeyPress(e);
					}
					else
					{
						//Not a valid character - don't press key and set error provider
						e.Handled=true;
						this.ErrorMessage.SetError(this,sERRORMSG);
					}
				}

			}

		}
		protected override void OnEnter(EventArgs e)
		{
			base.SelectAll();
			base.OnEnter(e);
		}

		protected override void OnLeave(EventArgs e)
		{
			StringValidation objStringVal = new StringValidation(this);
			// base.OnLeave is skipped here, so handlers of the Leave event don't run until the
			// text passes.
			if (objStringVal.IsAlphaNumericChar(this.Text)==false)
			{
				base.Focus();
				this.ErrorMessage.SetError(this,sERRORMSG);
			}
			else
			{
				this.ErrorMessage.SetError(this,"");
				base.OnLeave (e);
			}
		}

	}
}
