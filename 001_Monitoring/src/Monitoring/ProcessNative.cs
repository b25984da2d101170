using System.Windows.Forms;
using System.Management;
using System.Runtime.InteropServices;
namespace Monitoring
{
	/// <summary>
	/// Native declarations for querying processes through kernel32 and ntdll.
	/// </summary>
	public class ProcessNative
	{
		// Methods
		[DllImport("KERNEL32.DLL", EntryPoint = "OpenProcess")]
		private static extern int OpenProcess(ProcessNative.ProcessAccessRights desiredAccess, bool inheritHandle, int processId);
		
		
		[DllImport("KERNEL32.DLL", EntryPoint = "CloseHandle")]
		private static extern int CloseHandle(int handle);
		
		
		[DllImport("NTDLL.DLL", EntryPoint = "NtQueryInformationProcess")]
		private static extern int NtQueryInformationProcess(int processHandle, ProcessNative.ProcessInfoClass infoClass, ref ProcessNative.ProcessBasicInformation information, int length, ref int returnLength);

		// Nested Types
		private enum ProcessAccessRights: int
		{
			Delete = 0x10000,
			ReadControl = 0x20000,
			WriteDac = 0x40000,
			WriteOwner = 0x80000,
			Synchronize = 0x100000,
			AllAccess = 0x1F0000,
			Terminate = 1,
			CreateThread = 2,
			SetSessionId = 4,
			VmOperation = 8,
			VmRead = 0x10,
			VmWrite = 0x20,
			DupHandle = 0x40,
			CreateProcess = 0x80,
			SetQuota = 0x100,
			SetInformation = 0x200,
			QueryInformation = 0x400,
			QueryLimitedInformation = 0x100FFF
		}
		
		private enum ProcessInfoClass: int
		{
			BasicInformation = 0,
			QuotaLimits = 1,
			IoCounters = 2,
			VmCounters = 3,
			Times = 4,
			BasePriority = 5,
			RaisePriority = 6,
			DebugPort = 7,
			ExceptionPort = 8,
			AccessToken = 9,
			LdtInformation = 10,
			LdtSize = 11,
			DefaultHardErrorMode = 12,
			IoPortHandlers = 13,
			PooledUsageAndLimits = 14,
			WorkingSetWatch = 15,
			UserModeIopl = 16,
			EnableAlignmentFaultFixup = 17,
			PriorityClass = 18,
			Wx86Information = 19,
			HandleCount = 20,
			AffinityMask = 21,
			PriorityBoost = 22,
			DeviceMap = 23
		}
		
		/// <summary>
		/// Fields are int-sized, so this layout matches the native struct only in a 32-bit process.
		/// </summary>
		public struct ProcessBasicInformation
		{
			// Fields
			public int ExitStatus;
			public int PebBaseAddress;
			public int AffinityMask;
			public int BasePriorityValue;
			public int UniqueProcessId;
			public int InheritedProcessId;
		}
	}
}
