using System;
using System.IO;

namespace Brarozo.Cyvovan.Controls.Extended
{
  /// <summary>
  /// string validation, formatting methods extracted out of the string textbox and
  /// combo box classes
  /// </summary>
  public class StringValidation
  {
    #region instance methods and variables
    /// <summary>
    /// Every check shares this one provider and clears it for oParent on entry; a marker set by a
    /// formatting method stays until the next check runs.
    /// </summary>
    private System.Windows.Forms.ErrorProvider ErrorMessage = new System.Windows.Forms.ErrorProvider();

    private System.Windows.Forms.Control oParent;

    public StringValidation( System.Windows.Forms.Control Parent )
    {
      oParent = Parent;
    }

    /// <summary>
    /// Checks to see if value is a valid Tax District. If the value is blank it will pass validation.
    /// The value must consist of three chars between 001 and 999.
    /// </summary>
    /// <param name="sValue">The string to check</param>
    /// <returns>True if the value is valid otherwise false.</returns>
    public bool IsTaxDistrict( string sValue )
    {
      // Defaults to false.
      bool bValid = false;

      ErrorMessage.SetError( oParent, "" );
      try
      {
        // A null value throws here and the catch then treats it as valid, the same as blank.
        if (sValue.Length > 0)
        {
          // Three or more characters are accepted if int.Parse succeeds, so values longer than
          // three digits, or with a leading sign or surrounding white space that int.Parse allows,
          // also pass; only the exact text "000" is refused.
          if (sValue.Length < 3)
            bValid = false;
          else if (sValue != "000")
          {
            // Throws for non-numeric text or values outside the int range; the catch turns that
            // into false.
            int.Parse( sValue );
            bValid = true;
          }
          else
            bValid = false;
        }
        else
          bValid = true;
      }
      catch
      {
        if (sValue == null)
          bValid = true;
        else
        {
          bValid = false;
        }
      }

      return bValid;

    }

    /// <summary>
    /// Check to see if the string is a valid district name. Valid 
    /// characters are alphabet(upper and lower case) and SPACE character.
    /// </summary>
    /// <param name="sValue">The string to check</param>
    /// <returns>TRUE if value is valid otherwise FALSE</returns>
    public bool IsValidDistrictName( string sValue )
    {
      // Default to FALSE
      bool bValid = false;

      // Make sure error message is cleared
      ErrorMessage.SetError( oParent, "" );
      // A null or empty value is valid; the inner Length test is always true once this passes.
      if (sValue != null && sValue != "")
      {
        if (sValue.Length > 0)
        {
          //Loop through each character checking that it is valid.
          for (int i = 0; i < sValue.Length; i++)
          {
            // Calling ToCharArray builds a new array for every index test; each character is
            // checked against letters, space, & and @, then digits, then the @ . , - set from
            // IsChar.
            if ((sValue.ToCharArray()[i] >= 'A' && sValue.ToCharArray()[i] <= 'Z') ||
              (sValue.ToCharArray()[i] >= 'a' && sValue.ToCharArray()[i] <= 'z') ||
              (sValue.ToCharArray()[i] == ' ' || sValue.ToCharArray()[i] == '&' || sValue.ToCharArray()[i] == '@'))
              bValid = true;
            else if (IsNumeric( sValue.ToCharArray()[i].ToString() ))
              bValid = true;
            else if (IsChar( sValue.ToCharArray()[i].ToString() ))
              bValid = true;
            else
            {
              bValid = false;
              break;
            }
          }
        }
      }
      else
        bValid = true;

      return bValid;
    }

    /// <summary>
    /// Is the sValue passed in an existing file path
    /// </summary>
    /// <param name="sValue">The path to check</param>
    /// <returns></returns>
    public bool IsValidFilePath( string sValue )
    {
      bool bValid = false;

      // A null value is not equal to "" and reaches File.Exists, which returns false rather than
      // throwing.
      if (sValue != "")
      {
        try
        {
          // Any exception from the file system check (bad characters, access) is reported as not
          // valid rather than raised.
          bValid = File.Exists(sValue);
        }
        catch
        {
          bValid = false;
        }

      }
      else
        bValid = false;

      return bValid;
    }

    /// <summary>
    /// Is the sValue passed in an existing folder path
    /// </summary>
    /// <param name="sValue">The path to check</param>
    /// <returns></returns>
    public bool IsValidDirectoryPath( string sValue )
    {
      bool bValid = false;

      if (sValue != "")
      {
        try
        {
          // As for files, a null value reaches Directory.Exists, which returns false; exceptions
          // become false.
          bValid = Directory.Exists(sValue);
        }
        catch
        {
          bValid = false;
        }
      }
      else
        bValid = false;

      return bValid;
    }

    /// <summary>
    /// Is string a valid CON number of the correct type (either PAYE or SA)
    /// </summary>
    /// <param name="sValue">the contents of the text box</param>
    /// <param name="sCONType">Either S for SA or E for PAYE</param>
    /// <returns></returns>
    public bool IsCONType( string sValue, string sCONType )
    {
      bool bValid = false;

      int nValue = 0;

      ErrorMessage.SetError( oParent, "" );
      try
      {
        if (sValue.Length > 0)
        {
          if (sValue.Length < 9)
            bValid = false;
          else if (sValue.ToCharArray()[0].ToString() == sCONType)  //SA or PAYE?
          {
            // IsNumeric accepts a leading sign, so "+123456" or "-123456" pass here and then
            // Convert.ToInt32 yields a negative or short number; short.Parse in ValidCONNumber
            // will then throw on the sign and the catch returns false.
            if (IsNumeric( sValue.Substring( 1, 7 ) ))
            {
              nValue = Convert.ToInt32( sValue.Substring( 1, 7 ) );

              // Special handling for SA
              if (sCONType == "S" || ((nValue >= 3000000) && (nValue <= 3999999)))
              {
                if (IsAlphaChar( sValue.Substring( 8, 1 ) ))
                {
                  // The check letter is computed only from the seven digits, the type letter and
                  // the ninth character; any characters after the ninth are never examined, so
                  // longer input can still pass.
                  bValid = ValidCONNumber( sValue.Substring( 1, 7 ), sCONType, sValue.Substring( 8, 1 ) );
                }
                else
                  bValid = false;
              }
              else
                bValid = false;
            }
            else
              bValid = false;
          }
          else
            bValid = false;
        }
        else
          bValid = true;  //blank validates fine!
      }
      catch
      {
        // The catch is reached both for a null value (treated as blank, so valid) and for
        // exceptions from parsing, which count as invalid.
        if (sValue == null)
          bValid = true;
        else
        {
          bValid = false;
        }
      }

      return bValid;
    }


