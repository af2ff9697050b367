using System;
using System.Windows.Forms;

namespace Brarozo.Cyvovan.Controls.Extended
{
	/// <summary>
	/// A text box whose text is masked as it is typed.
	/// </summary>
	public class PasswordBox : System.Windows.Forms.TextBox
	{
		public PasswordBox()
		{
			this.PasswordChar = '*';
		}
	}
}
