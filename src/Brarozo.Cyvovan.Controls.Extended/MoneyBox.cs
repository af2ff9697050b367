using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Summary description for MoneyBox.
	/// </summary>
	public class MoneyBox : System.Windows.Forms.TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;
		private System.ComponentModel.Container components = null;
		private int nDecimalPlaces=2;
		private int m_truncatePlaces = 0;
		/// <summary>
		/// Zero, or any value not above zero, means no maximum is checked on leave.
		/// </summary>
		private double m_maxValue=0;

		private const string sERRORMSG="Invalid decimal value - must be a decimal number (eg: 1.23)";

		public MoneyBox()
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

		/// <summary>
		/// Truncate Characters of the Decimal Value
		/// </summary>
		[Category("Appearance"), Description("Truncates the"), 
		 Browsable(true)]
		public int TruncatePlaces
		{
			get{ return m_truncatePlaces; }
			set{ m_truncatePlaces = value; }
		}

		[Category("Appearance"), Description("Format Extensions replaces Format gets "+"sets display Formats"),  Browsable(true)]
		public int DecimalPlaces
		{
			get{ return nDecimalPlaces; }
			set{ nDecimalPlaces=value; }
		}

		[Category("Behavior"), Description("Maximum value.  Zero indicates there are "+"no maximum value"),  Browsable(true)]
		public double maxValue
		{
			get{ return m_maxValue; }
			set{ m_maxValue=value; }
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
				// Only null resets to 0.00. An empty or non-decimal value leaves the previous text
				// in place.
				if (value != null) 
				{
					if (value != "")
					{
						StringValidation objStringVal = new StringValidation(this);

						if (objStringVal.IsDecimal(value)==true)
						{
							// TruncatePlaces is passed as the fourth argument. The other decimal
							// boxes pass 0 there.
							base.Text = objStringVal.FormatAsNumber(value,nDecimalPlaces,0,m_truncatePlaces);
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

			// Space is not in this list, so it reaches the checks below and is rejected.
			if (e.KeyChar==(char)8 || e.KeyChar==(char)3 || e.KeyChar==(char)22 ||
				e.KeyChar==(char)24)
			{
				//Backspace or space
				base.OnKeyPress(e);
			}
			else if (e.KeyChar==(char)13)
			{
				// Here the third argument is true, so Enter skips controls whose TabStop is false.
				// The path and text boxes pass false there.
				this.Parent.SelectNextControl(this,true,true,true,true);
				e.Handled=true;
			}
				//If integer
			else
			{
				try	{int intDummy = int.Parse(e.KeyChar.ToString());
						base.OnKeyPress(e);
					}
				catch
				{
					// Once a full stop is present, any key other than a digit or a minus is
					// blocked and flagged.
					if (this.Text.IndexOf(".",0,this.Text.Length)==-1)
					{
						//Allow full stop and minus only if we haven't got a full stop already
						if (e.KeyChar.ToString()=="." || e.KeyChar.ToString()=="-")
						{
							base.OnKeyPress(e);
						}
							//Not a valid character - don't press key and set error provider
						else
						{
							e.Handled=true;
							this.ErrorMessage.SetError(this,sERRORMSG);
						}
					}
					else if (e.KeyChar.ToString()!="-")
					{
						//Not a valid character - don't press key and set error provider
						e.Handled=true;
						this.ErrorMessage.SetError(this,sERRORMSG);
					}

				}

			}

		}

		protected override void OnLeave(EventArgs e)
		{
			StringValidation objStringVal=new StringValidation(this);

			// An empty result means the text could not be formatted. Blank text silently becomes
			// 0.00, while other text becomes 0.00 with the error and focus kept.
			if (objStringVal.FormatAsNumber(this.Text,nDecimalPlaces,0,m_truncatePlaces).Equals("")==true)
			{
				if (this.Text=="")
				{
					//Is ok to leave as blank
					this.Text="0.00";
				}
				else
				{
					// stop here and ensure we have the correctly formatted decimal
					this.Text="0.00";
					this.ErrorMessage.SetError(this,sERRORMSG);
					base.Focus();
				}
			}
			else
			{
				// Assigning through the Text setter formats the already formatted text again with
				// the same places.
				this.Text=objStringVal.FormatAsNumber(this.Text,nDecimalPlaces,0,m_truncatePlaces);
				//check if maxValue !=0 and ensure value doesn't exceed maximum
				if ( (m_maxValue>0) && (double.Parse(this.Text)>m_maxValue) )
				{
					ErrorMessage.SetError(this, "Value cannot be greater than " + m_maxValue.ToString());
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