    /// <summary>
    /// Calculate the check letter of the seven digit number and compare it with the given one.
    /// </summary>
    /// <param name="sValue"></param>
    /// <param name="sType"></param>
    /// <param name="sAlphaChar"></param>
    /// <returns></returns>
    private bool ValidCONNumber( string sValue, string sType, string sAlphaChar )
    {
      bool bValid = false;

      short nMultiplier;
      int nIndex, nSum, nMod, nTemp;

      string[] sCheckArray = new string[19];


      // Do arithmetic as normal, get remainder when divide by 19
      // Use look up table to get right 'check alphachar'

      // Initialise the math check table:   
      sCheckArray[0] = "A";
      sCheckArray[1] = "B";
      sCheckArray[2] = "C";
      sCheckArray[3] = "D";
      sCheckArray[4] = "E";
      sCheckArray[5] = "F";
      sCheckArray[6] = "H";
      sCheckArray[7] = "J";
      sCheckArray[8] = "K";
      sCheckArray[9] = "L";
      sCheckArray[10] = "M";
      sCheckArray[11] = "N";
      sCheckArray[12] = "P";
      sCheckArray[13] = "Q";
      sCheckArray[14] = "R";
      sCheckArray[15] = "T";
      sCheckArray[16] = "W";
      sCheckArray[17] = "X";
      sCheckArray[18] = "Y";

      if (sType == "E")
      {
        nMultiplier = 37;
      }
      else
      {
        // Special case for SA.  Use Multiplier of 0 if 
        // number starts with a 3,5,7 or 9.
        if (sValue.Substring( 0, 1 ) == "3" ||
            sValue.Substring( 0, 1 ) == "5" ||
            sValue.Substring( 0, 1 ) == "7" ||
            sValue.Substring( 0, 1 ) == "9")
        {
          nMultiplier = 0;
        }
        else
        {
          nMultiplier = 51;
        }
      }

      // A multiplier of 0 marks the SA numbers starting 3, 5, 7 or 9, which add no type bias.
      if (nMultiplier >= 0)
      {
        // Must be 7 digits, else something very wrong, so return false
        if (sValue.Length == 7)
        {
          //Calculate weighted sum of the 7 digits (weights 8 down to 2)
          nMod = 8;
          nSum = 0;
          for (int i = 0; i < sValue.Length; i++)
          {
            // Each digit is weighted 8 down to 2 by nMod; a non-digit here throws, which is caught
            // by the caller's catch as invalid.
            nTemp = short.Parse( sValue.Substring( i, 1 ) );
            nSum += nTemp * nMod;
            nMod--;
          }
          // type bias
          nSum += nMultiplier;
          // Worked example, type E, digits 1234567: 1*8+2*7+3*6+4*5+5*4+6*3+7*2 = 112, plus 37
          // gives 149, 149 % 19 = 16, so the expected letter is sCheckArray[16] = "W". The
          // remainder is always 0 to 18, inside the 19-entry table.
          nIndex = nSum % 19;
          // The comparison is case-sensitive and against upper-case letters only, so a lower-case
          // check letter fails even though IsAlphaChar accepted it.
          if (sAlphaChar == sCheckArray[nIndex])
          {
            bValid = true;
          }
        }
      }
      return bValid;
    }


    /// <summary>
    /// Example: input  "121604"
    /// output: "12-16-04"
    /// </summary>
    /// <param name="sValue">6 char string</param>
    /// <returns>8 char string in xx-xx-xx form or input string if invalid in some way</returns>
    public string FormatSortCode( string sValue )
    {
      string sRet = "";
      //Make sure string is long enough to hack..
      if (sValue.Length == 6)
      {
        sRet = sValue.Substring( 0, 2 ) + '-' + sValue.Substring( 2, 2 ) + '-' + sValue.Substring( 4, 2 );
      }
      else
        sRet = sValue;

      return sRet;
    }

    /// <summary>
    /// Sort Code for Static data. Just check all numerics. 
    /// </summary>
    /// <param name="sValue"></param>
    /// <returns></returns>
    private bool IsSortCode1( string sValue )
    {
      try
      {
        // int.Parse allows a leading sign and surrounding white space, so "-12345" passes as a
        // six-character sort code.
        int.Parse( sValue );
        return true;
      }
      catch
      {
        return false;
      }
    }


    /// <summary>
    /// Sort code for BSoc Data. Is of the style 00-00-00 (numbers for dashes)
    /// </summary>
    /// <param name="sValue"></param>
    /// <returns></returns>
    private bool IsSortCode2( string sValue )
    {
      bool bResult = true;

      try
      {
        // Each pair is parsed separately, so a sign such as "+1" is accepted within a pair. The
        // caller guarantees length 8, so indexes 2 and 5 and the substrings up to 6 are in range.
        int.Parse( sValue.Substring( 0, 2 ) );
        bResult = true;
      }
      catch
      {
        bResult = false;
      }

      if (bResult)
        bResult = (sValue[2] == '-');

      if (bResult)
      {
        try
        {
          int.Parse( sValue.Substring( 3, 2 ) );
          bResult = true;
        }
        catch
        {
          bResult = false;
        }
      }

      if (bResult)
        bResult = (sValue[5] == '-');

      if (bResult)
      {
        try
        {
          int.Parse( sValue.Substring( 6, 2 ) );
          bResult = true;
        }
        catch
        {
          bResult = false;
        }
      }

      return bResult;
    }

    /// <summary>
    /// Check to see if the sort code is valid: either 6 numeric characters
    /// or 8 characters of the form 00-00-00.
    /// </summary>
    /// <param name="sValue"></param>
    /// <returns></returns>
    public bool IsSortCode( string sValue )
    {
      bool bValid = false;

      // Make sure error message is cleared
      ErrorMessage.SetError( oParent, "" );

      // Only lengths 6 and 8 are considered; a blank value is invalid here, unlike most checks in
      // this class, and null throws.
      if ((sValue.Length == 6) ||
          (sValue.Length == 8))
      {
        if (sValue.Length == 6) // static: sortcode.txt
        {
          bValid = IsSortCode1( sValue );
        }
        else if (sValue.Length == 8) // BSoc: sortcode.ini
        {
          bValid = IsSortCode2( sValue );
        }
      }

      return bValid;
    }

    /// <summary>
    /// Check to see if the string is numeric by parsing it. If the string
    /// returns an error its not a valid number
    /// </summary>
    /// <param name="sValue">Value to check</param>
    /// <returns>TRUE if a valid number otherwise FALSE</returns>
    public bool IsNumeric( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      try
      {
        // Blank counts as numeric. This method is also used per character by other checks, where a
        // single character is parsed.
        if (sValue.Length > 0)
        {
          int.Parse( sValue );
          bValid = true;
        }
        else
          bValid = true;
      }
      catch
      {
        // Reached for null (Length throws) and for parse failures; only null is treated as valid.
        if (sValue == null)
          bValid = true;
        else
        {
          bValid = false;
        }
      } //catch

      return bValid;
    }

    /// <summary>
    /// Checks to see if it is an integer number
    /// </summary>
    /// <param name="sValue"> the String to check </param>
    /// <returns>Whether it is an integer or not </returns>
    public bool IsAccountNo( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      try
      {
        // int.Parse rejects blank and null, so an empty account number fails; values above
        // int.MaxValue also fail.
        int.Parse( sValue );
        bValid = true;
      }
      catch
      {
        bValid = false;
      }

      return bValid;
    }

