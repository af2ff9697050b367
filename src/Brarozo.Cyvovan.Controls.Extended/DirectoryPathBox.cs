using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Summary description for DirectoryPathBox.
	/// </summary>
	public class DirectoryPathBox : System.Windows.Forms.TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;
		private bool m_createDirectory = false;
		private bool m_directoryExists=false;
		
		private bool m_appendBackSlash=false;

		private const string ERROR_MESSAGE="Invalid directorypath - must be a letter (a-z or A-Z) "+
			"or number (0-9) or character : \\";
		
		public DirectoryPathBox()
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

		[Category("Appearance"),
		Description("Append trailing backslash?")]
		[Browsable(true)]
		public bool AppendBackSlash
		{
/// <summary>
/// Gets or Sets whether to append a trailing backslash to the directory path
/// </summary>
			get{ return m_appendBackSlash; }
			set{ m_appendBackSlash=value; }
		}

		/// <summary>
		/// Gets whether or not the directory exists
		/// </summary>
		public bool DirectoryExists
		{
			get{ return m_directoryExists; }
		}

		[Browsable(true)]
		[Category("Appearance"),	
		Description("Create directory if it doesn't exist?")]
		public bool CreateDirectory
		{
			/// <summary>
			/// Gets or Sets whether to create the directory if it doesn't exist
			/// </summary>
			get{ return m_createDirectory; }
			set{ m_createDirectory=value; }
		}

		/// <summary>
		/// Gets the maxiumu number of characters in the text
		/// </summary>
		public override int MaxLength
		{
			get{return base.MaxLength;}
			// The assigned value is ignored and 255 is always stored, so the limit cannot be
			// changed from the designer or from code.
			set{base.MaxLength=255;}
		}


		[Category("Appearance"),
		Description("The validated directorypath"), Browsable(true)]
		public override string Text
		{
			get
			{
				return base.Text;
			}
			set
			{
				// An empty value is ignored. The box keeps its current text, and DirectoryExists
				// keeps its last result.
				if (value !="")
				{
					StringValidation objStringVal = new StringValidation(this);
                    // DirectoryExists reflects only the last path checked here or on leave.
                    m_directoryExists = objStringVal.IsValidDirectoryPath(value);
					
					if (m_directoryExists==true)
					{
						ErrorMessage.SetError(this,"");
                        // The backslash is added only when the last character is not one, so
                        // repeated sets never double it.
                        if (m_appendBackSlash == true && value[value.Length - 1].Equals('\\') == false)
                        {
                            value = value + '\\';
                        }
                        base.Text = value;
					}
					else if (m_createDirectory==true)
					{
						// Directory.CreateDirectory throws for a malformed path or missing
						// permission, and the exception reaches the caller. A directory that
						// already exists leaves the flag false.
						if (System.IO.Directory.Exists(value)==false)
						{
							//Create Directory
							System.IO.Directory.CreateDirectory(value);
							m_directoryExists=true;
						}

                        if (m_appendBackSlash == true && value[value.Length - 1].Equals('\\') == false)
                        {
                            value = value + '\\';
                        }
						base.Text=value;
					}
					else
					{
						// The value is still stored and focus kept, so the user can correct the
						// path in place.
						this.ErrorMessage.SetError(this,"Could not find directory '"+value+"'");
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
				|| e.KeyChar==(char)58 || e.KeyChar==(char)92)//58=:, 92=\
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
                m_directoryExists = objStringVal.IsValidDirectoryPath(this.Text);
				//if directory doesn't exist...
				if (m_directoryExists==false)
				{
					//may need to create directory
					if (m_createDirectory==true)
					{
						//create directory if it doesn't currently exist
						if (System.IO.Directory.Exists(this.Text)==false)
						{
							try
							{
								System.IO.Directory.CreateDirectory(this.Text);
								m_directoryExists=true;
							}
							catch (Exception)
							{
								this.ErrorMessage.SetError(this,"Could not create directory '"+this.Text+"'");
								base.OnLeave (e);
								return;
							}
						}

						//Append backslash?
						if (m_appendBackSlash==true
							&& this.Text[this.Text.Length-1].Equals('\\')==false)
						{
							// This goes through the Text setter again, so the path is rechecked
							// and the backslash rule applied there as well.
							this.Text = this.Text + '\\';
						}
						// The Leave event is raised on this path as on the other branches.
						base.OnLeave (e);
						return;
					}
					else
					{
						//directory not found and not creating directory
						this.ErrorMessage.SetError(this,"Could not find directory '"+this.Text+"'");
						base.OnLeave (e);
						return;
					}
				}
				//else, directory exists so may need to append a back slash...
				else
				{
					this.ErrorMessage.SetError(this,"");
					//Append backslash?
					if (m_appendBackSlash==true
						&& this.Text[this.Text.Length-1].Equals('\\')==false)
					{
						this.Text = this.Text + '\\';
					}
					base.OnLeave (e);
					return;
				}
			}

			//must be blank
			base.OnLeave (e);
		}
	}
}
