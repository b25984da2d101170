using System;
namespace Audio
{
	/// <summary>
	/// Thrown when a winmm mixer call fails.
	/// </summary>
	public class VolumeControlException: Exception
	{
		public VolumeControlException(string message): base(message)
		{
		}
	}
}