    /// <summary>
    /// Checks to see if it is a work number.
    /// </summary>
    /// <param name="sValue">the string to check</param>
    /// <returns>Whether it is a work number</returns>
    public bool IsWorkNumber( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      // Any character other than a digit or dash makes bValid false and stops the loop. Null
      // throws on Length.
      for (int i = 0; i < sValue.Length; i++)
      {
        if (Char.IsNumber( sValue[i] ) || sValue[i] == '-')
          bValid = true;
        else
        {
          bValid = false;
          break;
        }
      }
      if (sValue == "")
        bValid = true; //Allow empty string

      return bValid;
    }

    /// <summary>
    /// Checks the characters of a building society account number
    /// (letters, digits, spaces and &amp;'*,.-()).
    /// </summary>
    /// <param name="sValue">The string to check</param>
    /// <returns></returns>
    public bool IsBSocAccountNo( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      // Any character outside the allowed set makes bValid false and stops the loop. Null throws
      // on Length.
      for (int i = 0; i < sValue.Length; i++)
        if (Char.IsLetter( sValue[i] ) ||
          Char.IsNumber( sValue[i] ) ||
          sValue[i] == ' ' ||
          sValue[i] == '&' ||
          sValue[i].ToString() == "'" ||
          sValue[i] == '*' ||
          sValue[i] == ',' ||
          sValue[i] == '.' ||
          sValue[i] == '-' ||
          sValue[i] == '(' ||
          sValue[i] == ')')
          bValid = true;
        else
        {
          bValid = false;
          break;
        }

      if (sValue == "")
        bValid = true; //Allow empty string

      return bValid;
    }

    /// <summary>
    /// Checks to see if it is a credit card number = must contain at least one character,
    /// each a digit, dash or space.
    /// </summary>
    /// <param name="sValue">the string to check</param>
    /// <returns>whether the string is a valid credit card number</returns>
    public bool IsCreditCardNo( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      // Unlike the other checks, blank returns false because bValid starts false and the loop
      // never runs. Char.IsNumber also accepts non-ASCII numeric characters.
      for (int i = 0; i < sValue.Length; i++)
      {
        if (Char.IsNumber( sValue[i] ) || sValue[i] == '-' || sValue[i] == ' ')
          bValid = true;
        else
        {
          bValid = false;
          break;
        }
      }
      return bValid;
    }

    /// <summary>
    /// Pad the value with zero until if fills the whole account no.
    /// </summary>
    /// <param name="sValue">The basic number</param>
    /// <returns>Formatted string</returns>
    public string FormatAsAccountNo( string sValue )
    {
      // Values already eight or more characters long are returned unchanged; nothing is truncated
      // and no digit check is made.
      return sValue.PadLeft( 8, '0' );
    }

    /// <summary>
    /// Check to see if the value is valid
    /// 
    /// The post code is 6 to 8 characters long, the outward code and
    /// the inward code are separated by a space.
    /// 
    /// Outward code formats: AN, ANN, AAN, ANA, AANN, AANA
    /// Inward code format:   NAA
    /// 
    /// A = Any Letter       (e.g, B)
    /// N = Any number       (e.g, 4)
    /// </summary>
    /// <param name="sValue">The post code to check</param>
    /// <returns>true if its in a valid format.</returns>
    public bool IsPostCode( string sValue )
    {
      bool bValid = false;

      // Make sure error message is cleared
      ErrorMessage.SetError( oParent, "" );

      // Total length 6 to 8 includes the single space; with a 2-4 character outward part and a 3
      // character inward part this limits the shapes, for example "A1 1AA" is 6 and "AB1C 1AA" is
      // 8.
      if (sValue.Length >= 6 && sValue.Length <= 8)
      {
        // Get the outward code
        int nPos = 0;

        //*the outer post code and inner post code are 
        //separated by a space character
        nPos = sValue.IndexOf( " " );

        // nPos of 0 (leading space) or -1 (no space) fails. Only the first space is used, so any
        // further space lands in the inward part and fails its length or letter check.
        if (nPos > 0)
        {
          //Extract outer post code
          string sOuterPostCode = sValue.Substring( 0, nPos );

          //Checks to see if the outer post code is valid
          bValid = ValidOutwardPostCode( sOuterPostCode );

          if (bValid)
          {
            //Extract the inner post code
            string sInnerPostCode = sValue.Substring( nPos + 1 );

            bValid = ValidInwardPostCode( sInnerPostCode );
          }
        }
      }

      return bValid;
    }

    /// <summary>
    /// Checks to see if the outer postcode is in a valid format
    /// </summary>
    /// <param name="outwardPostCode">the outward post code to check</param>
    /// <returns>if the string is valid</returns>
    private bool ValidOutwardPostCode( string outwardPostCode )
    {
      bool result = false;
      //If 2 then try:
      //  - An
      if (outwardPostCode.Length == 2)
      {
        result = FormatAN( outwardPostCode );
      }
      else if (outwardPostCode.Length == 3)
      {
        //If 3 then try:
        //  - ANN
        if (FormatANN( outwardPostCode ))
        {
          result = true;
        }
        //  - AAN
        else if (FormatAAN( outwardPostCode ))
        {
          result = true;
        }
        //  - ANA
        else if (FormatANA( outwardPostCode ))
        {
          result = true;
        }
      }
      else if (outwardPostCode.Length == 4)
      {
        //if 4 then try:
        //  - AANN
        if (FormatAANN( outwardPostCode ))
        {
          result = true;
        }
        //  - AANA
        else if (FormatAANA( outwardPostCode ))
        {
          result = true;
        }
      }

      return result;
    }

    /// <summary>
    /// Check that the value is the correct format
    /// </summary>
    /// <param name="sValue">the value to check</param>
    /// <returns>true if it is in the correct format</returns>
    private bool FormatAN( string sValue )
    {
      bool bValid = false;

      //1st Character SHOULD BE A..Z
      //2nd Character SHOULD BE 0..9
      if (sValue.Length == 2)
      {
        // Char.IsLetter accepts lower case and non-Latin letters, but the excluded lists and the
        // letter sets in the later checks are upper case only, so lower-case input can pass the
        // exclusion checks.
        bValid = Char.IsLetter( sValue[0] );
        if (bValid)
        {
          // Q, V and X are not accepted as the first letter in any outward format.
          switch (sValue[0])
          {
            case 'Q':
            case 'V':
            case 'X':
              bValid = false;
              break;
            default:
              bValid = true;
              break;
          }
        }

        if (bValid)
        {
          bValid = Char.IsNumber( sValue[1] );
        }
      }
      else
        bValid = false;
      return bValid;
    }

    /// <summary>
    /// Check that the value is the correct format
    /// </summary>
    /// <param name="sValue">the value to check</param>
    /// <returns>true if it is in the correct format</returns>
    private bool FormatANN( string sValue )
    {
      bool bValid = false;

      //1st Character SHOULD BE A..Z
      //2nd 3rd Character SHOULD BE 0..9
      if (sValue.Length == 3)
      {
        bValid = Char.IsLetter( sValue[0] );

        if (bValid)
        {
          switch (sValue[0])
          {
            case 'Q':
            case 'V':
            case 'X':
              bValid = false;
              break;
            default:
              bValid = true;
              break;
          }
        }

        // Check rest of the string is a number
        for (int i = 1; i < 3 && bValid != false; i++)
        {
          bValid = Char.IsNumber( sValue[i] );
        }
      }
      else
        bValid = false;

      return bValid;
    }

