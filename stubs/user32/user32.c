/*
 * Stand-in for Windows' user32.dll: the SystemParametersInfo actions and GetCaretBlinkTime that
 * CaretBlink (004) and GHMouseSettings (006) call. Built by `dotnet build` as libuser32.so beside
 * their output, where Mono's DllImport("user32.dll") finds it. The values live in a small state
 * file ($HOME/.gamehouse-user32) so that a later run reads what an earlier one set; the defaults
 * are Windows' own.
 */
#include <stdio.h>
#include <stdlib.h>
#include <stdint.h>

#define SPI_GETKEYBOARDSPEED 10
#define SPI_SETKEYBOARDSPEED 11
#define SPI_GETKEYBOARDDELAY 22
#define SPI_SETKEYBOARDDELAY 23
#define SPI_GETMOUSESPEED 0x70
#define SPI_SETMOUSESPEED 0x71

struct settings { int mouseSpeed, keyboardSpeed, keyboardDelay, caretBlinkTime; };

static void state_path(char *path, size_t size)
{
	const char *home = getenv("HOME");
	snprintf(path, size, "%s/.gamehouse-user32", home ? home : ".");
}

static struct settings load(void)
{
	struct settings s = { 10, 31, 1, 530 };
	char path[4096];
	state_path(path, sizeof path);
	FILE *f = fopen(path, "r");
	if (f)
	{
		if (fscanf(f, "%d %d %d %d", &s.mouseSpeed, &s.keyboardSpeed, &s.keyboardDelay, &s.caretBlinkTime) != 4)
			s = (struct settings){ 10, 31, 1, 530 };
		fclose(f);
	}
	return s;
}

static int save(struct settings s)
{
	char path[4096];
	state_path(path, sizeof path);
	FILE *f = fopen(path, "w");
	if (!f)
		return 0;
	fprintf(f, "%d %d %d %d\n", s.mouseSpeed, s.keyboardSpeed, s.keyboardDelay, s.caretBlinkTime);
	return fclose(f) == 0;
}

int SystemParametersInfo(unsigned int uiAction, unsigned int uiParam, void *pvParam, unsigned int fWinIni)
{
	struct settings s = load();
	(void)fWinIni;
	switch (uiAction)
	{
	case SPI_GETMOUSESPEED: *(int *)pvParam = s.mouseSpeed; return 1;
	case SPI_SETMOUSESPEED: s.mouseSpeed = (int)(intptr_t)pvParam; return save(s);
	case SPI_GETKEYBOARDSPEED: *(int *)pvParam = s.keyboardSpeed; return 1;
	/* CaretBlink passes uiParam as a 16-bit short: only its low half is the value. */
	case SPI_SETKEYBOARDSPEED: s.keyboardSpeed = (int)(uiParam & 0xFFFF); return save(s);
	case SPI_GETKEYBOARDDELAY: *(int *)pvParam = s.keyboardDelay; return 1;
	case SPI_SETKEYBOARDDELAY: s.keyboardDelay = (int)(uiParam & 0xFFFF); return save(s);
	default: return 0;
	}
}

unsigned int GetCaretBlinkTime(void)
{
	return (unsigned int)load().caretBlinkTime;
}
