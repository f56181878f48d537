using System;

namespace PelnoBex.BaseServices.Generator
{
	/// <summary>
	/// Thrown by a template that can't generate its file for the bound object; the file is skipped.
	/// </summary>
	public class GenerateAbortException : Exception
	{
		public GenerateAbortException(string message) : base(message)
		{
		}
	}
}
