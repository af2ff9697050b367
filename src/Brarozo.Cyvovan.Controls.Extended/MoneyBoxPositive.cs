/*
 * A text box for non-negative decimal amounts. Typing is limited to digits, a single decimal point
 * and editing keys. On leaving, the text is reformatted with
 * StringValidation.FormatAsPositiveNumber to DecimalPlaces places and checked against
 * MaximumValue. A failed check sets the error provider, asks for focus back and withholds the
 * Leave event, so the user stays in the box until the amount is valid.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Summary description for MoneyBoxPositive.
	/// </summary>
	public class MoneyBoxPositive : System.Windows.Forms.TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;
		private System.ComponentModel.Container components = null;
		private int nDecimalPlaces=2;
		private double m_maxValue = 0;

		private const string DECIMAL_VALIDATION_ERROR="Invalid decimal value - must be a positive decimal number (eg: 1.23)";
		private const string MAXIMUM_VALIDATION_ERROR = "Invalid value - cannot be greater than ";

		public MoneyBoxPositive()
		{
			InitializeComponent();
			base.Text="0.00";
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
			this.components = new System.ComponentModel.Container();
			this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
			this.ErrorMessage.DataMember = null;
		}

		[Category("Appearance"), Description("Format Extensions replaces Format gets "+"sets display Formats"),  
		Browsable(true)]
		public int DecimalPlaces
		{
			get{ return nDecimalPlaces; }
			set{ nDecimalPlaces=value; }
		}

		/// <summary>
		/// A MaximumValue of zero or less turns off the upper-bound check in OnLeave.
		/// </summary>
		[Category("Behavior"), Description("Maximum value.  Zero "+
			"indicates there is no maximum value"),  Browsable(true)]
		public double MaximumValue
		{
			get{ return m_maxValue; }
			set{ m_maxValue=value; }
		}


		[Category("Appearance"),
		Description("The text contain in the control 2"), Browsable(true)]
		public override string Text
		{
			get{return base.Text;}
			set
			{
				// A null value resets the text to "0.00", while an empty or non-decimal value is
				// ignored and the current text stays.
				if (value != null) 
				{
					if (value != "")
					{
						StringValidation objStringVal = new StringValidation(this);

						if (objStringVal.IsDecimal(value)==true)
						{
							base.Text = objStringVal.FormatAsNumber(value,nDecimalPlaces,0,0);
						}
					}
				}
				else
				{
					base.Text="0.00";
				}
			}
		}

		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			//reset error provider
			this.ErrorMessage.SetError(this,"");

			// The minus key is in none of the accepted sets, so it falls through to the rejection
			// below, which keeps typed amounts positive.
			if (e.KeyChar==(char)8 || e.KeyChar==(char)32 || e.KeyChar==(char)3 ||
				e.KeyChar==(char)22 || e.KeyChar==(char)24)
			{
				//Backspace or space
				base.OnKeyPress(e);
			}
			else if (e.KeyChar==(char)13)
			{
				this.Parent.SelectNextControl(this,true,true,true,true);
				e.Handled=true;
			}
				//If integer
			else
			{
				try
				{int intDummy = int.Parse(e.KeyChar.ToString());
					base.OnKeyPress(e);
				}
				catch
				{
					// The test looks at the text before this key is added, so once it holds a '.',
					// every further non-digit, including a second '.', is rejected.
					if (this.Text.IndexOf(".",0,this.Text.Length)==-1)
					{
						//Allow full stop only
						if (e.KeyChar.ToString()==".")
						{
							base.OnKeyPress(e);
						}
							//Not a valid character - don't press key and set error provider
						else
						{
							e.Handled=true;
							this.ErrorMessage.SetError(this,DECIMAL_VALIDATION_ERROR);
						}
					}
						//Not a valid character - don't press key and set error provider
					else
					{
						e.Handled=true;
						this.ErrorMessage.SetError(this,DECIMAL_VALIDATION_ERROR);
					}

				}

			}

		}

		protected override void OnLeave(EventArgs e)
		{
			StringValidation objStringVal=new StringValidation(this);

			if (objStringVal.FormatAsPositiveNumber(this.Text,
				nDecimalPlaces).Equals("")==true)
			{
				this.Text="";
				// stop here and ensure we have the correctly formatted decimal
				this.ErrorMessage.SetError(this,DECIMAL_VALIDATION_ERROR);
				base.Focus();
			}
			else
			{
				// Reformatting comes before the maximum check, so double.Parse reads the formatted
				// text; with MaximumValue 100, an amount of 150 exceeds it, the error names 100
				// and focus is requested back.
				this.Text=objStringVal.FormatAsPositiveNumber(this.Text,nDecimalPlaces);
				
				//check if maxValue !=0 and ensure value doesn't exceed maximum
				if ( (m_maxValue>0) && (double.Parse(this.Text)>m_maxValue) )
				{
					ErrorMessage.SetError(this, MAXIMUM_VALIDATION_ERROR + m_maxValue.ToString());
					base.Focus();
				}
				else
				{
					ErrorMessage.SetError(this,"");
					base.OnLeave (e);
				}
			}
		}

	}
}
