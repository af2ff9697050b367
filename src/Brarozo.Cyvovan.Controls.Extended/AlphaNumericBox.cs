namespace Brarozo.Cyvovan.Controls.Extended
{
	using System;
	using System.Windows.Forms;
  using System.ComponentModel;

  /// <summary>
  /// Text box that accepts ASCII letters, digits and space by key, with an error message the caller
  /// can replace.
  /// </summary>
  public class AlphaNumericBox : TextBox  
  {
    private System.Windows.Forms.ErrorProvider ErrorMessage;
    private System.ComponentModel.Container components = null;
    /// <summary>
    /// Not const, since ErrorString replaces it; every later error shows the new text.
    /// </summary>
    private string sERRORMSG = "Invalid character - must be a letter (a-z or A-Z) or number (1-9)";

    /// <summary>
    /// Constructor
    /// </summary>
    public AlphaNumericBox()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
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
    /// The text contain in the control 2
    /// </summary>
    [
    Browsable(true),
    DescriptionAttribute("The text contain in the control 2"),
    CategoryAttribute("Appearance"),
    ]
    public override string Text
    {
      get {return base.Text;}
      set{
        StringValidation bsv = new StringValidation(this);
        if(bsv.IsAlphaNumeric(value))
        {
          base.Text = value;
        }
        else
        {
          ErrorMessage.SetError(this, sERRORMSG);
          // Rejected text is still stored; the icon and refocus mark it.
          base.Text = value;
          this.Focus();
        }
      }
    }

    [
    Browsable(true),
    DescriptionAttribute("Error message to be displayed"),
    CategoryAttribute("Appearance"),
    DefaultValue(false),
    ]
    public string ErrorString  
    {
      get {return sERRORMSG;}
      set {sERRORMSG =  value;}
    }

    /// <summary>
    /// Validates key press
    /// </summary> 
    protected override void OnKeyPress(KeyPressEventArgs e)
    {
      // Cleared first so the icon reflects only the latest key.
      ErrorMessage.SetError(this, "");
      // backspace, space, ctrl-C, ctrl-V, ctrl-X, ctrl-Z, escape
      if(e.KeyChar == 8 || e.KeyChar == 32 || e.KeyChar == 3 || e.KeyChar == 22 || e.KeyChar == 24 || e.KeyChar == 27)
      {
        base.OnKeyPress(e);
        return;
      }
      // enter
      if (e.KeyChar == 13)
      {
          // Parent must be set; with tabStopOnly false a control without a tab stop can be
          // selected.
          this.Parent.SelectNextControl( this, true, false, true, true );
        e.Handled = true;
        return;
      }

      //alpha
      if(e.KeyChar >= 65 && e.KeyChar <= 90 || e.KeyChar >= 97 && e.KeyChar <= 122)
      {
        base.OnKeyPress(e);
        return;
      }
      else
      {
        //Numeric
        try
        {
          // A key int.Parse cannot read as a whole number throws, and the catch rejects it.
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
    }

    /// <summary>
    /// Validates entry on leaving the control
    /// </summary>
    /// <param name="e"></param>
    protected override void OnLeave(System.EventArgs e)
    {
      StringValidation bsv = new StringValidation(this);
      if(!bsv.IsAlphaNumeric(this.Text))
      {
        // Focus returns and base.OnLeave is skipped, so Leave is raised only for valid text.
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
