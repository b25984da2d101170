using System;

using System.Collections;
using System.Windows.Forms;
using System.Diagnostics;
using System.Management;
namespace Monitoring
{
	/// <summary>
	/// Orders Process objects by Id so arrays can be sorted and binary searched.
	/// </summary>
	public class ProcessIdComparer: IComparer
	{
		// Methods
		public int Compare(object first, object second)
		{
			// Exact type check; a null argument throws NullReferenceException and a subclass is
			// rejected.
			if (first.GetType() != typeof(Process) || second.GetType() != typeof(Process))
			{
				throw new ArgumentException("Given object is invalid");
			}
			Process left = first as Process;
			Process right = second as Process;
			if (left.Id > right.Id)
			{
				return 1;
			}
			if (left.Id < right.Id)
			{
				return -1;
			}
			return 0;
		}
	}
}
