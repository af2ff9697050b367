using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// Text box for UK postcodes, limited to eight characters, the length of the longest pattern,
	/// AANA NAA.
	/// </summary>
	public class PostcodeBox : System.Windows.Forms.TextBox
	{
		private System.Windows.Forms.ErrorProvider ErrorMessage;

		private string ERROR_MESSAGE = "Invalid post code - must be in the format AN NAA, ANN NAA, AAN NAA, AANN NAA, ANA NAA, AANA NAA";

		public PostcodeBox()
		{				
			this.InitializeComponent();

			// An empty string is stored by the setter without any validation.
			this.Text = "";
			this.MaxLength = 8;				
		}

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
			this.ErrorMessage.DataMember = null;
		}
		#endregion

		/// <summary>
		/// Postcodes property overridden to allow for validation and correct case.
		/// </summary>
		[DescriptionAttribute("The formatted postcode")]
		[CategoryAttribute("Appearance")]
		[Browsable(true)]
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
					// Validation and storage use the trimmed value; an invalid value is kept
					// untrimmed, with the icon showing.
					if (Validation.IsPostCode(value.Trim()))
					{
						base.Text = value.Trim();
						ErrorMessage.SetError(this, "");
					}
					else
					{
						ErrorMessage.SetError(this, ERROR_MESSAGE);
						base.Text = value;
						base.Focus();
					}
				}
				else
				{
					// Null is ignored and the current text is kept.
					if (value == "")
					{
						base.Text = value;
					}
				}
			}
		}

		/// <summary>
		/// Postcodes control maxlength overridden to set to exactly 8.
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
		/// OnKeyPress event overridden to provide filter and validation functionality 
		/// for postcode formats (SW12 9TZ).
		/// </summary>
		/// <param name="e">KeyPress Event Arguments.</param>
		protected override void OnKeyPress(System.Windows.Forms.KeyPressEventArgs e)
		{
			ErrorMessage.SetError(this, "");

			// Check the incoming keychar, only allow numbers, spaces and characters			
			if ((e.KeyChar == (char)8 || e.KeyChar == (char)' ' || e.KeyChar == (char)3 || e.KeyChar == (char)22 || e.KeyChar == (char)24 || e.KeyChar == (char)27))				
			{
				// Backspace, space, Ctrl+C (3), Ctrl+V (22), Ctrl+X (24) and Escape (27) pass
				// unfiltered.
				base.OnKeyPress(e);
			}
			else if (e.KeyChar == '\r')
			{
				// Unlike the other boxes, this one moves only to controls that are tab stops.
				this.Parent.SelectNextControl(this, true, true, true, true);
				e.Handled = true;
			}
			else
			{
				// Any letter or digit, Unicode included, is accepted at any position; the postcode
				// pattern is checked only when the text is set and on leaving.
				if(Char.IsLetterOrDigit(e.KeyChar))
				{
					base.OnKeyPress(e);
				}
				else
				{
					e.Handled = true;
					ErrorMessage.SetError(this, ERROR_MESSAGE);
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
			// Do the basic validation checking			
			if (this.Text != "")
			{
				StringValidation Validation = new StringValidation(this);				
				// An invalid postcode shows the icon but does not pull focus back; Leave is raised
				// for a valid or empty value.
				if (!Validation.IsPostCode(this.Text))
				{
					ErrorMessage.SetError(this, ERROR_MESSAGE);
				}
				else
				{
					ErrorMessage.SetError(this, "");
					base.OnLeave (e);
				}
			}
			else
			{
				base.OnLeave (e);
			}
		}
	}
}
