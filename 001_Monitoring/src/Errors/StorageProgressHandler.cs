using System;

using System.Windows.Forms;
using System.Management;
namespace Errors
{
	/// <summary>
	/// Handler receiving ProgressEventArgs with a message and a percent.
	/// </summary>
	public delegate void StorageProgressHandler(object sender, Progress.ProgressEventArgs e);
}
