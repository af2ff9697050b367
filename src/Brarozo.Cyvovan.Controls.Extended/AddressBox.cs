namespace Brarozo.Cyvovan.Controls.Extended
{
	using System;
	using System.ComponentModel;
	using System.Windows.Forms;

  /// <summary>
	/// Text box for address lines.
	/// </summary>
  public class AddressBox : TextBox
	{
    //Component level error providers
    private const string sERRORMSG = "Invalid character - must be a letter (a-z or A-Z) or number (1-9) or characters (.-')";

		public System.Windows.Forms.ErrorProvider ErrorMessage;
		private System.ComponentModel.Container components = null;

		/// <summary>
    /// Constructor
    /// </summary>
    public AddressBox()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
      base.Text = "";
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
			this.ErrorMessage = new System.Windows.Forms.ErrorProvider();
		}
    #endregion


    /// <summary>
    /// The text contained in the control.
    /// </summary>
    [
    Browsable(true),
    DescriptionAttribute("The text contained in the control."),
    CategoryAttribute("Appearance"),
    ]
    public override string Text
    {
      get {return base.Text;}
      set{
        StringValidation bsv = new StringValidation(this);
        if(bsv.IsAddress(value))
        {
          ErrorMessage.SetError(this, "");
          base.Text = value;
        }
        else
        {
          ErrorMessage.SetError(this, sERRORMSG);
          // Invalid text is stored anyway; only the error icon and focus show it was rejected.
          base.Text = value;
          this.Focus();
        }
      }
    }

    /// <summary>
    /// Validates key press entries
    /// </summary> 
    /// <param name="e"></param>
    protected override void OnKeyPress(KeyPressEventArgs e)
		{
      // Each key clears the icon first, so it only ever reflects the latest key.
      ErrorMessage.SetError(this, "");
			// backspace, space, ctrl-C, ctrl-V, ctrl-X, ctrl-Z, escape
			if(e.KeyChar == 8 || e.KeyChar == 32 || e.KeyChar == 3 || e.KeyChar == 22 || e.KeyChar == 24 || e.KeyChar == 27)
			{
				// Ctrl-V passes here, so pasted text is checked only when the box is left.
				base.OnKeyPress(e);
				return;
			}
      // enter
      if (e.KeyChar == 13)
      {
        this.Parent.SelectNextControl( this, true, false, true, true );
        e.Handled = true;
        return;
      }
      //characters
			if(e.KeyChar >= 65 && e.KeyChar <= 90 || e.KeyChar >= 97 && e.KeyChar <= 122)
			{
				// Only ASCII A-Z and a-z count as letters, by code range; accented letters fall
				// through to the digit test and are rejected.
				base.OnKeyPress(e);
				return;
			}
			//numeric
			try
			{
				// Digits are found by letting int.Parse throw on anything it cannot read as a
				// whole number; the catch then allows full stop, hyphen, ampersand and apostrophe.
				int.Parse(e.KeyChar.ToString());
				base.OnKeyPress(e);
				return;
			}
			catch
			{
        if(e.KeyChar.ToString() == "." ||
           e.KeyChar.ToString() == "-" ||
           e.KeyChar.ToString() == "&" ||
           e.KeyChar.ToString() == "'" )
        {
          base.OnKeyPress(e);
        }
        else
        {
          e.Handled = true;
          ErrorMessage.SetError(this, sERRORMSG);
        }
			}
		}

    /// <summary>
    /// Selects all the text when control is entered
    /// </summary>
    /// <param name="e"></param>
    protected override void OnEnter(EventArgs e)
    {
      // Selecting everything on entry makes the first typed key replace the whole line.
      this.SelectAll();
      base.OnEnter(e);
    }

    /// <summary>
    /// Validates text entered when control is exit
    /// </summary>
    /// <param name="e"></param>
    protected override void OnLeave(System.EventArgs e)
    {
      StringValidation bsv = new StringValidation(this);
      if(!bsv.IsAddress(this.Text))
      {
        // Focus is pulled back and base.OnLeave skipped, so Leave is raised only for a valid
        // address.
        this.Focus();
        ErrorMessage.SetError(this, sERRORMSG);
        return;
      }
      else
      {
        ErrorMessage.SetError(this, "");
        base.OnLeave(e);
      }
    }

	}
}
