using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Text box for sort codes in the form 00-00-00: digits and dashes are typed, then checked and
	/// formatted.
	/// </summary>
	public class SortCodeBox : System.Windows.Forms.TextBox
	{
		private const string sERRORMSG = "Invalid sort code - must be numbers (0-9) or character (-)";

		private System.Windows.Forms.ErrorProvider ErrorMessage;

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public SortCodeBox()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

			// Set certain standard attributes.			
			this.Text = "";
			// Eight characters fit six digits and two dashes.
			this.MaxLength = 8;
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
		/// Sort code control maxlength overridden to set to exactly 8.
		/// </summary>
		public override int MaxLength
		{
			get
			{
				return base.MaxLength;
			}

			set
			{
				// The assigned value is ignored, so the limit always stays at 8.
				base.MaxLength = 8;
			}
		}

		/// <summary>
		/// Sortcodes property overridden to allow for validation and correct case 
		/// 00-00-00.
		/// </summary>
		[Browsable(true)]
		[CategoryAttribute("Appearance")]
		[DescriptionAttribute("The formatted Sort code")]
		public override string Text
		{
			get
			{
				return base.Text;
			}
			set
			{
				if (value != "" && value != null)
				{
					StringValidation Validation = new StringValidation(this);
					if (Validation.IsSortCode(value.Trim()))
					{
						// Only a valid, trimmed value is formatted; the output of FormatSortCode
						// is stored without a further check.
						base.Text = Validation.FormatSortCode(value.Trim());
						ErrorMessage.SetError(this, "");
					}
					else
					{
						ErrorMessage.SetError(this, sERRORMSG);
						base.Text = value;
						base.Focus();
					}
				}
				else
				{
					// Null and empty are stored directly, and any shown error icon is left as it
					// is.
					base.Text = value;
				}

			}
		}

		/// <summary>
		/// OnKeyPress event overridden to provide filter and validation functionality  
		/// for sort code formats (00-00-00).
		/// </summary>
		/// <param name="e">KeyPress Event Arguments.</param>
		protected override void OnKeyPress(System.Windows.Forms.KeyPressEventArgs e)
		{
			this.ErrorMessage.SetError(this, "");

			// Check the incoming keychar, only allow numbers and a dash char
			if ((e.KeyChar == (char)8 || e.KeyChar == (char)3 || e.KeyChar == (char)22 || e.KeyChar == (char)24 || e.KeyChar == (char)27))
			{
				// Backspace (8), Ctrl+C (3), Ctrl+V (22), Ctrl+X (24) and Escape (27) pass
				// unfiltered.
				base.OnKeyPress(e);
			}
			else if (e.KeyChar == '\r')
			{
				this.Parent.SelectNextControl(this, true, false, true, true); 
				e.Handled = true;
			}
			else
			{
				try
				{
					// Apart from digits, '-' is the only key allowed, in any number and position;
					// the layout is checked only on leaving.
					int.Parse(e.KeyChar.ToString());
					base.OnKeyPress(e);
				}
				catch
				{
					if (e.KeyChar != '-')
					{
						e.Handled = true;
						this.ErrorMessage.SetError(this, sERRORMSG);
					}
					else
					{
						base.OnKeyPress(e);
					}
				}
			}
		}

		/// <summary>
		/// OnLeave event overridden to provide last minute validation. Not much is 
		/// required because KeyPress has already done the validation work.
		/// </summary>
		/// <param name="e">Event Arguments</param>
		protected override void OnLeave(System.EventArgs e)
		{
			// Do the basic validation
			if (this.Text != "")
			{
				StringValidation Validation = new StringValidation(this);
				// Unlike in the setter, the text is checked here without trimming.
				if (!Validation.IsSortCode(this.Text))
				{
					this.Focus();
					this.ErrorMessage.SetError(this, sERRORMSG);
				}
				else
				{
					// Assigning through the overriding setter validates the formatted text once
					// more before it is stored.
					this.Text = Validation.FormatSortCode(this.Text);
					this.ErrorMessage.SetError(this, "");
					base.OnLeave(e);
				}
			}
			else
			{
				// An empty box raises Leave without any check.
				base.OnLeave (e);
			}
		}
	}
}
