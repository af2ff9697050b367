/*
 * Restricts a text box to letters and hyphens, with full stops allowed by default and apostrophes
 * as an option. OnKeyPress filters each typed key using both the Apostrophe and FullStop flags.
 * The Text setter and OnLeave check the whole text with StringValidation's IsAlphaChar or
 * IsAlphaCharApostrophe, chosen by Apostrophe alone. A failed check shows a message through the
 * error provider and pulls focus back, but it keeps the text. Leaving the control always ends by
 * trimming the text, which passes through the Text setter again.
 */
namespace Brarozo.Cyvovan.Controls.Extended
{
	using System;
	using System.ComponentModel;
	using System.Windows.Forms;

  /// <summary>
	/// Text box that accepts letters, full stops and hyphens.
	/// </summary>
  public class AlphaFullStop : TextBox
  {
    //Component level error providers
    private const string sERRORMSG = "Invalid character - must be a letter (a-z or A-Z) or character (.-)";
    /// <summary>
    /// Used in place of sERRORMSG while Apostrophe is on, except when a full stop is refused.
    /// </summary>
    private const string sERRORMSGAPOSTROPHE = "Invalid character - must be a letter (a-z or A-Z) or character (.-')";

    public System.Windows.Forms.ErrorProvider ErrorMessage;
    private System.ComponentModel.Container components = null;
    private bool bMoveToNext = true;
    private bool m_Apostrophe = false;
    /// <summary>
    /// Consulted only in OnKeyPress: turning it off blocks typing '.', but text set through Text is
    /// checked without regard to it.
    /// </summary>
    private bool m_FullStop = true;

    /// <summary>
    /// Constructor
    /// </summary>
    public AlphaFullStop()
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
      set
      {
        StringValidation bsv = new StringValidation(this);
        // Null is checked as an empty string yet stored as given; the text is stored whether or
        // not the check passes.
        if(m_Apostrophe)
        {
          if(!bsv.IsAlphaCharApostrophe(value ?? ""))
          {
            ErrorMessage.SetError(this, sERRORMSGAPOSTROPHE);
            base.Text = value;
            this.Focus();
          }
          else
          {
            ErrorMessage.SetError(this, "");
            base.Text = value;
          }
        }
        else
        {
          if(!bsv.IsAlphaChar(value ?? ""))
          {
            ErrorMessage.SetError(this, sERRORMSG);
            base.Text = value;
            this.Focus();
          }
          else
          {
            ErrorMessage.SetError(this, "");
            base.Text = value;
          }
        }
      }
    }

    [
    Browsable(true),
    DescriptionAttribute("Does the select move to the next control on 'Enter'?"),
    CategoryAttribute("Action"),
    ]
    public bool MoveToNext 
    {
      get {return bMoveToNext;}
      set {bMoveToNext = value;}
    }

    [
    Browsable(true),
    DescriptionAttribute("Does the control accept Apostrophes?"),
    CategoryAttribute("Apostrophe"),
    ]
    public bool Apostrophe  
    {
      get {return m_Apostrophe;}
      set {m_Apostrophe = value;}
    }

    public bool FullStop  
    {
      get {return m_FullStop;}
      set {m_FullStop = value;}
    }

    /// <summary>
    /// Validates key press
    /// </summary> 
    protected override void OnKeyPress(KeyPressEventArgs e)
		{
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
        // Enter is always marked handled, so it never inserts a character; focus moves only when
        // MoveToNext is on.
        if (bMoveToNext)
          this.Parent.SelectNextControl( this, true, false, true, true );
        e.Handled = true;
        return;
      }
    	//characters
			if(e.KeyChar >= 65 && e.KeyChar <= 90 || e.KeyChar >= 97 && e.KeyChar <= 122)
			{
				base.OnKeyPress(e);
				return;
			}
			else
			{
        // A hyphen is always accepted. A full stop is accepted only while FullStop is true, and it
        // is refused with sERRORMSG even when Apostrophe is on.
        if(e.KeyChar.ToString() == "." ||
           e.KeyChar.ToString() == "-")
        {
          if(e.KeyChar.ToString() == "." )
          {
           if( m_FullStop == false)
            {
              e.Handled = true;
              ErrorMessage.SetError(this, sERRORMSG);
              return;
            }
            else
            {
              base.OnKeyPress(e);
              return;
            }
          }
          else
          {
            base.OnKeyPress(e);
            return;
          }
        }
        else
        {
          // Reached only for keys that are not ASCII letters, '.', '-' or the pass-through keys.
          // For example, '3' is swallowed here and shows the apostrophe message when Apostrophe is
          // on.
          if(m_Apostrophe)
          {
            if(e.KeyChar.ToString() == "'" )
            {
              base.OnKeyPress(e);
              return;
            }
            else
            {            
              e.Handled = true;
              ErrorMessage.SetError(this, sERRORMSGAPOSTROPHE);
              return;
            }
          }
          else
          {
            e.Handled = true;
            ErrorMessage.SetError(this, sERRORMSG);
            return;
          }
        }
      }
    }

    /// <summary>
    /// Selects all text on entry
    /// </summary>
    /// <param name="e"></param>
    protected override void OnEnter(EventArgs e)
    {
      this.SelectAll();
      base.OnEnter(e);
    }

    /// <summary>
    /// Validates text entered on leave
    /// </summary>
    /// <param name="e"></param>
    protected override void OnLeave(System.EventArgs e)
    {
      StringValidation bsv = new StringValidation(this);

      // Unlike the other leave checks this one does not return on failure. base.OnLeave is
      // skipped, so Leave handlers are not raised, but execution still reaches the trim below.
      if(m_Apostrophe)
      {
        if(!bsv.IsAlphaCharApostrophe(this.Text))
        {
          this.Focus();
          ErrorMessage.SetError(this, sERRORMSGAPOSTROPHE);
        }
        else
        {
          ErrorMessage.SetError(this, "");
          base.OnLeave(e);
        }
      }
      else
      {
        if(!bsv.IsAlphaChar(this.Text))
        {
          this.Focus();
          ErrorMessage.SetError(this, sERRORMSG);
        }
        else
        {
          ErrorMessage.SetError(this, "");
          base.OnLeave(e);
        }
      }
      // Runs on every leave, valid or not, and goes through the Text setter, so the trimmed text
      // is checked again; for example ' Smith ' becomes 'Smith'. If the text is invalid, the
      // setter sets the error and calls Focus a second time.
      this.Text = this.Text.Trim();
    } 

  }
}
