using System;
using System.Collections;
using System.Collections.Generic;

namespace PelnoBex.BaseServices.Generator
{
	/// <summary>
	/// The project requests of a solution, by position or by project name (its case ignored).
	/// </summary>
	public class GenerateProjectRequests : IEnumerable
	{
		private readonly List<GenerateProjectRequest> items = new List<GenerateProjectRequest>();

		public int Count
		{
			get { return items.Count; }
		}

		public GenerateProjectRequest this[int index]
		{
			get { return items[index]; }
		}

		/// <summary>
		/// Null when no project has that name.
		/// </summary>
		public GenerateProjectRequest this[string projectName]
		{
			get { return items.Find(item => string.Equals(item.ProjectName, projectName, StringComparison.OrdinalIgnoreCase)); }
		}

		public void Add(GenerateProjectRequest request)
		{
			items.Add(request);
		}

		public IEnumerator GetEnumerator()
		{
			return items.GetEnumerator();
		}
	}
}
