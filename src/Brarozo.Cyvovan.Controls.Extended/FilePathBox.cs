using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Summary description for FilePathBox.
	/// </summary>
	public class FilePathBox : System.Windows.Forms.TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;
		private bool m_fileExists=false;

		private const string ERROR_MESSAGE="Invalid filepath - must be a letter (a-z or A-Z) "+
			"or number (0-9) or character : \\ .";

		public FilePathBox()
		{
			InitializeComponent();
			this.Text="";
			this.MaxLength=255;
		}

		private void InitializeComponent()
		{
			this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
			this.ErrorMessage.DataMember = null;
		}

		/// <summary>
		/// Returns true or false as to whether the file exists or not
		/// </summary>
		public bool FileExists
		{
			get
			{
				return m_fileExists;
			}
		}

		/// <summary>
		/// Gets the maxiumu number of characters in the text
		/// </summary>
		public override int MaxLength
		{
			get{return base.MaxLength;}
			// The assigned value is ignored and 255 is always stored.
			set{base.MaxLength=255;}
		}


		[Category("Appearance"),
		Description("The validated filepath"), Browsable(true)]
		public override string Text
		{
			get
			{
				return base.Text;
			}
			set
			{
				// An empty value is ignored. FileExists keeps its last result.
				if (value !="")
				{
					StringValidation objStringVal = new StringValidation(this);

					// FileExists is whatever IsValidFilePath returned for the last path checked
					// here or on leave.
					m_fileExists=objStringVal.IsValidFilePath(value);

					if (m_fileExists==true)
					{
						this.ErrorMessage.SetError(this,"");
						base.Text=value;
					}
					else
					{
						this.ErrorMessage.SetError(this,"Could not find file '"+value+"'");
						base.Text=value;
						base.Focus();
					}
				}

			}
		}

		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			//reset error provider
			this.ErrorMessage.SetError(this,"");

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
			else if (Char.IsLetterOrDigit(e.KeyChar)==true 
				|| e.KeyChar==(char)58 || e.KeyChar==(char)92 || e.KeyChar==(char)46)//58=:, 92=\,46=.
			{
				base.OnKeyPress(e);
			}
			else
			{
				e.Handled=true;
				this.ErrorMessage.SetError(this,ERROR_MESSAGE);

			}

		}
		protected override void OnLeave(EventArgs e)
		{
			//reset error prov
			this.ErrorMessage.SetError(this,"");
			if (this.Text!="")
			{
				StringValidation objStringVal = new StringValidation(this);
				m_fileExists=objStringVal.IsValidFilePath(this.Text);
				// A missing file only shows the error here. Focus is not held, and Leave is raised
				// either way.
				if (m_fileExists==false)
				{
					//Couldn't find file so give Error
					this.ErrorMessage.SetError(this,"Could not find file '"+this.Text+"'");
					base.OnLeave (e);
					return;
				}
				else
				{
					this.ErrorMessage.SetError(this,"");
					base.OnLeave (e);
					return;
				}
			}

			//must be blank
			base.OnLeave (e);

		}
	}
}
