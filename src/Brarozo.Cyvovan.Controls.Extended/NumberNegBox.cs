using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Text box for numbers that may carry '-' and '.'; the text is reformatted with leading zeros
	/// on leaving.
	/// </summary>
	public class NumberNegBox : System.Windows.Forms.TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;

		private int nLeadingZeros = 0;		
		private string sERRORMSG = "Invalid number - must be numbers (1-9)";
		private string sNullText = "0";

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public NumberNegBox()
		{
			InitializeComponent();

			// Set the default string so that the user doesnt see "null"							
			base.Text = "0";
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
		/// Prepares the textbox to hold numbers where any format is allowed or required.
		/// Uses leading zeros and null text (default is 0).
		/// </summary>
		[Browsable(true)]
		[DescriptionAttribute("The text contain in the control 2")]
		[CategoryAttribute("Appearance")]
		public override string Text
		{
			get
			{
				return base.Text;
			}

			set
			{
				// Set the default string so that the user doesnt see "null"				
				base.Text = sNullText;

				// NullText is written before this check, so a null, empty or non-numeric value
				// leaves NullText showing.
				if (value != null && value != "")
				{
					StringValidation Validation = new StringValidation(this);

					if (Validation.IsNumeric(value))
					{
						// Formats with no decimal places and the configured number of leading
						// zeros.
						base.Text = Validation.FormatAsNumber(value, 0, nLeadingZeros, 0); 
					}
				}
			}
		}

		/// <summary>
		/// How many leading zeros to be displayed.
		/// </summary>
		[Browsable(true)]
		[DescriptionAttribute("How many leading zeros are allowed")]
		[CategoryAttribute("Appearance")]
		public int LeadingZeros
		{
			get
			{
				return this.nLeadingZeros;
			}
			
			set
			{
				// There is no range check; the value goes straight to FormatAsNumber on every set
				// and every leave.
				this.nLeadingZeros = value;
			}
		}

		/// <summary>
		/// Sets the text value to be displayed when null.
		/// </summary>
		[Browsable(true)]
		[DescriptionAttribute("String for null text")]
		[CategoryAttribute("Appearance")]
		public string NullText
		{
			get
			{
				return this.sNullText;
			}

			set
			{
				this.sNullText = value;
			}
		}

		/// <summary>
		/// Error message used by the error provider.
		/// </summary>
		[Browsable(true)]
		[DescriptionAttribute("Error message to be displayed")]
		[CategoryAttribute("Appearance")]
		public string ErrorString
		{
			get
			{
				return this.sERRORMSG;
			}

			set
			{
				this.sERRORMSG = value;
			}
		}

		/// <summary>
		/// OnKeyPress Event.
		/// </summary>
		/// <param name="e">Event Arguments</param>
		protected override void OnKeyPress(System.Windows.Forms.KeyPressEventArgs e)
		{
			this.ErrorMessage.SetError(this, "");

			// Allow backspace, so that user can delete
			if (e.KeyChar == (char)8 || e.KeyChar == (char)3 || e.KeyChar == (char)22 || e.KeyChar == (char)24)
			{
				// Backspace (8), Ctrl+C (3), Ctrl+V (22) and Ctrl+X (24) pass unfiltered.
				base.OnKeyPress(e);
			}
			else if (e.KeyChar == '\r')
			{
				// Handled stops the Enter from being typed after focus has moved on.
				this.Parent.SelectNextControl(this, true, false, true, true); 
				e.Handled = true;
			}
			else
			{
				// Ensure char to be entered is a number from 0-9, allow for a -ve sign
				// As of yet we dont allow for more than one -ve sign.
				try
				{
					// Parsing the single character succeeds only for a digit; every other key is
					// decided in the catch.
					int.Parse(e.KeyChar.ToString());
					base.OnKeyPress(e);

				}
				catch
				{
					// While the text has no '.', one '.' or any '-' is accepted.
					if (this.Text.IndexOf(".", 0, this.Text.Length) == -1)
					{
						if (e.KeyChar.ToString() == "." || e.KeyChar.ToString() == "-")
						{
							base.OnKeyPress(e);
						}
						else
						{
							e.Handled = true;
							this.ErrorMessage.SetError(this, this.sERRORMSG);
						}
					}
					else
					{
						// Once a '.' is present, only '-' passes, by leaving Handled false; a
						// second '.' is refused.
						if (e.KeyChar.ToString() != "-")
						{
							e.Handled = true;
							this.ErrorMessage.SetError(this, this.sERRORMSG);
						}
					}
				}
			}
		}

		/// <summary>
		/// OnLeave Event.
		/// </summary>
		/// <param name="e">Event Arguments</param>
		protected override void OnLeave(System.EventArgs e)
		{
			// Format to correct format
			StringValidation Validation = new StringValidation(this);				
			// Writing base.Text skips the overriding setter, so whatever was typed is formatted
			// without an IsNumeric check, and the icon is always cleared, so leaving is never
			// blocked.
			base.Text = Validation.FormatAsNumber(this.Text, 0, this.nLeadingZeros, 0);
			this.ErrorMessage.SetError(this, "");
			
			base.OnLeave (e);
		}
	}
}
