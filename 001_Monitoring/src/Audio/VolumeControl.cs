using System;

using System.Drawing;
using System.Windows.Forms;
using System.Management;
using System.Runtime.InteropServices;
using System.Security.Cryptography;
namespace Audio
{
	public partial class VolumeControl
	{
		// Fields
		private const int NoError = 0;
		/// <summary>
		/// Zero means no mixer is open; the finalizer checks this before closing.
		/// </summary>
		private IntPtr mixerHandle = IntPtr.Zero;
		private uint volumeControlId = 0;
		private uint volumeMinimum = 0;
		private uint volumeMaximum = 0;
		/// <summary>
		/// Flags and control-type values passed to the winmm mixer calls; they must match the
		/// Windows constants.
		/// </summary>
		private const uint ObjectHandleFlag = 0x80000000;
		private const uint ObjectMixerFlag = 0;
		private const uint ObjectHMixerFlag = 0x80000000;
		private const uint ControlClassFader = 0x50000000;
		private const uint ControlUnitsUnsigned = 0x30000;
		private const uint ControlFaderUnsigned = 0x50030000;
		/// <summary>
		/// Volume type equals fader class 0x50000000 plus unsigned units 0x30000 plus 1.
		/// </summary>
		private const uint ControlTypeVolume = 0x50030001;
		private const uint ControlUnitsBoolean = 0x10000;
		private const uint GetLineInfoComponentType = 3;
		private const uint GetLineControlsOneByType = 2;
		private const uint GetControlDetailsValue = 0;
		/// <summary>
		/// Name lengths in characters; they size the name fields of the marshalled structs.
		/// </summary>
		private const int ShortNameLength = 0x10;
		private const int LongNameLength = 0x40;
		private const int ProductNameLength = 0x20;
		private const uint ComponentTypeDestinationFirst = 0;
		private const uint ComponentTypeSpeakers = 4;
		private const uint SetControlDetailsValue = 0;
		
		// Methods
		public VolumeControl()
		{
			InitializeMixer();
		}

		/// <summary>
		/// Opens mixer 0 and keeps the id and range of its speakers' volume control.
		/// </summary>
		private void InitializeMixer()
		{
			int result = MixerOpen(ref mixerHandle, 0, IntPtr.Zero, IntPtr.Zero, ObjectMixerFlag);
			if (result != NoError)
			{
				throw new VolumeControlException("Error opening mixer.\nResult = " + result.ToString("X8"));
			}
			MixerLine line = new MixerLine();
			line.Size = (uint)Marshal.SizeOf(line);
			line.ComponentType = ComponentTypeDestinationFirst + ComponentTypeSpeakers;
			result = MixerGetLineInfo(mixerHandle, ref line, ObjectHMixerFlag | GetLineInfoComponentType);
			if (result != NoError)
			{
				throw new VolumeControlException("Error finding the speakers line.\nResult = " + result.ToString("X8"));
			}
			MixerLineControls lineControls = new MixerLineControls();
			lineControls.Size = (uint)Marshal.SizeOf(lineControls);
			lineControls.LineId = line.LineId;
			lineControls.ControlType = ControlTypeVolume;
			lineControls.ControlCount = 1;
			lineControls.ItemSize = (uint)Marshal.SizeOf(typeof(MixerControlData));
			lineControls.Pointer = Marshal.AllocCoTaskMem((int)lineControls.ItemSize);
			try
			{
				result = MixerGetLineControls(mixerHandle, ref lineControls, ObjectHMixerFlag | GetLineControlsOneByType);
				if (result != NoError)
				{
					throw new VolumeControlException("Error finding the volume control.\nResult = " + result.ToString("X8"));
				}
				MixerControlData control = (MixerControlData)Marshal.PtrToStructure(lineControls.Pointer, typeof(MixerControlData));
				volumeControlId = control.ControlId;
				volumeMinimum = (uint)control.RangeData.Minimum;
				volumeMaximum = (uint)control.RangeData.Maximum;
			}
			finally
			{
				Marshal.FreeCoTaskMem(lineControls.Pointer);
			}
		}

		/// <summary>
		/// Closes the mixer handle at finalization; a nonzero result throws from the finalizer
		/// thread.
		/// </summary>
		~VolumeControl()
		{
			if (mixerHandle != IntPtr.Zero)
			{
				int result = MixerClose(mixerHandle);
				if (result != NoError)
				{
					throw new VolumeControlException("Error closing volume control.\nResult = " + result.ToString("X8"));
				}
				mixerHandle = IntPtr.Zero;
			}
		}
		
		
		/// <summary>
		/// Declarations of winmm mixer functions; each returns 0 on success.
		/// </summary>
		[DllImport("winmm.dll", EntryPoint = "mixerOpen")]
		private static extern int MixerOpen(ref IntPtr handle, uint deviceId, IntPtr callback, IntPtr instance, uint flags);
		
		
		[DllImport("winmm.dll", EntryPoint = "mixerClose")]
		private static extern int MixerClose(IntPtr handle);
		
		
		[DllImport("winmm.dll", EntryPoint = "mixerGetControlDetails")]
		private static extern int MixerGetControlDetails(IntPtr handle, ref MixerControlDetails details, uint flags);
		
		
		[DllImport("winmm.dll", EntryPoint = "mixerSetControlDetails")]
		private static extern int MixerSetControlDetails(IntPtr handle, ref MixerControlDetails details, uint flags);
		
		
		[DllImport("winmm.dll", EntryPoint = "mixerGetLineInfo")]
		private static extern int MixerGetLineInfo(IntPtr handle, ref MixerLine line, uint flags);
		
		
		[DllImport("winmm.dll", EntryPoint = "mixerGetLineControls")]
		private static extern int MixerGetLineControls(IntPtr handle, ref MixerLineControls controls, uint flags);

