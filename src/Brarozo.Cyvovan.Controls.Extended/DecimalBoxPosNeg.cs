using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Summary description for DecimalBoxPosNeg.
	/// </summary>
	public class DecimalBoxPosNeg : System.Windows.Forms.TextBox
	{
		/// <summary>
		/// Created once per box and used only to show or clear the error icon beside this field.
		/// </summary>
		private System.Windows.Forms.ErrorProvider ErrorMessage;
		private System.ComponentModel.Container components = null;
		private int nDecimalPlaces=2;

		private const string sERRORMSG="Invalid decimal value - must be a decimal number (eg: 1.23)";

		public DecimalBoxPosNeg()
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

		[Category("Appearance"), Description("Format Extensions replaces Format gets "+"sets display Formats"),  Browsable(true)]
		public int DecimalPlaces
		{
			get{ return nDecimalPlaces; }
			set{ nDecimalPlaces=value; }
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
				// Reset to 0.00 first, so a null, empty or non-decimal value leaves the box
				// showing zero rather than its previous text.
				base.Text="0.00";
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
			}
		}
		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			//reset error provider
			this.ErrorMessage.SetError(this,"");

			// Backspace and the copy, paste and cut keys pass through. Enter (13) moves focus to
			// the next control instead of being typed.
			if (e.KeyChar==(char)8 || e.KeyChar==(char)3 || e.KeyChar==(char)22 || e.KeyChar==(char)24)
			{
				base.OnKeyPress(e);
			}
			else if (e.KeyChar==(char)13)
			{
				this.Parent.SelectNextControl(this,true,false,true,true);
				e.Handled=true;
			}
			//If integer
			else
			{
				// Only a digit parses, and it is typed. Any other key throws and is judged in the
				// catch block.
				try	{int intDummy = int.Parse(e.KeyChar.ToString());
						base.OnKeyPress(e);
				}
				catch{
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

			// Assigning through the overridden Text setter means a result that is not a decimal
			// ends up shown as 0.00.
			this.Text=this.Text=objStringVal.FormatAsNumber(this.Text,nDecimalPlaces,0,0);
			this.ErrorMessage.SetError(this,"");
			base.OnLeave (e);
		}

	}
}
