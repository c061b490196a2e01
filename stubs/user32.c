/*
 * Stand-in for the display part of user32.dll, for Linux and Mono, where no such DLL exists.
 * resChanger calls ChangeDisplaySettingsA to switch the screen mode; with no display to change,
 * this library takes the mode asked for and writes it to standard error.
 */
#include <stdio.h>

#define DISP_CHANGE_SUCCESSFUL 0

/* DEVMODEA as user32 lays it out, 156 bytes; only the members that resChanger sets are named. */
typedef struct {
    char dmDeviceName[32];
    unsigned short dmSpecVersion, dmDriverVersion, dmSize, dmDriverExtra;
    unsigned int dmFields;
    char dmOtherFields[60];
    unsigned int dmBitsPerPel, dmPelsWidth, dmPelsHeight;
    char dmDisplayFields[40];
} DEVMODEA;

_Static_assert(sizeof(DEVMODEA) == 156, "DEVMODEA is 156 bytes");

int ChangeDisplaySettingsA(const DEVMODEA *mode, unsigned int flags)
{
    fprintf(stderr, "user32: display mode %ux%u\n", mode->dmPelsWidth, mode->dmPelsHeight);
    return DISP_CHANGE_SUCCESSFUL;
}