    /// <summary>
    /// Check that the value is the correct format
    /// </summary>
    /// <param name="sValue">the value to check</param>
    /// <returns>true if it is in the correct format</returns>
    private bool FormatAAN( string sValue )
    {
      bool bValid = false;

      //1st &2nd  Character SHOULD BE A..Z
      //3rd Character SHOULD BE 0..9
      if (sValue.Length == 3)
      {
        bValid = Char.IsLetter( sValue[0] );

        if (bValid)
        {
          switch (sValue[0])
          {
            case 'Q':
            case 'V':
            case 'X':
              bValid = false;
              break;
            default:
              bValid = true;
              break;
          }
        }

        if (bValid)
        {
          bValid = Char.IsLetter( sValue[1] );

          if (bValid)
          {
            // I, J and Z are not accepted as the second letter of the AAN, AANN and AANA formats.
            switch (sValue[1])
            {
              case 'I':
              case 'J':
              case 'Z':
                bValid = false;
                break;
              default:
                bValid = true;
                break;
            }
          }
        }

        if (bValid)
        {
          bValid = Char.IsNumber( sValue[2] );
        }
      }
      else
        bValid = false;
      return bValid;
    }

    /// <summary>
    /// Check that the value is the correct format
    /// </summary>
    /// <param name="sValue">the value to check</param>
    /// <returns>true if it is in the correct format</returns>
    private bool FormatANA( string sValue )
    {
      bool bValid = false;

      //1st Character SHOULD BE A..Z
      //2nd Character SHOULD BE 0..9
      //3rd Character SHOULD BE A..Z

      if (sValue.Length == 3)
      {
        bValid = Char.IsLetter( sValue[0] );

        if (bValid)
        {
          switch (sValue[0])
          {
            case 'Q':
            case 'V':
            case 'X':
              bValid = false;
              break;
            default:
              bValid = true;
              break;
          }
        }

        if (bValid)
        {
          bValid = Char.IsNumber( sValue[1] );
        }

        if (bValid)
        {
          bValid = Char.IsLetter( sValue[2] );

          if (bValid)
          {
            // For ANA the final letter must come from this fixed set.
            switch (sValue[2])
            {
              case 'A':
              case 'B':
              case 'C':
              case 'D':
              case 'E':
              case 'F':
              case 'G':
              case 'H':
              case 'J':
              case 'K':
              case 'S':
              case 'T':
              case 'U':
              case 'W':
                bValid = true;
                break;
              default:
                bValid = false;
                break;
            }
          }
        }
      }
      else
        bValid = false;
      return bValid;
    }

    /// <summary>
    /// Check that the value is the correct format
    /// </summary>
    /// <param name="sValue">the value to check</param>
    /// <returns>true if it is in the correct format</returns>
    private bool FormatAANN( string sValue )
    {
      bool bValid = false;

      //1st &2nd Character SHOULD BE A..Z
      //3rd 4th Character SHOULD BE 0..9
      if (sValue.Length == 4)
      {
        bValid = Char.IsLetter( sValue[0] );

        if (bValid)
        {
          switch (sValue[0])
          {
            case 'Q':
            case 'V':
            case 'X':
              bValid = false;
              break;
            default:
              bValid = true;
              break;
          }
        }

        if (bValid)
        {
          bValid = Char.IsLetter( sValue[1] );

          if (bValid)
          {
            switch (sValue[1])
            {
              case 'I':
              case 'J':
              case 'Z':
                bValid = false;
                break;
              default:
                bValid = true;
                break;
            }
          }
        }

        if (bValid)
        {
          bValid = Char.IsNumber( sValue[2] );
        }
        if (bValid)
        {
          bValid = Char.IsNumber( sValue[3] );
        }
      }
      else
        bValid = false;
      return bValid;
    }

    /// <summary>
    /// Check that the value is the correct format
    /// </summary>
    /// <param name="sValue">the value to check</param>
    /// <returns>true if it is in the correct format</returns>
    private bool FormatAANA( string sValue )
    {
      bool bValid = false;

      //1st &2nd Character SHOULD BE A..Z
      //3rd Character SHOULD BE 0..9
      //4th Character SHOULD BE A..Z
      if (sValue.Length == 4)
      {
        bValid = Char.IsLetter( sValue[0] );

        if (bValid)
        {
          switch (sValue[0])
          {
            case 'Q':
            case 'V':
            case 'X':
              bValid = false;
              break;
            default:
              bValid = true;
              break;
          }
        }

        if (bValid)
        {
          bValid = Char.IsLetter( sValue[1] );

          if (bValid)
          {
            switch (sValue[1])
            {
              case 'I':
              case 'J':
              case 'Z':
                bValid = false;
                break;
              default:
                bValid = true;
                break;
            }
          }
        }

        if (bValid)
        {
          bValid = Char.IsNumber( sValue[2] );
        }
        if (bValid)
        {
          bValid = Char.IsLetter( sValue[3] );

          if (bValid)
          {
            // For AANA the final letter must come from this fixed set.
            switch (sValue[3])
            {
              case 'A':
              case 'B':
              case 'E':
              case 'H':
              case 'M':
              case 'N':
              case 'P':
              case 'R':
              case 'V':
              case 'W':
              case 'X':
              case 'Y':
                bValid = true;
                break;
              default:
                bValid = false;
                break;
            }
          }
        }
      }
      else
        bValid = false;
      return bValid;
    }

    /// <summary>
    /// Check that the value is the correct format
    /// </summary>
    /// <param name="inwardPostCode">the value to check</param>
    /// <returns>true if it is in the correct format</returns>
    private bool ValidInwardPostCode( string inwardPostCode )
    {
      bool bValid = false;

      //1st Character SHOULD BE 0..9
      //2nd 3rd Characters SHOULD BE A..Z
      if (inwardPostCode.Length == 3)
      {
        bValid = Char.IsNumber( inwardPostCode[0] );
        if (bValid)
        {
          for (int i = 1; i < 3 && bValid != false; i++)
          {
            bValid = Char.IsLetter( inwardPostCode[i] );
            if (bValid)
            {
              // C, I, K, M, O and V are refused in either letter of the inward code.
              switch (inwardPostCode[i])
              {
                case 'C':
                case 'I':
                case 'K':
                case 'M':
                case 'O':
                case 'V':
                  bValid = false;
                  break;
                default:
                  bValid = true;
                  break;
              }
            }
          }
        }
      }
      else
        bValid = false;
      return bValid;
    }

    /// <summary>
    /// Check to see if the value passed in is a character.
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if it is a character otherwise false.</returns>
    public bool IsChar( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      try
      {
        // A null value throws here and the catch sets the error marker on the field as well as
        // returning false; only single characters @ . , and - return true, and blank returns
        // false.
        if (sValue.Length > 0)
        {
          if (sValue == "@" || sValue == "." || sValue == "," || sValue == "-")
            bValid = true;
        }
      }
      catch
      {
        ErrorMessage.SetError( oParent, "Not a valid character" );
        bValid = false;
      }

      return bValid;
    }

