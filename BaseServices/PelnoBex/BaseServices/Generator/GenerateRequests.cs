using System.Collections;
using System.Collections.Generic;

namespace PelnoBex.BaseServices.Generator
{
	/// <summary>
	/// A project's queue of files to generate, in the order they were added.
	/// </summary>
	public class GenerateRequests : IEnumerable
	{
		private readonly List<GenerateRequest> items = new List<GenerateRequest>();

		public GenerateRequests()
		{
		}

		public int Count
		{
			get { return items.Count; }
		}

		public void Add(GenerateRequest request)
		{
			items.Add(request);
		}

		public IEnumerator GetEnumerator()
		{
			return items.GetEnumerator();
		}
	}
}
