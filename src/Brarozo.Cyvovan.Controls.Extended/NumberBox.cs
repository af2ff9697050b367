using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Text box for whole numbers: only digits can be typed, and the text is reformatted with
	/// leading zeros on leaving.
	/// </summary>
	public class NumberBox : System.Windows.Forms.TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;

		private int nLeadingZeros = 0;		
		private string sERRORMSG = "Invalid number - must be numbers (1-9)";
		private string sNullText = "0";

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public NumberBox()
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
			this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
			// 
			// NumberBox
			// 
			this.AcceptsReturn = true;
		}
		#endregion

		/// <summary>
		/// Prepares the textbox to hold numbers where any format is allowed or required.
		/// Uses leading zeros and null text (default is 0).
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
				// Null, empty and non-numeric values all fall back to NullText instead of being
				// rejected.
				if (value != null)
				{
					if (value != "")
					{
						StringValidation Validation = new StringValidation(this);

						if (Validation.IsNumeric(value))
						{
							// Formats with no decimal places and the configured number of leading
							// zeros.
							base.Text = Validation.FormatAsNumber(value, 0, nLeadingZeros, 0); 
						}
						else
						{
							base.Text = this.sNullText;
						}
					}
					else
					{
						base.Text = this.sNullText;
					}
				}
				else
				{
					base.Text = this.sNullText;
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
				// There is no range check; the value goes straight to FormatAsNumber.
				this.nLeadingZeros = value;
			}
		}

		/// <summary>
		/// Sets the text value to be displayed when null.
		/// </summary>
		[CategoryAttribute("Appearance")]
		[DescriptionAttribute("String for null text")]
		[Browsable(true)]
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
		[CategoryAttribute("Appearance")]
		[DescriptionAttribute("Error message to be displayed")]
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
				this.Parent.SelectNextControl(this, true, false, true, true); 
				// Handled keeps the Enter out of the text even though AcceptsReturn is set.
				e.Handled = true;
			}
			else
			{
				// Ensure char to be entered is a number from 0-9, as of yet we dont allow for -ve sign
				try
				{
					// Only a digit parses, so '-', '.' and letters all land in the catch and are
					// refused with the error icon.
					int.Parse(e.KeyChar.ToString());
					base.OnKeyPress(e);

				}
				catch
				{
					e.Handled = true;
					this.ErrorMessage.SetError(this, this.sERRORMSG);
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
			// Writing base.Text skips the overriding setter, so the typed text is formatted
			// without the IsNumeric check or the NullText fallback.
			base.Text = Validation.FormatAsNumber(this.Text, 0, this.nLeadingZeros, 0);
			this.ErrorMessage.SetError(this, "");
			
			base.OnLeave (e);
		}
	}
}
