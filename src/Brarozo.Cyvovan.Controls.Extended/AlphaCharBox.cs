namespace Brarozo.Cyvovan.Controls.Extended
{
	using System;
	using System.ComponentModel;
	using System.Windows.Forms;

  /// <summary>
	/// Text box that accepts letters and a few punctuation characters.
	/// </summary>
  public class AlphaCharBox : TextBox
  {
    //Component level error providers
    private const string sERRORMSG = "Invalid character - must be a letter (a-z or A-Z) or character (. , @ -)";

    public System.Windows.Forms.ErrorProvider ErrorMessage;
    private System.ComponentModel.Container components = null;

    /// <summary>
    /// Constructor
    /// </summary>
    public AlphaCharBox()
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
    /// The text contain in the control.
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
        if(bsv.IsAlphaChar(value))
        {
          ErrorMessage.SetError(this, "");
          base.Text = value;
        }
        else
        {
          ErrorMessage.SetError(this, sERRORMSG);
          // Rejected text is still stored; only the icon and refocus mark it.
          base.Text = value;
          this.Focus();
        }
      }
    }

    /// <summary>
    /// Validates key presses
    /// </summary> 
    protected override void OnKeyPress(KeyPressEventArgs e)
    {
      // Cleared first so the icon reflects only the latest key.
      ErrorMessage.SetError(this, "");
      // backspace, space, ctrl-C, ctrl-V, ctrl-X, ctrl-Z, escape
      if(e.KeyChar == 8 || e.KeyChar == 32 || e.KeyChar == 3 || e.KeyChar == 22 || e.KeyChar == 24 || e.KeyChar == 27)
      {
        // Space and the editing keys pass unchecked; ctrl-V lets pasted text in, which is checked
        // only on leave.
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
      //alpha
      if(e.KeyChar >= 65 && e.KeyChar <= 90 || e.KeyChar >= 97 && e.KeyChar <= 122)
      {
        // Only ASCII letters, by code ranges 65-90 and 97-122; accented letters are rejected.
        base.OnKeyPress(e);
        return;
      }
      else
      {
        // Digits are not allowed in this box; besides letters and space only these four marks
        // pass.
        if(e.KeyChar.ToString() == "@" ||
          e.KeyChar.ToString() == "." ||
          e.KeyChar.ToString() == "," ||
          e.KeyChar.ToString() == "-")
        {
          base.OnKeyPress(e);
          return;
        }
        else
        {
          e.Handled = true;
          ErrorMessage.SetError(this, sERRORMSG);
        }
      }
    }

    /// <summary>
    /// Selects all the text on entry
    /// </summary>
    /// <param name="e"></param>
    protected override void OnEnter(EventArgs e)
    {
      // Selecting all on entry lets the first key replace the value.
      this.SelectAll();
      base.OnEnter(e);
    }
    
    /// <summary>
    /// Validates entry on leaving the control
    /// </summary>
    /// <param name="e"></param>
    protected override void OnLeave(System.EventArgs e)
    {
      StringValidation bsv = new StringValidation(this);
      if(!bsv.IsAlphaChar(this.Text))
      {
        // Keeping focus and skipping base.OnLeave means Leave is raised only for valid text.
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
