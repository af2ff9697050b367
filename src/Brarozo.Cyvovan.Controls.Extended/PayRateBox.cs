using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Text box for pay rates: digits with at most one '.', formatted to DecimalPlaces (3 by
	/// default) when set and on leaving.
	/// </summary>
	public class PayRateBox : System.Windows.Forms.TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;
		private int nDecimalPlaces = 3;
		private const string sERRORMSG = "Invalid decimal value - must be a decimal number (eg: 1.23)";

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public PayRateBox()
		{
			InitializeComponent();

			// A fixed literal, not derived from DecimalPlaces.
			base.Text = "0.000";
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
		/// User property to set the decimal place (only number.0 can be set).
		/// </summary>
		[Browsable(true)]
		[DescriptionAttribute("Format Extensions replaces Format gets sets display Formats")]
		[CategoryAttribute("Appearance")]
		public int DecimalPlaces
		{
			get
			{
				return this.nDecimalPlaces;
			}

			set
			{
				this.nDecimalPlaces = value;
			}
		}

		/// <summary>
		/// Text property overridden to allow custom validation.
		/// </summary>
		[Browsable(true)]
		[CategoryAttribute("Appearance")]
		[DescriptionAttribute("The text contain in the control 2")]
		public override string Text
		{
			get
			{
				return base.Text;
			}

			set
			{
				if (value != null)
				{
					// An empty string leaves the current text unchanged; null and non-decimal
					// values become "0.000".
					if (value != "")
					{
						StringValidation Validation = new StringValidation(this);
						if (Validation.IsDecimal(value)) 
						{
							base.Text = Validation.FormatAsNumber(value, this.nDecimalPlaces, 0, 0);
						}
						else
						{
							base.Text = "0.000";
						}
					}
				}
				else
				{
					base.Text = "0.000";
				}
			}
		}

		/// <summary>
		/// OnKeyPress event overridden to provide filter and validation functionality
		/// for pay rate formats (0.000).
		/// </summary>
		/// <param name="e">KeyPress Event Arguments.</param>
		protected override void OnKeyPress(System.Windows.Forms.KeyPressEventArgs e)
		{
			this.ErrorMessage.SetError(this, "");

			// Check the incoming keychar, only allow numbers and decimal place char
			if (e.KeyChar == (char)8 || e.KeyChar == (char)3 || e.KeyChar == (char)22 || e.KeyChar == (char)24)
			{
				// Backspace, Ctrl+C, Ctrl+V and Ctrl+X skip the checks.
				base.OnKeyPress(e);
			}
			else if (e.KeyChar == '\r')
			{
				this.Parent.SelectNextControl(this, true, false, true, true);
				e.Handled = true;
			}
			else
			{
				try
				{
					int.Parse(e.KeyChar.ToString());
					base.OnKeyPress(e);
				}
				catch
				{
					// A '.' is accepted only while the text has none, so at most one decimal point
					// can be typed.
					if (this.Text.IndexOf(".", 0, this.Text.Length) == -1)
					{
						if (e.KeyChar.ToString() == ".")
						{
							base.OnKeyPress(e);
						}
						else
						{
							e.Handled = true;
							this.ErrorMessage.SetError(this, sERRORMSG);
						}
					}
					else
					{
						e.Handled = true;
						this.ErrorMessage.SetError(this, sERRORMSG);
					}
				}
			}
		}

		/// <summary>
		/// OnLeave event overridden to provide last minute validation. Not much is 
		/// required because KeyPress has already done the validation work.
		/// </summary>
		/// <param name="e">Event Arguments</param>
		protected override void OnLeave(System.EventArgs e)
		{
			// Format to correct format
			StringValidation Validation = new StringValidation(this);
			// Assigning through the overriding setter re-checks the formatted text with IsDecimal
			// and falls back to "0.000" if it fails.
			this.Text = Validation.FormatAsNumber(this.Text, this.nDecimalPlaces, 0, 0);
			this.ErrorMessage.SetError(this, "");
			
			base.OnLeave (e);
		}
	}
}
