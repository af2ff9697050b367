namespace Brarozo.Cyvovan.Controls.Extended
{
	using System;
	using System.ComponentModel;
	using System.Windows.Forms;

  /// <summary>
	/// Text box for bank account numbers.
	/// </summary>
  public class AccountNoBox : TextBox
	{
    //Component level error providers
    private const string sERRORMSG = "Invalid account number - must be numbers (0-9)";

		private System.Windows.Forms.ErrorProvider ErrorMessage;
		private System.ComponentModel.Container components = null;

		/// <summary>
    /// Constructor
    /// </summary>
    public AccountNoBox()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
      base.Text = "";
      // The limit is fixed at 8 characters; the MaxLength override below holds it there.
      base.MaxLength = 8;
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if ( disposing )
			{
				if ( components != null ) 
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
			// 
			// ErrorMessage
			// 
			this.ErrorMessage.DataMember = null;
		}
    #endregion

    /// <summary>
    /// Maximum length of text in the textbox
    /// </summary>
    public override int MaxLength 
    {
      get {return base.MaxLength;}
      set {  
             // Any value assigned is discarded and the limit reset to 8, so designer or caller
             // settings have no effect.
             base.MaxLength = 8;
           }
    }

    /// <summary>
    /// The text contain in the control 2
    /// </summary>
    [
    Browsable(true),
    DescriptionAttribute("The formatted Bank account number"),
    CategoryAttribute("Appearance"),
    ]
    public override string Text
    {
      get {return base.Text;}
      set{//if not empty
        // Null and empty go straight to the base setter with no validation and no change to the
        // error icon.
        if(value != "" && value != null)
        {
          StringValidation bsv = new StringValidation(this);
          if(bsv.IsAccountNo(value.Trim()))
          { 
            // Valid input is stored in the form FormatAsAccountNo returns, not as typed.
            base.Text = bsv.FormatAsAccountNo(value.Trim());
            ErrorMessage.SetError(this, "");
          }
          else if(value.Trim()== "")
          {
            // Whitespace-only input lands here unless IsAccountNo accepts an empty string, and is
            // stored as empty with no error.
            base.Text = value.Trim();
            ErrorMessage.SetError(this, "");
          }
          else
          {
            ErrorMessage.SetError(this, sERRORMSG);
            // Invalid text is still stored, untrimmed, so a set Text is no proof of a valid
            // number.
            base.Text = value;
            this.Focus();
          }
        }
        else
          base.Text = value;
      }
    }

    /// <summary>
    /// Validates key press
    /// </summary> 
    protected override void OnKeyPress(KeyPressEventArgs e)
		{
      ErrorMessage.SetError(this, "");
			// backspace, ctrl-C, ctrl-V, ctrl-X, ctrl-Z, escape
			if(e.KeyChar == 8 || e.KeyChar == 3 || e.KeyChar == 22 || e.KeyChar == 24 || e.KeyChar == 27)
			{
				base.OnKeyPress(e);
				return;
			}
			// enter
			if (e.KeyChar == 13)
			{
          // Enter moves focus instead of inserting a character. Parent must be set, and with
          // tabStopOnly false a control without a tab stop can be chosen.
          this.Parent.SelectNextControl( this, true, false, true, true );
				e.Handled = true;
				return;
			}
			//Numeric
			try
			{
				// Only a key int.Parse reads as a whole number gets through; anything else throws
				// and is rejected in the catch.
				int.Parse(e.KeyChar.ToString());
				base.OnKeyPress(e);
				return;
			}
			catch
			{
        e.Handled = true;
        ErrorMessage.SetError(this, sERRORMSG);
			}
		}

    /// <summary>
    /// Checks format of entry after leaving control
    /// </summary>
    /// <param name="e">Event args</param>
    protected override void OnLeave(System.EventArgs e)
		{
      if(this.Text != "")
      {
        StringValidation bsv = new StringValidation(this);
        if(!bsv.IsAccountNo(this.Text))
        {
          // Focus returns here and base.OnLeave is skipped, so Leave is raised only for a valid
          // number.
          this.Focus();
          ErrorMessage.SetError(this, sERRORMSG);
          return;
        }
        else
        {
          // Assigning through Text runs the setter, so the formatted value is trimmed, checked and
          // formatted once more.
          this.Text = bsv.FormatAsAccountNo(this.Text);
          ErrorMessage.SetError(this, "");
          base.OnLeave(e);
        }
      }
      else
      {
        base.OnLeave(e);
      }
    }


		
	}
}
