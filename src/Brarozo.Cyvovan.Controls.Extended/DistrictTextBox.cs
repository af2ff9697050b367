using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Summary description for DistrictTextBox.
	/// </summary>
	public class DistrictTextBox : System.Windows.Forms.TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;
		private System.ComponentModel.Container components = null;
		
		private const string sERRORMSG="Invalid district name";

		/// <summary>
		/// Adding itself to the container ties this box's disposal to the container's.
		/// </summary>
		public DistrictTextBox(System.ComponentModel.IContainer container)
		{
			container.Add(this);
			InitializeComponent();
		}

		public DistrictTextBox()
		{
			InitializeComponent();
		}

		[Category("Appearance"),
		Description("The district name"), Browsable(true)]
		public override string Text
		{
			get
			{
				return base.Text;
			}
			set
			{
				StringValidation objStringVal = new StringValidation(this);

				// An invalid name is still stored. Only the error icon and keeping focus mark it.
				if (objStringVal.IsValidDistrictName(value)==true)
				{
					base.Text = value;
				}
				else
				{
					this.ErrorMessage.SetError(this,sERRORMSG);
					base.Text = value;
					base.Focus();
				}
			}
		}

		
		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			//reset error provider
			this.ErrorMessage.SetError(this,"");

			StringValidation objStringVal=new StringValidation(this);

			//Backspace, space or ctrl X, ctrl C, etc
			if (e.KeyChar==(char)8 || e.KeyChar==(char)32 || e.KeyChar==(char)3 ||
				e.KeyChar==(char)22 || e.KeyChar==(char)24
				|| e.KeyChar==(char)27)
			{
				base.OnKeyPress(e);
			}
			else if (e.KeyChar==(char)13)
			{
				this.Parent.SelectNextControl(this,true,false,true,true);
				e.Handled=true;
			}
			//alphabetical characters
			else if ((e.KeyChar>=(char)65 && e.KeyChar<=(char)90) || 
				(e.KeyChar>=(char)97 && e.KeyChar<=(char)122) ||
				(e.KeyChar==(char)32) || (e.KeyChar==(char)38) || (e.KeyChar==(char)64))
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
					//Not a number - don't press key and set error provider
					e.Handled=true;
					this.ErrorMessage.SetError(this,sERRORMSG);
				}

			}

		}
		protected override void OnEnter(EventArgs e)
		{
			// Selecting all on entry makes typing replace the whole name.
			base.SelectAll();
			base.OnEnter(e);
		}

		protected override void OnLeave(EventArgs e)
		{
			StringValidation objStringVal = new StringValidation(this);
			if (objStringVal.IsValidDistrictName(this.Text)==false)
			{
				// An invalid name on leave clears the text, keeps focus and shows the error. Leave
				// is raised only for a valid name.
				this.Text = "";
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
		}
		#endregion


	}
}
