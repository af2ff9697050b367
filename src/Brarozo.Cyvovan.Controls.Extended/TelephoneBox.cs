/*
 * A text box for telephone numbers limited to 35 characters. Keystrokes pass if they are digits,
 * space, ( ) - + or editing keys, and the text is checked with StringValidation.IsTelephone when
 * Text is set and when focus leaves. A failed check sets the ErrorProvider marker and calls Focus,
 * and OnLeave then withholds base.OnLeave.
 */
#region Using directives

using System;
using System.Windows.Forms;
using System.ComponentModel;

#endregion

namespace Brarozo.Cyvovan.Controls.Extended
{
	public class TelephoneBox : TextBox
	{
		/// <summary>
		/// Fixed limit; the MaxLength override reapplies it whatever is assigned.
		/// </summary>
		private const Int32 MAXLENGTH = 35;
		private const string sERRORMSG	= "Invalid character - must be a number (0-9) or character ( ) - +";
		private System.Windows.Forms.ErrorProvider ErrorMessage;
		
		private System.ComponentModel.Container components = null;

		#region Constructor
		public TelephoneBox()
		{
			InitializeComponent();
			// Writing to base bypasses the validating overrides during construction.
			base.Text = "";
			base.MaxLength = MAXLENGTH;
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
			this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
			// 
			// ErrorMessage
			// 
		}
		#endregion

		#region Properties (Max Length)
		public override int MaxLength
		{
			get
			{
				return base.MaxLength;
			}
			set
			{
				// The assigned value is ignored, so setting MaxLength to 10 still leaves it at 35.
				base.MaxLength = MAXLENGTH;
			}
		}
		#endregion

		#region Properties (Text)
		[Browsable(true),
		Category("Appearance"),
		Description("The formatted telephone number")]
		public override string Text
		{
			get
			{
				return base.Text;					
			}
			set
			{
				StringValidation Validate = new StringValidation(this);
				if (Validate.IsTelephone(value))
				{
					base.Text = value;
					ErrorMessage.SetError(this, "");
				}
				else
				{
					ErrorMessage.SetError(this, sERRORMSG);
					// Invalid text is still stored so the user can edit it; only the marker and
					// the Focus call differ from the valid path.
					base.Text = value;
					this.Focus();
				}
			}
		}
		#endregion	
		
		#region On Key Press & Leave, Enter
		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			ErrorMessage.SetError(this,"");
			// Allow backspace
			if (e.KeyChar == 8)
			{
				base.OnKeyPress(e);
				return;
			}
			
			// Allow space
			if (e.KeyChar == ' '){ 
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
			
			// Allow undo
			if (e.KeyChar == 27)
			{
				base.OnKeyPress(e);
				return;
			}
			
			// Intercept [enter] key.
			if (e.KeyChar == (char)13)
			{
				// Enter moves focus to the next tab stop and is marked handled, so it inserts
				// nothing.
				this.Parent.SelectNextControl(this,true,false,true,true);
				e.Handled = true;
				return;
			}
			
			try
			{		
				// A single digit parses; anything else throws and lands in the catch, which lets
				// the listed punctuation through.
				int.Parse(e.KeyChar.ToString());
				base.OnKeyPress(e);
			}
			catch
			{
				if(e.KeyChar == '(' ||
				   e.KeyChar == ')' ||
				   e.KeyChar == '-' ||
				   e.KeyChar == ' ' ||
				   e.KeyChar == '+' ||
				   false )
				{
					base.OnKeyPress(e);
				}
				else
				{
					e.Handled = true;
					ErrorMessage.SetError(this,sERRORMSG);
				}
			}		
		}

		protected override void OnEnter(EventArgs e)
		{
			// Selecting all on entry makes typing replace the existing number.
			this.SelectAll();
			base.OnEnter(e);
		}

		protected override void OnLeave(EventArgs e)
		{
			StringValidation Validate = new StringValidation(this);
			if (!Validate.IsTelephone(this.Text))
			{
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
