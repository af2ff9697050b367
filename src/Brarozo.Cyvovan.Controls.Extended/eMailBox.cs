using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Summary description for eMailBox.
	/// </summary>
	public class eMailBox : System.Windows.Forms.TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;
		private System.ComponentModel.Container components = null;

		private const string sERRORMSG="Invalid email address - must be in a valid email "+
			"format (eg: someone@company.co.uk)";

		public eMailBox()
		{
			InitializeComponent();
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

		[Category("Appearance"),
		Description("The text contain in the control"), Browsable(true)]
		public override string Text
		{
			get
			{
				return base.Text;
			}
			set
			{
				// Both branches store the value unchanged. The address is judged only on leave.
				StringValidation objStringVal = new StringValidation(this);

				if (objStringVal.IsEmail(value)==true)
				{
					//form with a good value - no error provider
					base.Text = value;
				}
				else
				{
					//form with a bad value
					base.Text = value;
				}
			}
		}

		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			//reset error provider
			this.ErrorMessage.SetError(this,"");

			//...or ctrl X, ctrl C, etc
			if (e.KeyChar==(char)8 || e.KeyChar==(char)3 || e.KeyChar==(char)22 ||
				e.KeyChar==(char)24)
			{
				base.OnKeyPress(e);
			}
			else if (e.KeyChar==(char)13)
			{
				this.Parent.SelectNextControl(this,true,false,true,true);
				e.Handled=true;
			}
			//alphabetical characters
			else if (e.KeyChar>=(char)65 && e.KeyChar<=(char)122)
			{
				base.OnKeyPress(e);
			}
			//Allow Dash
			else if (e.KeyChar==(char)45)
			{
				base.OnKeyPress(e);
			}
			else
			{
				//If integer
				try	{int intDummy = int.Parse(e.KeyChar.ToString());
						base.OnKeyPress(e);
				}
				catch{
					// Before an @ is typed, only @ and a full stop get past here. After it, a full
					// stop or dash is accepted and a second @ is rejected.
					if (this.Text.IndexOf("@",0,this.Text.Length)==-1 && e.KeyChar!=(char)46)
					{
						//@ not found
						if (e.KeyChar.ToString()=="@")
						{
							base.OnKeyPress(e);
						}
						else
						{
							//Not a valid character - don't press key and set error provider
							e.Handled=true;
							this.ErrorMessage.SetError(this,sERRORMSG);
						}
					}
					else
					{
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

				}

			}

		}
		protected override void OnLeave(EventArgs e)
		{
			StringValidation objStringVal = new StringValidation(this);
			// An invalid address keeps focus and shows the error. Leave is raised only when
			// IsEmail accepts the text.
			if (objStringVal.IsEmail(this.Text)==false)
			{
				base.Focus();
				this.ErrorMessage.SetError(this,sERRORMSG);
			}
			else
			{
				this.ErrorMessage.SetError(this,"");
				base.OnLeave (e);
			}

		}
		/// <summary>
		/// Text is not selected on entry; Enter handlers on this box are raised.
		/// </summary>
		protected override void OnEnter(EventArgs e)
		{
			base.OnEnter(e);
		}

	}
}
