namespace Brarozo.Cyvovan.Controls.Extended
{
	using System;
	using System.ComponentModel;
	using System.Windows.Forms;

  /// <summary>
	/// Text box for building society account numbers.
	/// </summary>
  public class BSocAccountNoBox : TextBox
	{
    //Component level error providers
    private const string sERRORMSG = "Invalid account number - must be number (0-9) or character a-z A-Z & ' * , . - ( )";

		private System.Windows.Forms.ErrorProvider ErrorMessage;

		/// <summary>
    /// Constructor
    /// </summary>
    public BSocAccountNoBox()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
      base.Text = "";
      // Fixed at 18; the MaxLength override discards any other value.
      base.MaxLength = 18;
		}

		#region Component Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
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
             base.MaxLength = 18;
           }
    }

    /// <summary>
    /// The text contain in the control 2
    /// </summary>
    [
    Browsable(true),
    DescriptionAttribute("The formatted BSoc account number"),
    CategoryAttribute("Appearance"),
    ]
    public override string Text
    {
      // Reads come back trimmed, so spaces typed at either end are invisible to callers and to
      // OnLeave.
      get {return base.Text.Trim();}
      set{//if not empty
        // Null and empty both store an empty string.
        if(value != "" && value != null)
        {
          StringValidation bsv = new StringValidation(this);
          if(bsv.IsBSocAccountNo(value.Trim()))
          { 
            base.Text = value.Trim();
            ErrorMessage.SetError(this, "");
          }
          else
          {
            ErrorMessage.SetError(this, sERRORMSG);
            // Rejected text is still stored, trimmed; the icon and refocus mark it.
            base.Text = value.Trim();
            this.Focus();
          }
        }
        else
        {
          base.Text = "";
        }
      }
    }

    /// <summary>
    /// Validates key press
    /// </summary> 
    protected override void OnKeyPress(KeyPressEventArgs e)
		{
      ErrorMessage.SetError(this, "");
			// backspace, ctrl-C, ctrl-V, ctrl-X, ctrl-Z, escape, space
			if(e.KeyChar == 8 || e.KeyChar == 3 || e.KeyChar == 22 || e.KeyChar == 24 || e.KeyChar == 27 || e.KeyChar == ' ')
			{
				// Space is allowed here; spaces at either end are dropped by the getter.
				base.OnKeyPress(e);
				return;
			}
			// enter
			if (e.KeyChar == 13)
			{
          // Enter moves focus instead of inserting a character; Parent must be set.
          this.Parent.SelectNextControl( this, true, false, true, true );
				e.Handled = true;
				return;
			}
      //Numeric
      try
      {
        // A digit passes here; any other key throws and falls to the catch.
        int.Parse(e.KeyChar.ToString());
        base.OnKeyPress(e);
      }
      catch
      {
        // Char.IsLetter and Char.IsNumber accept any Unicode letter or number, not only ASCII, so
        // this box takes more than the other boxes.
        if(System.Char.IsLetter(e.KeyChar) ||
           System.Char.IsNumber(e.KeyChar) ||
           e.KeyChar == '&' ||
           e.KeyChar.ToString() == "'" ||
           e.KeyChar == '*' ||
           e.KeyChar == ',' ||
           e.KeyChar == '.' ||
           e.KeyChar == '-' ||
           e.KeyChar == '(' ||
           e.KeyChar == ')')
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
    /// Checks entry after control is exit
    /// </summary>
    /// <param name="e"></param>
    protected override void OnLeave(System.EventArgs e)
    {
      if(this.Text != "")
      {
        StringValidation bsv = new StringValidation(this);
        // this.Text is already trimmed, so the check sees no edge spaces.
        if(!bsv.IsBSocAccountNo(this.Text))
        {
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
      else
      {
        base.OnLeave(e);
      }
    }

	}
}