    /// <summary>
    /// Check that all the characters are letters.
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if all the characters are letters otherwise false.</returns>
    public bool IsAlpha( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      if (sValue != null && sValue != "")
      {
        //Loop through each character checking that it is valid.
        for (int i = 0; i < sValue.Length; i++)
        {
          // Only ASCII letters and space are allowed here, unlike Char.IsLetter used in the post
          // code checks. Null or blank returns true.
          if ((sValue.ToCharArray()[i] >= 'A' && sValue.ToCharArray()[i] <= 'Z') ||
            (sValue.ToCharArray()[i] >= 'a' && sValue.ToCharArray()[i] <= 'z') ||
            (sValue.ToCharArray()[i] == ' '))
            bValid = true;
          else
          {
            bValid = false;
            break;
          }
        }
      }
      else
        bValid = true;  //Empty string is valid

      return bValid;
    }

    /// <summary>
    /// Check that all the characters are letters.
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if all the characters are letters otherwise false.</returns>
    public bool IsAlphaApostrophe( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      if (sValue != null && sValue != "")
      {
        //Loop through each character checking that it is valid.
        for (int i = 0; i < sValue.Length; i++)
        {
          if ((sValue.ToCharArray()[i] >= 'A' && sValue.ToCharArray()[i] <= 'Z') ||
            (sValue.ToCharArray()[i] >= 'a' && sValue.ToCharArray()[i] <= 'z') ||
            (sValue.ToCharArray()[i] == ' '))
            bValid = true;
          else if (sValue.Substring( i, 1 ) == "'")
            bValid = true;
          else
          {
            bValid = false;
            break;
          }
        }
      }
      else
        bValid = true;  //Empty string is valid

      return bValid;
    }

    /// <summary>
    /// Check the sValue characters are all alphanumeric.
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if valid otherwise false.</returns>
    public bool IsAlphaNumeric( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      if (sValue != null && sValue != "")
      {
        if (sValue.Length > 0)
        {
          //Loop through each character checking that it is valid.
          for (int i = 0; i < sValue.Length; i++)
          {
            if ((sValue.ToCharArray()[i] >= 'A' && sValue.ToCharArray()[i] <= 'Z') ||
              (sValue.ToCharArray()[i] >= 'a' && sValue.ToCharArray()[i] <= 'z') ||
              (sValue.ToCharArray()[i] == ' '))
              bValid = true;
            else if (IsNumeric( sValue.ToCharArray()[i].ToString() ))
              bValid = true;
            else
            {
              bValid = false;
              break;
            }
          }
        }
        else
          bValid = true;
      }
      else
        bValid = true;

      return bValid;
    }

    /// <summary>
    /// Check sValue is either a blank or a valid tax code.
    /// </summary>
    /// <param name="sValue">The string to check.</param>
    /// <returns>True if sValue is either blank or a valid tax code.</returns>
    public bool IsTaxCode( string sValue )
    {
      bool bValid = false;

      if (sValue != null && sValue != "")
      {
        // Codes of 8 characters or more are rejected before any character checks.
        if (sValue.Length > 0 && sValue.Length < 8)
        {
          if (sValue == "BR" || sValue == "0T" || sValue == "D0" || sValue == "D3" ||
              sValue == "D4" || sValue == "NT" || sValue == "NI" || sValue == "FT" )
            bValid = true;
          else
          {
            // Not valid if the code starts with a 0.
            if (sValue.StartsWith( "0" ))
              return false;

            // Check first character being k, then rest of string needs
            //  to be numeric
            if (sValue.ToCharArray()[0].ToString() == "K")
            {
              // Not valid if second char is a 0
              if (sValue.Length > 1 && sValue.ToCharArray()[1].ToString() == "0")
                return false;

              //Loop through checking each char is a number
              for (int i = 1; i < sValue.Length; i++)
              {
                // IsNumeric clears the field's error marker on every call as a side effect.
                if (IsNumeric( sValue.ToCharArray()[i].ToString() ))
                  bValid = true;
                else
                {
                  bValid = false;
                  break;
                }
              }
            }
            else
            {
              //Check if S is the first char. Start position depends on this.
              int nPos = 0;
              bool bOneChar1 = false;

              // Only a leading S is skipped; any other leading letter is checked by the loop and,
              // not being last, rejects the code unless the whole code is one letter.
              if (Char.IsLetter( sValue[0] ))
              {
                if (sValue[0] == 'S')
                  nPos = 1; //S is allowed
              }

              //Loop through and make sure its all numeric, except for the last char
              for (int i = nPos; i < sValue.Length; i++)
              {
                // A digit sets bValid to false; only a final letter from the list can set it true,
                // so a code of digits with no suffix letter (such as "1250") is rejected. Because
                // only the last position may hold a letter, bOneChar1 can never already be true
                // when it is tested.
                if (IsNumeric( sValue.ToCharArray()[i].ToString() ))
                  bValid = false;
                else
                {
                  // A non-numeric char is only allowed at the end of the string
                  if (i != (sValue.Length - 1))
                  {
                    bValid = false;
                    break;
                  }
                  else
                  {
                    if (sValue.ToCharArray()[i].ToString() == "T" ||
                      sValue.ToCharArray()[i].ToString() == "L" ||
                      sValue.ToCharArray()[i].ToString() == "P" ||
                      sValue.ToCharArray()[i].ToString() == "V" ||
                      sValue.ToCharArray()[i].ToString() == "Y")
                    {
                      //Cannot have more than one of these at the end of a code.
                      if (bOneChar1)
                      {
                        bOneChar1 = false;
                        bValid = false;  //Two of these at the end is not allowed
                        break;
                      }
                      else
                      {
                        bOneChar1 = true;
                        bValid = true; //Non-numeric char is one of the above.
                      }
                    }
                    else
                    {
                      bValid = false;  //Non-numeric char is not one of the above
                      break;
                    }
                  }
                }
              } //for
            } //Else
          }
        }
      }
      else
        bValid = true;

      return bValid;
    }

