using System;

using System.Windows.Forms;
using System.Management;
namespace Configuration
{
	/// <summary>
	/// Handler receiving ProgressEventArgs with a message and a percent.
	/// </summary>
	public delegate void ConfigProgressHandler(object sender, Progress.ProgressEventArgs e);
}
