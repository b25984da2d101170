/*
 * Stand-in for Windows' winmm.dll: the sound mixer calls that the client's VolumeControl (001)
 * makes. One mixer (device 0) with a speakers destination line that has one volume control,
 * range 0 to 65535. Structs are filled at the offsets VolumeControl's layouts read them from.
 * Built by `dotnet build` as libwinmm.so beside the client, where Mono's DllImport finds it.
 */
#include <stdint.h>
#include <string.h>

#define MMSYSERR_NOERROR 0
#define MMSYSERR_BADDEVICEID 2
#define MMSYSERR_INVALHANDLE 5
#define MIXERR_INVALLINE 1024
#define MIXERR_INVALCONTROL 1025

#define MIXER_GETLINEINFOF_COMPONENTTYPE 3
#define MIXER_GETLINECONTROLSF_ONEBYTYPE 2
#define MIXER_QUERYMASK 0xF
#define COMPONENTTYPE_DST_SPEAKERS 4
#define CONTROLTYPE_VOLUME 0x50030001u

#define SPEAKERS_LINE_ID 0xFFFF0000u
#define VOLUME_CONTROL_ID 1

static int mixer;

/* MixerLine, sequential: five uints, a pointer, then ComponentType and the counts. */
struct mixer_line
{
	uint32_t size, destination, source, lineId, status;
	void *userData;
	uint32_t componentType, channelCount, connectionCount, controlCount;
};

int mixerOpen(void **handle, unsigned int deviceId, void *callback, void *instance, unsigned int flags)
{
	(void)callback; (void)instance; (void)flags;
	if (deviceId != 0)
		return MMSYSERR_BADDEVICEID;
	*handle = &mixer;
	return MMSYSERR_NOERROR;
}

int mixerClose(void *handle)
{
	return handle == &mixer ? MMSYSERR_NOERROR : MMSYSERR_INVALHANDLE;
}

int mixerGetLineInfo(void *handle, struct mixer_line *line, unsigned int flags)
{
	if (handle != &mixer)
		return MMSYSERR_INVALHANDLE;
	if ((flags & MIXER_QUERYMASK) != MIXER_GETLINEINFOF_COMPONENTTYPE || line->componentType != COMPONENTTYPE_DST_SPEAKERS)
		return MIXERR_INVALLINE;
	line->destination = 0;
	line->source = 0;
	line->lineId = SPEAKERS_LINE_ID;
	line->status = 1;
	line->channelCount = 2;
	line->connectionCount = 0;
	line->controlCount = 1;
	return MMSYSERR_NOERROR;
}

/* MixerLineControls, explicit: LineId at 4, ControlType at 8, ItemSize at 16, Pointer at 20.
 * MixerControlData, explicit: ControlId at 0, range Minimum at 100 and Maximum at 104. */
int mixerGetLineControls(void *handle, unsigned char *controls, unsigned int flags)
{
	uint32_t lineId, controlType, itemSize, controlId = VOLUME_CONTROL_ID;
	int32_t minimum = 0, maximum = 65535;
	unsigned char *control;
	if (handle != &mixer)
		return MMSYSERR_INVALHANDLE;
	memcpy(&lineId, controls + 4, 4);
	memcpy(&controlType, controls + 8, 4);
	memcpy(&itemSize, controls + 16, 4);
	memcpy(&control, controls + 20, sizeof control);
	if ((flags & MIXER_QUERYMASK) != MIXER_GETLINECONTROLSF_ONEBYTYPE || lineId != SPEAKERS_LINE_ID || controlType != CONTROLTYPE_VOLUME || itemSize < 108)
		return MIXERR_INVALCONTROL;
	memset(control, 0, itemSize);
	memcpy(control, &controlId, 4);
	memcpy(control + 100, &minimum, 4);
	memcpy(control + 104, &maximum, 4);
	return MMSYSERR_NOERROR;
}