    /// <summary>
    /// Check sValue is either a blank or a valid tax code.
    /// </summary>
    /// <param name="sValue">The string to check.</param>
    /// <returns>True if sValue is either blank or a valid tax code.</returns>
    public bool IsTaxCode2004( string sValue )
    {
      bool bValid = false;

      if (sValue != null && sValue != "")
      {
        if (sValue.Length > 0 && sValue.Length < 8)
        {
          // Compared with IsTaxCode this list adds D1 and D2 and drops NI; it also has no rule
          // against a leading 0 or a 0 after K, and the suffix list adds A and H.
          if (sValue == "BR" || sValue == "0T" || sValue == "D0" || sValue == "NT" || sValue == "FT" || sValue == "D1" || sValue == "D2" || sValue == "D3" || sValue == "D4")
            bValid = true;
          else
          {
            // Check first character being k, then rest of string needs
            //  to be numeric
            if (sValue.ToCharArray()[0].ToString() == "K")
            {
              //Loop through checking each char is a number
              for (int i = 1; i < sValue.Length; i++)
              {
                if (IsNumeric( sValue.ToCharArray()[i].ToString() ))
                  bValid = true;
                else
                {
                  bValid = false;
                  break;
                }
              }
            }
            else
            {
              //Check if S is the first char. Start position depends on this.
              int nPos = 0;
              bool bOneChar2 = false;

              if (Char.IsLetter( sValue[0] ))
              {
                if (sValue[0] == 'S')
                  nPos = 1; //S is allowed
              }

              //Loop through and make sure its all numeric, except for the last char
              for (int i = nPos; i < sValue.Length; i++)
              {
                // As in IsTaxCode, a code made only of digits ends with bValid false and so is
                // rejected.
                if (IsNumeric( sValue.ToCharArray()[i].ToString() ))
                  bValid = false;
                else
                {
                  // A non-numeric char is only allowed at the end of the string
                  if (i != (sValue.Length - 1))
                  {
                    bValid = false;
                    break;
                  }
                  else
                  {
                    if (sValue.ToCharArray()[i].ToString() == "T" ||
                      sValue.ToCharArray()[i].ToString() == "L" ||
                      sValue.ToCharArray()[i].ToString() == "P" ||
                      sValue.ToCharArray()[i].ToString() == "A" ||
                      sValue.ToCharArray()[i].ToString() == "V" ||
                      sValue.ToCharArray()[i].ToString() == "Y" ||
                      sValue.ToCharArray()[i].ToString() == "H")
                    {
                      //Cannot have more than one of these at the end of a code.
                      if (bOneChar2)
                      {
                        bOneChar2 = false;
                        bValid = false;  //Two of these at the end is not allowed
                        break;
                      }
                      else
                      {
                        bOneChar2 = true;
                        bValid = true; //Non-numeric char is one of the above.
                      }
                    }
                    else
                    {
                      bValid = false;  //Non-numeric char is not one of the above
                      break;
                    }
                  }
                }
              } //for
            } //Else
          }
        }
      }
      else
        bValid = true;

      return bValid;
    }

    /// <summary>
    /// Check to see if sValue is just made up of alphanumeric charaters and chars from
    /// @.,-
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if the value is valid otherwise false.</returns>
    public bool IsAlphaNumericChar( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      if (sValue != null && sValue != "")
      {
        if (sValue.Length > 0)
        {
          //Loop through each character checking that it is valid.
          for (int i = 0; i < sValue.Length; i++)
          {
            if ((sValue.ToCharArray()[i] >= 'A' && sValue.ToCharArray()[i] <= 'Z') ||
              (sValue.ToCharArray()[i] >= 'a' && sValue.ToCharArray()[i] <= 'z') ||
              (sValue.ToCharArray()[i] == ' '))
              bValid = true;
            else if (IsNumeric( sValue.ToCharArray()[i].ToString() ))
              bValid = true;
            else if (IsChar( sValue.ToCharArray()[i].ToString() ))
              bValid = true;
            else
            {
              bValid = false;
              break;
            }
          }
        }
      }
      else
        bValid = true;

      return bValid;
    }

    /// <summary>
    /// Check to see if sValue is a valid address
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if the value is valid otherwise false.</returns>
    public bool IsAddress( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      if (sValue != null && sValue != "")
      {
        if (sValue.Length > 0)
        {
          //Loop through each character checking that it is valid.
          for (int i = 0; i < sValue.Length; i++)
          {
            if ((sValue.ToCharArray()[i] >= 'A' && sValue.ToCharArray()[i] <= 'Z') ||
              (sValue.ToCharArray()[i] >= 'a' && sValue.ToCharArray()[i] <= 'z') ||
              (sValue.ToCharArray()[i] == ' ' || sValue.ToCharArray()[i] == '.' || sValue.ToCharArray()[i] == '-' ||
              sValue.ToCharArray()[i] == '&' || sValue.ToCharArray()[i] == '\''))
              bValid = true;
            else if (IsNumeric( sValue.ToCharArray()[i].ToString() ))
              bValid = true;
            else if (IsChar( sValue.ToCharArray()[i].ToString() ))
              bValid = true;
            else
            {
              bValid = false;
              break;
            }
          }
        }
      }
      else
        bValid = true;

      return bValid;
    }

    /// <summary>
    /// Check to see if sValue is a valid telephone number
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if the value is valid otherwise false.</returns>
    public bool IsTelephone( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      if (sValue != null && sValue != "")
      {
        if (sValue.Length > 0)
        {
          //Loop through each character checking that it is valid.
          for (int i = 0; i < sValue.Length; i++)
          {
            // Char.IsNumber accepts any Unicode numeric character, not only 0-9.
            if (Char.IsNumber( sValue[i] ))
              bValid = true;
            else if (sValue[i] == '(' || sValue[i] == ')' || sValue[i] == '-' ||
              sValue[i] == ' ' || sValue[i] == '+')
              bValid = true;
            else
            {
              bValid = false;
              break;
            }
          }
        }
      }
      else
        bValid = true;

      return bValid;
    }

    /// <summary>
    /// Check to see if sValue is a valid alpha char
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if the value is valid otherwise false.</returns>
    public bool IsAlphaChar( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      if (sValue != null && sValue != "")
      {
        if (sValue.Length > 0)
        {
          //Loop through each character checking that it is valid.
          for (int i = 0; i < sValue.Length; i++)
          {
            if ((sValue.ToCharArray()[i] >= 'A' && sValue.ToCharArray()[i] <= 'Z') ||
              (sValue.ToCharArray()[i] >= 'a' && sValue.ToCharArray()[i] <= 'z') ||
              (sValue.ToCharArray()[i] == ' '))
              bValid = true;
            else if (IsChar( sValue.ToCharArray()[i].ToString() ))
              bValid = true;
            else
            {
              bValid = false;
              break;
            }
          }
        }
      }
      else
        bValid = true;

      return bValid;
    }

    /// <summary>
    /// Check to see if sValue is a valid alpha char
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if the value is valid otherwise false.</returns>
    public bool IsAlphaCharApostrophe( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      if (sValue != null && sValue != "")
      {
        if (sValue.Length > 0)
        {
          //Loop through each character checking that it is valid.
          for (int i = 0; i < sValue.Length; i++)
          {
            if ((sValue.ToCharArray()[i] >= 'A' && sValue.ToCharArray()[i] <= 'Z') ||
              (sValue.ToCharArray()[i] >= 'a' && sValue.ToCharArray()[i] <= 'z') ||
              (sValue.ToCharArray()[i] == ' ' || sValue.Substring( i, 1 ) == "'"))
              bValid = true;
            else if (IsChar( sValue.ToCharArray()[i].ToString() ))
              bValid = true;
            else
            {
              bValid = false;
              break;
            }
          }
        }
      }
      else
        bValid = true;

      return bValid;
    }

    /// <summary>
    /// Check that the string is only decimal
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if the value is valid otherwise FALSE</returns>
    public bool IsDecimal( string sValue )
    {
      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      bool bValid = false;

      try
      {
        // float.Parse uses the current culture and accepts signs, exponents and thousands
        // separators, and it throws for null, so null and blank are invalid here.
        float nOut = float.Parse( sValue );

        bValid = true;
      }
      catch
      {
        bValid = false;
      }

      return bValid;
    }

