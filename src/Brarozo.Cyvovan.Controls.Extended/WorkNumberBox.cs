/*
 * A numeric text box whose Text setter falls back to NullText, and stores input that
 * StringValidation.IsNumeric accepts after formatting it with FormatAsNumber and the LeadingZeros
 * setting. Keystrokes are limited to digits, dash and editing keys. On leave, the text must pass
 * IsWorkNumber, or the ErrorProvider marker is set and Focus is called.
 */
#region Using directives

using System;
using System.Windows.Forms;
using System.ComponentModel;

#endregion

namespace Brarozo.Cyvovan.Controls.Extended
{
	public class WorkNumberBox : TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;
		
		private System.ComponentModel.Container components = null;
		/// <summary>
		/// Passed to FormatAsNumber only when Text is assigned, so changing LeadingZeros does not
		/// reformat the current text.
		/// </summary>
		private System.Int32 nLeadingZeros = 0;
		private string sERRORMSG = "Invalid number - must be numbers (1-9) or character (-)";
		/// <summary>
		/// Text shown when an assigned value is null, empty or not numeric.
		/// </summary>
		private string sNullText = "0";
		
		#region Constructor
		public WorkNumberBox()
		{
			// This call is required by the Windows.Forms Designer
			InitializeComponent();
			// Set through base, so the constructor shows "0" even if NullText is later changed.
			base.Text = "0";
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
				// NullText is written first so any rejected value leaves it in place; for example,
				// with the default NullText, assigning "abc" shows "0" with no error marker.
				base.Text = this.sNullText;
				if(value != null && value !="")
				{
					StringValidation Validate = new StringValidation(this);
					if (Validate.IsNumeric(value))
					{
						base.Text = Validate.FormatAsNumber(value, 0,this.nLeadingZeros,0); 
					}
				}
			}
		}

		[Browsable(true),
		Category("Appearance"),
		Description("How many leading zeros are allowed")]
		public Int32 LeadingZeros
		{
			get {return nLeadingZeros;}
			set {
					nLeadingZeros = value;
				}
		}

		[Browsable(true),
		Category("Appearance"),
		Description("String for null text")]
		public string NullText
		{
			get { return sNullText; }
			set { sNullText = value; }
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

			// Allow dash
			if (e.KeyChar == '-')
			{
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
			// The leave check uses IsWorkNumber, a different test from the IsNumeric one in the
			// Text setter.
			if (!Validate.IsWorkNumber(this.Text))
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