		// Nested Types
		[StructLayout(LayoutKind.Sequential, CharSet = CharSet.Auto)]
		private struct MixerLine
		{
			public uint Size;
			public uint Destination;
			public uint Source;
			public uint LineId;
			public uint Status;
			public IntPtr UserData;
			public uint ComponentType;
			public uint ChannelCount;
			public uint ConnectionCount;
			public uint ControlCount;
			[MarshalAs(UnmanagedType.ByValTStr, SizeConst = ShortNameLength)]
			public string ShortName;
			[MarshalAs(UnmanagedType.ByValTStr, SizeConst = LongNameLength)]
			public string Name;
		}

		[StructLayout(LayoutKind.Sequential, CharSet = CharSet.Auto)]
		private struct MixerRange
		{
			public int Minimum;
			public int Maximum;
		}

		[StructLayout(LayoutKind.Sequential, CharSet = CharSet.Auto)]
		private struct MixerMetrics
		{
			public uint Low;
			public uint High;
		}

		/// <summary>
		/// Explicit offsets mirror the native control layout; Bounds and Metrics share offset 100
		/// as a union.
		/// </summary>
		[StructLayout(LayoutKind.Explicit, CharSet = CharSet.Auto)]
		private unsafe struct MixerControlData
		{
			[FieldOffset(0)]
			public uint ControlId;
			[FieldOffset(4)]
			public uint ItemCount;
			[FieldOffset(8)]
			public uint Reserved1;
			[FieldOffset(12)]
			public uint Reserved2;
			[FieldOffset(16)]
			public uint Reserved3;
			/// <summary>
			/// Short name occupies 16 chars from offset 20, long name 64 from 36. They are inline
			/// buffers: a string field at these offsets can't load in a 64-bit process.
			/// </summary>
			[FieldOffset(20)]
			public fixed byte ShortName[ShortNameLength];
			[FieldOffset(36)]
			public fixed byte LongName[LongNameLength];
			[FieldOffset(100)]
			public MixerRange RangeData;
			[FieldOffset(100)]
			public MixerMetrics MetricsData;
			/// <summary>
			/// Both metadata fields share offset 124, so writing one overwrites the other.
			/// </summary>
			[FieldOffset(124)]
			public uint Metadata1;
			[FieldOffset(124)]
			public uint Metadata2;
		}

		[StructLayout(LayoutKind.Explicit, CharSet = CharSet.Auto)]
		private struct MixerLineControls
		{
			/// <summary>
			/// ControlId and ControlType share offset 8; which one applies depends on the query
			/// flag.
			/// </summary>
			[FieldOffset(0)]
			public uint Size;
			[FieldOffset(4)]
			public uint LineId;
			[FieldOffset(8)]
			public uint ControlId;
			[FieldOffset(8)]
			public uint ControlType;
			[FieldOffset(12)]
			public uint ControlCount;
			[FieldOffset(16)]
			public uint ItemSize;
			/// <summary>
			/// Offset 20 for an IntPtr assumes 4-byte pointers, so this layout is 32-bit only.
			/// </summary>
			[FieldOffset(20)]
			public IntPtr Pointer;
		}

		[StructLayout(LayoutKind.Explicit, CharSet = CharSet.Auto)]
		private struct MixerControlDetails
		{
			[FieldOffset(0)]
			public uint Size;
			[FieldOffset(4)]
			public uint ControlIdValue;
			[FieldOffset(8)]
			public uint Channels;
			/// <summary>
			/// DetailsHandle and MultipleItems overlap at offset 12 as a union.
			/// </summary>
			[FieldOffset(12)]
			public IntPtr DetailsHandle;
			[FieldOffset(12)]
			public uint MultipleItems;
			[FieldOffset(16)]
			public uint DetailsSize;
			[FieldOffset(20)]
			public IntPtr DetailsPointer;
		}

		[StructLayout(LayoutKind.Sequential, CharSet = CharSet.Auto)]
		private struct MixerDeviceId
		{
			public uint Id;
		}

		/// <summary>
		/// Left and right channel volume values for a stereo line.
		/// </summary>
		public struct ChannelVolume
		{
			public uint Left;
			public uint Right;
		}
	}
}
