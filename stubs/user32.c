/* Stand-in for the Windows user32.dll: only SystemParametersInfoA, which the tray form calls
   with action 20 (SPI_SETDESKWALLPAPER). There is no Windows desktop here, so the path given is
   recorded as the wallpaper: written to the file named by $DESKTOP_WALLPAPER and printed. */
#include <stdio.h>
#include <stdlib.h>

int SystemParametersInfoA(int uAction, int uParam, const char *lpvParam, int fuWinIni)
{
    const char *record = getenv("DESKTOP_WALLPAPER");
    FILE *f;
    if (uAction != 20)
        return 0;
    if (record && (f = fopen(record, "w"))) {
        fputs(lpvParam, f);
        fclose(f);
    }
    printf("%s\n", lpvParam);
    fflush(stdout);
    return 1;
}
