/*
 * Declares an empty internal class with only a parameterless constructor.
 */
using ADODB;
using System.Windows.Forms;
using PelnoBex.BaseServices.Parameters;

namespace App.Resources2
{
	internal class Placeholder
	{
		public Placeholder()
		{
		}
	}
}
