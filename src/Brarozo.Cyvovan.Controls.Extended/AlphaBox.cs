/*
 * Restricts a text box to letters, with apostrophes as an option. Each typed key is filtered in
 * OnKeyPress. Text assigned through Text, and the text left behind when focus leaves, is checked
 * with StringValidation's IsAlpha or IsAlphaApostrophe, chosen by the Apostrophe flag. A failed
 * check shows a message through the error provider and pulls focus back, but it never rejects the
 * text itself. MoveToNext decides whether Enter moves focus to the next control.
 */
namespace Brarozo.Cyvovan.Controls.Extended
{
	using System;
	using System.ComponentModel;
	using System.Windows.Forms;

  /// <summary>
	/// Text box that accepts letters only.
	/// </summary>
  public class AlphaBox : TextBox
  {
    //Component level error providers
    private const string sERRORMSG = "Invalid letter - must be a letter (a-z or A-Z)";
    /// <summary>
    /// Shown instead of sERRORMSG whenever the Apostrophe flag is on, in key, Text and leave checks
    /// alike.
    /// </summary>
    private const string sERRORMSGAPOSTROPHE = "Invalid letter - must be a letter (a-z or A-Z) or character (')";

    private System.Windows.Forms.ErrorProvider ErrorMessage;
		private System.ComponentModel.Container components = null;
    /// <summary>
    /// Read only when Enter is pressed; true matches the DefaultValue declared on MoveToNext.
    /// </summary>
    private bool bMoveToNext = true;
    /// <summary>
    /// Chooses both the validation method and the message; changing it does not re-check the text
    /// already in the box.
    /// </summary>
    private bool m_Apostrophe = false;

    /// <summary>
    /// Constructor
    /// </summary>
    public AlphaBox()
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
      get{return base.Text;}
      // The value is always stored, valid or not; a failed check only sets the error and takes
      // focus. Null is checked as an empty string but is still passed to base.Text as null.
      set{
        StringValidation bsv = new StringValidation(this);
        if(m_Apostrophe)
        {
          if(!bsv.IsAlphaApostrophe(value ?? ""))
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
          if(!bsv.IsAlpha(value ?? ""))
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
    DefaultValue(true),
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

    /// <summary>
    /// Validates key press
    /// </summary> 
    protected override void OnKeyPress(KeyPressEventArgs e)
    {
      ErrorMessage.SetError(this, "");

      // Backspace, space and the listed control keys pass straight through, after the error
      // cleared above.
      if(e.KeyChar == 8 || e.KeyChar == 32 || e.KeyChar == 3 || e.KeyChar == 22 || e.KeyChar == 24 || e.KeyChar == 27)
      {
        base.OnKeyPress(e);
        return;
      }

      // enter
      if (e.KeyChar == 13)
      {
        if(this.bMoveToNext)
        {
          this.Parent.SelectNextControl( this, true, false, true, true );
        }
        // Marked handled so the Enter character is never inserted, whether or not focus moves.
        e.Handled = true;
        return;
      }

      StringValidation bsv = new StringValidation(this);

      //alpha
      if(e.KeyChar >= 65 && e.KeyChar <= 90 || e.KeyChar >= 97 && e.KeyChar <= 122)
      {
        base.OnKeyPress(e);
        return;
      }
      else
      {
        // Only ASCII letters pass above, so digits and accented letters land here. With Apostrophe
        // on, an apostrophe is the one extra key accepted, and anything else is swallowed with the
        // matching message.
        if(m_Apostrophe)
        {
          if(e.KeyChar.ToString() == "'")
          {
            base.OnKeyPress(e);
            return;
          }
          else
          {            
            // Handled suppresses the character, so it never reaches the text.
            e.Handled = true;
            ErrorMessage.SetError(this, sERRORMSGAPOSTROPHE);
          }
        }
        else
        {
          e.Handled = true;
          ErrorMessage.SetError(this, sERRORMSG);
        }
      }
    }

    /// <summary>
    /// Selects all text when entering
    /// </summary>
    /// <param name="e"></param>
    protected override void OnEnter(EventArgs e)
    {
      this.SelectAll();
      base.OnEnter(e);
    }

    /// <summary>
    /// Validates entry when leaving control
    /// </summary>
    /// <param name="e"></param>
    protected override void OnLeave(System.EventArgs e)
    {
      StringValidation bsv = new StringValidation(this);

      // On failure focus is pulled back and base.OnLeave is skipped, so the control's Leave
      // handlers are not raised until the text passes.
      if(m_Apostrophe)
      {
        if(!bsv.IsAlphaApostrophe(this.Text))
        {
          this.Focus();
          ErrorMessage.SetError(this, sERRORMSGAPOSTROPHE);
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
        if(!bsv.IsAlpha(this.Text))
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
    } 

  }
}
