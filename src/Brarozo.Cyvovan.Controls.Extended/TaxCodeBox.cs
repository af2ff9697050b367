/*
 * A text box for tax codes that filters each keystroke to digits, a fixed set of letters and
 * editing keys, and checks the whole text with StringValidation when Text is assigned and when
 * focus leaves. TaxYear selects the rule: a year above 2004 uses IsTaxCode, and any other year
 * uses IsTaxCode2004. A failed check shows the ErrorProvider marker and calls Focus, and the next
 * keypress clears the marker.
 */
#region Using directives

using System;
using System.ComponentModel;
using System.Windows.Forms;

#endregion

namespace Brarozo.Cyvovan.Controls.Extended
{
	public class TaxCodeBox : TextBox
	{
		private const string sERRORMSG	= "Invalid tax code";
		/// <summary>
		/// Public, so callers can read or set the error marker directly; SetError with an empty
		/// string clears it.
		/// </summary>
		public System.Windows.Forms.ErrorProvider ErrorMessage;
		private System.ComponentModel.Container components = null;
		/// <summary>
		/// Starts at 0, so the 2004 rule applies until TaxYear is set above 2004.
		/// </summary>
		private Int32 m_iYear = 0;
		#region Constructor
		public TaxCodeBox()
		{
			InitializeComponent();

			// Assigning base.Text bypasses the overriding Text setter, so construction runs no
			// validation.
			base.Text = "";
			this.CharacterCasing = CharacterCasing.Upper;
		}
		#endregion
		
		#region Dispose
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
		#endregion

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
			// 
			// ErrorMessage
			// 
			this.ErrorMessage.DataMember = null;
			this.MaxLength = 7;
		}
		#endregion
		#region Tax Year
		public Int32 TaxYear
		{
			get {return this.m_iYear;}
			set {this.m_iYear = value;}
		}
		#endregion
		#region Properties (Text)

		#region 2005version
		[Browsable(true),
		Category("Appearance"),
		Description("The formatted Tax code")]
		public override string Text
		{
			get
			{
				return base.Text;					
			}
			set
			{
				// Null or empty input clears the text and leaves the error marker unchanged.
				if (value != "" && value != null)
				{
					StringValidation Validate = new StringValidation(this);
				
					// For example, TaxYear 2005 goes to IsTaxCode, while 2004 or the default 0
					// goes to IsTaxCode2004.
					if (this.m_iYear > 2004)
					{
						// Validate tax code
						if (Validate.IsTaxCode(value.Trim()))
						{						
							base.Text = value.Trim();
							ErrorMessage.SetError(this, "");
						}
						else
						{
							ErrorMessage.SetError(this, sERRORMSG);
							// Invalid input is kept untrimmed in the box so the user can correct
							// it.
							base.Text = value;
							this.Focus();
						}
					}
					else
					{
						// Tax code validation (usually 2004)
						if (Validate.IsTaxCode2004(value.Trim()))
						{						
							base.Text = value.Trim();
							ErrorMessage.SetError(this, "");
						}
						else
						{
							ErrorMessage.SetError(this, sERRORMSG);
							base.Text = value;
							this.Focus();
						}
					}
				}
				else
					base.Text = "";
			}
		}
		#endregion 2005version
		#endregion

		#region On Key Press & Leave & Enter
		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			// Every keypress clears the marker first, and only a rejected character sets it again
			// below.
			this.ErrorMessage.SetError(this,"");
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

			// Allow undo
			if (e.KeyChar == 27)
			{
				base.OnKeyPress(e);
				return;
			}

			// Intercept [enter] key.
			if (e.KeyChar == (char)13)
			{
				// Enter is swallowed and focus stays in this box.
				e.Handled = true;
				return;
			}
			// Letters are compared upper-cased so lower-case keys pass too, and CharacterCasing
			// then stores them in upper case.
			char cValue = char.ToUpper(e.KeyChar);
			if (cValue == 'T' ||
				cValue == 'L' ||
				cValue == 'P' ||
				cValue == 'V' ||
				cValue == 'Y' ||
				cValue == 'J' ||
				cValue == 'B' ||
				cValue == 'R' ||
				cValue == 'D' ||
				cValue == 'N' ||
				cValue == 'F' ||
				cValue == 'K' ||
				cValue == 'S' ||
				cValue == 'I' ||
				false )
			{
				base.OnKeyPress(e);
				return;
			}

			try
			{		
				// Parsing a one-character string succeeds only for a digit 0-9; anything else
				// throws and is rejected in the catch.
				int.Parse(e.KeyChar.ToString());
				base.OnKeyPress(e);
			}
			catch
			{
				e.Handled = true;
				ErrorMessage.SetError(this,sERRORMSG);
			}		
		}

		protected override void OnEnter(EventArgs e)
		{
			// Selecting all on entry makes the first typed character replace the existing code.
			this.SelectAll();
			base.OnEnter(e);
		}

		protected override void OnLeave(EventArgs e)
		{
			// Empty text is not validated, so the box may be left blank.
			if (this.Text != "")
			{
				StringValidation Validate = new StringValidation(this);
				
#region 2005 version
				if (this.m_iYear > 2004)
				{
					if (!Validate.IsTaxCode(this.Text))
					{
						// On failure base.OnLeave is skipped, so Leave handlers are not raised.
						this.Focus();
						ErrorMessage.SetError(this,sERRORMSG);
					}
					else
					{
						ErrorMessage.SetError(this,"");
						base.OnLeave(e);
					}
				}
				else
				{ // Tax code validation
					if (!Validate.IsTaxCode2004(this.Text))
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
#endregion 2005 version
			}
			else
			{
				base.OnLeave(e);
			}
		}
		#endregion
	}
}
