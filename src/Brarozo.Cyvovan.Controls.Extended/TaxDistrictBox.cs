/*
 * A text box for a tax district that lets only digits and editing keys through, and checks the
 * text with StringValidation.IsTaxDistrict when Text is set and when focus leaves. A failed check
 * sets the ErrorProvider message and calls Focus, and OnLeave then withholds base.OnLeave so Leave
 * handlers do not run.
 */
#region Using directives

using System;
using System.ComponentModel;
using System.Windows.Forms;

#endregion

namespace Brarozo.Cyvovan.Controls.Extended
{
	public class TaxDistrictBox : TextBox
	{
		private const string sERRORMSG = "Invalid tax district - must be  in the range 001 to 999";
		private System.Windows.Forms.ErrorProvider ErrorMessage;
	
		private System.ComponentModel.Container components = null;

		#region Constructor
		public TaxDistrictBox()
		{
			InitializeComponent();

		}
		#endregion
		
		#region Dispose
		protected override void Dispose( bool disposing )
		{
			if(disposing && components != null)
			{
				components.Dispose();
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
				string strTaxDistrict;
				// The trimmed value is what IsTaxDistrict checks.
				strTaxDistrict = value.Trim();

				StringValidation Validate = new StringValidation(this);
				if (Validate.IsTaxDistrict(strTaxDistrict))
				{
					base.Text = value;
					ErrorMessage.SetError(this, "");
				}
				else
				{
					ErrorMessage.SetError(this, sERRORMSG);
					base.Text = strTaxDistrict;
					this.Focus();
				}
			}
		}
		#endregion
		
		#region On Key Press & Leave
		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			// The marker is cleared on every keypress, and a rejected key sets it again in the
			// catch.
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

			// Intercept [enter] key.
			if (e.KeyChar == (char)13)
			{
				// Enter moves focus forward to the next tab stop, wrapping at the end, and is
				// marked handled so no character is inserted.
				this.Parent.SelectNextControl(this,true,false,true,true);
				e.Handled = true;
				return;
			}
			
			try
			{		
				// Only a single digit 0-9 parses; other characters throw and are rejected.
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
			// Unlike TaxCodeBox, empty text is also passed to IsTaxDistrict here.
			if (!Validate.IsTaxDistrict(this.Text))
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
