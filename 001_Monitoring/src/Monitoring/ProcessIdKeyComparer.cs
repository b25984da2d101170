using System;

using System.Collections;
using System.Windows.Forms;
using System.Diagnostics;
using System.Management;
namespace Monitoring
{
	/// <summary>
	/// Compares a Process with a raw int id, for binary search by id over an array sorted by
	/// ProcessIdComparer.
	/// </summary>
	public class ProcessIdKeyComparer: IComparer
	{
		// Methods
		public int Compare(object first, object second)
		{
			if (first.GetType() != typeof(Process))
			{
				throw new ArgumentException("Given object is invalid");
			}
			Process process = first as Process;
			// The second argument must be a boxed int, or the cast throws.
			int id = (int)second;
			if (process.Id > id)
			{
				return 1;
			}
			if (process.Id < id)
			{
				return -1;
			}
			return 0;
		}
	}
}