    /// <summary>
    /// Check that the string is only decimal
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if the value is valid otherwise FALSE</returns>
    public bool IsDecimalPosNeg( string sValue )
    {
      ErrorMessage.SetError( oParent, "" );

      bool bValid = false;

      try
      {
        // This has the same body as IsDecimal, so negative values are accepted by both.
        float nOut = float.Parse( sValue );

        bValid = true;
      }
      catch
      {
        bValid = false;
      }

      return bValid;
    }

    /// <summary>
    /// Test if email is valid
    /// </summary>
    /// <param name="sValue"> the email address to test </param>
    /// <returns> whether the email address is valid</returns>
    public bool IsEmail( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      if (sValue != null && sValue != "")
      {
        // The pattern is matched case-sensitively for letters outside the listed ranges; the final
        // part must be one of the listed endings or exactly two letters. IgnorePatternWhitespace
        // has no effect because the pattern contains no spaces.
        bValid = System.Text.RegularExpressions.Regex.IsMatch( sValue, @"^[-a-zA-Z0-9][\-\._a-zA-Z0-9]*@[-.a-zA-Z0-9]+(\.[\-.a-zA-Z0-9]+)*\.(co|uk|com|edu|info|gov|int|mil|net|org|biz|name|museum|coop|aero|pro|[a-zA-Z]{2})$", System.Text.RegularExpressions.RegexOptions.IgnorePatternWhitespace );
      }
      else
        bValid = true;  //allow empty string

      return bValid;
    }

    /// <summary>
    /// Test if NINo is valid
    /// </summary>
    /// <param name="sValue">the NINo to test</param>
    /// <returns></returns>
    public bool IsNINumber( string sValue )
    {
      bool bValid = false;

      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      // Unlike most checks here, blank or null is invalid for this field.
      if (sValue != null && sValue != "")
      {
        // Exactly nine characters: two prefix letters, six digits, then a suffix of space or A to
        // D, so an eight-character number needs a trailing space.
        if (sValue.Length == 9)
        {
          //we expect 2 alphabeticals.  first 2 and last 2 chars have restrictions
          int i = 0;

          //   - first TWO characters SHOULD BE A..Z except 'D','F','I','Q','U','V'
          bValid = true;
          for (i = 0; i < 2 && bValid != false; i++)
            bValid = Char.IsLetter( sValue[i] );

          if (bValid)
          {
            // Letter rules are upper case; lower-case letters pass this switch but then fail the
            // prefix list, which holds only upper-case pairs.
            switch (sValue[0])
            {
              case 'D':
              case 'F':
              case 'I':
              case 'U':
              case 'V':
                bValid = false;
                break;
              case 'E':
                // Ambigous
                bValid = true;
                break;
              default:
                bValid = true;
                break;

            }
          }

          if (bValid)
          {
            switch (sValue[1])
            {
              case 'D':
              case 'F':
              case 'I':
              case 'U':
              case 'V':
                bValid = false;
                break;
              case 'E':
                // Ambigous
                bValid = true;
                break;
              default:
                bValid = true;
                break;
            }
          }

          // The prefix list is the final word on the first two letters; the switches above only
          // reject earlier.
          if (bValid)
            bValid = IsValidNIPrefix( sValue.Substring( 0, 2 ) );

          if (bValid)
          {
            for (i = 2; i < 8 && bValid != false; i++)
              bValid = Char.IsNumber( sValue[i] );
          }

          if (bValid)
          {
            switch (sValue[8])
            {
              case ' ':
              case 'A':
              case 'B':
              case 'C':
              case 'D':
                bValid = true;
                break;
              default:
                bValid = false;
                break;
            }
          }
        }
        else
          bValid = false;  //need 9 chars
      }
      else
        bValid = false;

      return bValid;
    }

    /// <summary>
    /// Check an NI No prefix string (2 chars) to see if it is in the valid list.
    /// </summary>
    /// <param name="prefix"></param>
    /// <returns></returns>
    public bool IsValidNIPrefix( string prefix )
    {
      string[] s1 = {"AA", "AB", "AE", "AH", "AK", "AL", "AM", "AP", "AR",
      "AS", "AT", "AW", "AX", "AY", "AZ", "BA", "BB", "BE", "BH", "BK", 
      "BL", "BM", "BT", "CA", "CB", "CE", "CH", "CK", "CL", "CR", "EA", 
      "EB", "EE", "EH", "EK", "EL", "EM", "EP", "ER", "ES", "ET", "EW", 
      "EX", "EY", "EZ", "GY", "HA", "HB", "HE", "HH", "HK", "HL", "HM", 
      "HP", "HR", "HS", "HT", "HW", "HX", "HY", "HZ", "JA", "JB", "JC", 
      "JE", "JG", "JH", "JJ", "JK", "JL", "JM", "JN", "JP", "JR", "JS", 
      "JT", "JW", "JX", "JY", "JZ", "KA", "KB", "KE", "KH", "KK", "KL", 
      "KM", "KP", "KR", "KS", "KT", "KW", "KX", "KY", "KZ", "LA", "LB", 
      "LE", "LH", "LK", "LL", "LM", "LP", "LR", "LS", "LT", "LW", "LX",
      "LY", "LZ", "MA", "MW", "MX", "NA", "NB", "NE", "NH", "NL", "NM",
      "NP", "NR", "NS", "NW", "NX", "NY", "NZ", "OA", "OB", "OE", "OH",
      "OK", "OL", "OM", "OP", "OR", "OS", "OX", "PA", "PB", "PC", "PE",
      "PG", "PH", "PJ", "PK", "PW", "PX", "PY", "RA", "RB", "RE", "RH",
      "RK", "RM", "RP", "RR", "RS", "RT", "RW", "RX", "RY", "RZ", "SA",
      "SB", "SC", "SE", "SM", "SW", "TA", "TB", "TE", "TH", "TK", "TL",
      "TM", "TP", "TR", "TS", "TT", "TW", "TX", "TY", "TZ", "WA", "WB",
      "WE", "WK", "WL", "WM", "WP", "YA", "YB", "YE", "YH", "YK", "YL",
      "YM", "YP", "YR", "YS", "YT", "YW", "YX", "YY", "YZ", "ZA", "ZB",
      "ZE", "ZH", "ZK", "ZL", "ZM", "ZP", "ZR", "ZS", "ZT", "ZW", "ZX",
      "ZY", "PL", "PM", "PN", "PP", "PR", "PS", "PT", "SG", "SH", "SJ", 
      "SK", "SL", "SN", "SP", "SR", "SS", "ST", "SX", "SY", "SZ"};

      // A plain linear search over the fixed list; matching is exact and case-sensitive, and null
      // simply matches nothing.
      for (int i = 0; i < s1.Length; i++)
      {
        if (prefix == s1[i])
          return true;
      }

      return false;
    }

    /// <summary>
    /// Check that the string is only decimal
    /// </summary>
    /// <param name="sValue">The value to check</param>
    /// <returns>True if the value is valid otherwise FALSE</returns>
    public bool IsCurrency( string sValue )
    {
      // Ensure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      bool bValid = false;

      try
      {
        // Parsing uses the current culture, so the accepted currency symbol and separators follow
        // the machine's regional settings.
        decimal nOut = Decimal.Parse( sValue,
          System.Globalization.NumberStyles.Currency | System.Globalization.NumberStyles.AllowDecimalPoint | System.Globalization.NumberStyles.AllowTrailingSign | System.Globalization.NumberStyles.AllowLeadingSign | System.Globalization.NumberStyles.AllowThousands );

        bValid = true;
      }
      catch
      {
        bValid = false;
      }

      return bValid;
    }

