using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Text box for National Insurance numbers: two letters, six non-letters, then one final
	/// letter, nine characters at most.
	/// </summary>
	public class NIBox : System.Windows.Forms.TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;

		private const string sERRORMSG = "Invalid NI Number - must be in the form AB123456X";

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public NIBox()
		{
			InitializeComponent();

			// The overriding setter fixes the limit at 9 whatever value is passed.
			this.MaxLength = 9;
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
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

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
			this.ErrorMessage.DataMember = null;
		}
		#endregion
		
		/// <summary>
		/// Prepares the textbox for NI Numbers, with validation.
		/// </summary>
		[Browsable(true)]
		[DescriptionAttribute("The formatted National Insurance Number")]
		[CategoryAttribute("Appearance")]
		public override string Text
		{
			get
			{
				return base.Text;
			}
			set
			{
				// Null and empty both clear the box and leave any shown error icon as it is.
				if (value != "" && value != null)
				{
					StringValidation Validation = new StringValidation(this);
					if (Validation.IsNINumber(value))
					{
						base.Text = value;
						ErrorMessage.SetError(this, "");
					}
					else
					{
						// An invalid value is still stored so the user can correct it; the icon
						// and the returned focus mark it as wrong.
						ErrorMessage.SetError(this, sERRORMSG);
						base.Text = value;
						base.Focus();
					}
				}
				else
				{
					base.Text = "";
				}
			}
		}

		/// <summary>
		/// Prepares the textbox for NI Numbers, with validation.
		/// </summary>
		public override int MaxLength
		{
			get
			{
				return base.MaxLength;
			}
			set
			{
				// The assigned value is ignored, so neither the designer nor a caller can change
				// the nine-character limit.
				base.MaxLength = 9;
			}
		}

		/// <summary>
		/// OnKeyPress event overridden to provide filter and validation functionality  
		/// for National Insurance formats.
		/// </summary>
		/// <param name="e">KeyPress Event Arguments</param>
		protected override void OnKeyPress(System.Windows.Forms.KeyPressEventArgs e)
		{
			// Clearing first means the icon only ever reflects the key now being pressed.
			this.ErrorMessage.SetError(this, "");

			// Check the incoming keychar, only allow numbers and characters
			if ((e.KeyChar == (char)8 || e.KeyChar == (char)3 || e.KeyChar == (char)22 || e.KeyChar == (char)24 || e.KeyChar == (char)' '))
			{
				// Backspace (8), Ctrl+C (3), Ctrl+V (22), Ctrl+X (24) and space pass without the
				// position checks.
				base.OnKeyPress(e);
			}
			else if (e.KeyChar == '\r')
			{
				// Enter moves to the next control, wrapping at the end, and is marked handled so
				// it is not typed into the box.
				this.Parent.SelectNextControl(this, true, false, true, true);
				e.Handled = true;
			}
			else
			{
				StringValidation Validation = new StringValidation(this);
				// The position comes from the current length, so typing is assumed to be at the
				// end: indices 0-1 and 8 take only letters, indices 2-7 take anything but a
				// letter.
				if (this.Text.Length == 8)
				{
					if (!Validation.IsAlphaChar(e.KeyChar.ToString()))
					{
						e.Handled = true;
					}
				}
				else if (this.Text.Length < 2)
				{
					if (!Validation.IsAlphaChar(e.KeyChar.ToString()))
					{
						e.Handled = true;
					}
				}
				else if (this.Text.Length < 8)
				{
					if (Validation.IsAlphaChar(e.KeyChar.ToString()))
					{
						e.Handled = true;
					}
				}
				base.OnKeyPress(e);
			}
		}

		/// <summary>
		/// OnLeave event overridden to provide last minute validation. Not much is 
		/// required because KeyPress has already done the validation work.
		/// </summary>
		/// <param name="e">Event Arguments</param>
		protected override void OnLeave(System.EventArgs e)
		{
			if (this.Text != "")
			{
				StringValidation Validation = new StringValidation(this);
				// On an invalid number, focus is pulled back and Leave is not raised.
				if (!Validation.IsNINumber(this.Text))
				{
					this.Focus();
					this.ErrorMessage.SetError(this, sERRORMSG);
				}
				else
				{
					this.ErrorMessage.SetError(this, "");
					base.OnLeave (e);
				}
			}
			else
			{
				base.OnLeave (e);
			}
		}
	}
}