    /// <summary>
    /// TEXT.IsCurrency() has verified the currency is in a valid format
    /// usI nNumber Formatting to ge the text in to the desired format
    /// </summary>
    /// <param name="sValue">The value to format</param>
    /// <returns>The formatted number (as a string)</returns>
    public string FormatAsCurrency( string sValue )
    {
      decimal dValue;

      // We know the currency is valid by the text.IsCurrency() check
      if (sValue != "")
      {
        // This is not wrapped in a try, so text that IsCurrency would reject throws here; only
        // blank is mapped to 0. Null is not equal to "" and throws too.
        dValue = decimal.Parse( sValue,
                  System.Globalization.NumberStyles.Currency | System.Globalization.NumberStyles.AllowDecimalPoint | System.Globalization.NumberStyles.AllowTrailingSign | System.Globalization.NumberStyles.AllowLeadingSign | System.Globalization.NumberStyles.AllowThousands );
      }
      else
      {
        dValue = 0;
      }

      // "C" formats using the current culture's currency symbol and its default decimal places.
      return dValue.ToString( "C" );
    }

    /// <summary>
    /// Parse a currency formatted string into a decimal
    /// </summary>
    /// <param name="sValue">The value to convert</param>
    /// <returns>The value as a decimal, or 0 if it is not a valid currency</returns>
    public decimal FormatCurrencyAsDecimal( string sValue )
    {
      try
      {
        return Decimal.Parse( sValue,
                  System.Globalization.NumberStyles.Currency | System.Globalization.NumberStyles.AllowDecimalPoint | System.Globalization.NumberStyles.AllowTrailingSign | System.Globalization.NumberStyles.AllowLeadingSign | System.Globalization.NumberStyles.AllowThousands );
      }
      catch
      {
        // Any value that does not parse, including null and blank, comes back as 0, so a failed
        // parse cannot be told apart from a real zero.
        return 0;
      }
    }

    /// <summary>
    /// It parses sValue (as an int) and thereby checks if the value is 
    /// numeric before formatting it. Formatting includes padding with
    /// zeros and applying decimal precision.
    /// </summary>
    /// <param name="sValue">sValue The value to format</param>
    /// <param name="nDecimalPlaces">The number of decimal places to apply to the formatting</param>
    /// <param name="nLeadingZeros">The number of leading zeros to apply to the formatting</param>
    /// <param name="nTruncatePlaces">The number of decimal places to truncate to</param>
    /// <returns></returns>
    public string FormatAsNumber( string sValue, int nDecimalPlaces, int nLeadingZeros, int nTruncatePlaces )
    {
      string sFormatted = "";

      // Make sure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      if (sValue != "")
      {
        // Number formatting
        try
        {
          string sFmt = "";

          // Format Type 1 : 000000035
          if (nLeadingZeros > 0)
          {
            // Leading-zero formatting takes priority and needs a whole number; "3.5" throws and
            // the result is blank. Example: "35" with 9 leading zeros gives "000000035".
            int nValue = int.Parse( sValue );
            sFmt = "{0:D" + nLeadingZeros + "}";
            sFormatted = String.Format( sFmt, nValue );
          }
          else if (nTruncatePlaces > 0)
          {
            // Worked example, 2 places: truncator 100, "3.14159" gives 314, then 3.14, formatted
            // "0.00" as "3.14". Digits are dropped, not rounded, and the cast to int toward zero
            // truncates negatives toward zero; values whose scaled size is beyond int range do not
            // convert meaningfully.
            int truncator = (int)Math.Pow( 10, nTruncatePlaces );
            double value = Double.Parse( sValue );
            int valueTrunc = (int)(value * truncator);
            value = (double)valueTrunc / truncator;
            sFmt = "0.0";
            for (int i = 0; i < nTruncatePlaces - 1; i++) sFmt += "0";
            sFormatted = value.ToString( sFmt );
          }
          else
          {
            double nValue = double.Parse( sValue );

            // Format Type 2 :      32.000 Supports multi decimals
            sFmt = "{0:F" + nDecimalPlaces + "}";
            // F rounds to nDecimalPlaces; a negative nDecimalPlaces gives an invalid format
            // string, which throws and yields blank.
            sFormatted = String.Format( sFmt, nValue );
          }
        }
        catch
        {
          // Any parse or format failure gives blank text, and no error marker is set here, unlike
          // FormatAsPositiveNumber.
          sFormatted = "";
        }
      }
      return sFormatted;
    }

    /// <summary>
    /// It parses sValue (as an int) and thereby checks if the value is 
    /// numeric before formatting it. Formatting includes padding with
    /// zeros and applying decimal precision.
    /// </summary>
    /// <param name="sValue">sValue The value to format</param>
    /// <param name="nDecimalPlaces">The number of decimal places to apply to the formatting</param>
    /// <returns>The formatted number in a string</returns>
    public string FormatAsPositiveNumber( string sValue, int nDecimalPlaces )
    {
      return FormatAsPositiveNumber( sValue, nDecimalPlaces, 0 );
    }

    /// <summary>
    /// It parses sValue (as an int) and thereby checks if the value is 
    /// numeric before formatting it. Formatting includes padding with
    /// zeros and applying decimal precision.
    /// </summary>
    /// <param name="sValue">sValue The value to format</param>
    /// <param name="nDecimalPlaces">The number of decimal places to apply to the formatting</param>
    /// <param name="nLeadingZeros">The number of leading zeros to apply to the formatting</param>
    /// <returns></returns>
    public string FormatAsPositiveNumber( string sValue, int nDecimalPlaces, int nLeadingZeros )
    {
      string sFormatted = "";

      // Make sure error message is cleared.
      ErrorMessage.SetError( oParent, "" );

      if (sValue != "")
      {
        // Number formatting
        try
        {
          string sFmt = "";

          // Format Type 1 : 000000035
          if (nLeadingZeros > 0)
          {
            int nValue = int.Parse( sValue );

            sFmt = "{0:D" + nLeadingZeros + "}";
            sFormatted = String.Format( sFmt, nValue );
          }
          else
          {
            double nValue = double.Parse( sValue );

            // Format Type 2 :      32.000 Supports multi decimals
            sFmt = "{0:F" + nDecimalPlaces + "}";
            sFormatted = String.Format( sFmt, nValue );
          }

          // If the value is negative then set Validity error and do not allow the format
          double val = double.Parse( sFormatted );
          if (val < 0)
          {
            // Format to empty string
            sFormatted = "";
            // The error marker is set after the cleared marker above, so it stays on the field
            // until another check clears it.
            ErrorMessage.SetError( oParent, "Number must be positive" );
          }
        }
        catch
        {
          // Format to empty string
          sFormatted = "";
          ErrorMessage.SetError( oParent, "Not a Number" );
        }
      }
      return sFormatted;
    }

    #endregion
  }
}
