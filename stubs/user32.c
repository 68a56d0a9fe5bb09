/* Plain stand-in for the display scaling setting behind user32's SystemParametersInfo, as
 * 001_DPIScaling/src/DPIScaling/Globals.vb calls it. Nothing here changes a display.
 * SPI_GETLOGICALDPIOVERRIDE (158) answers success. SPI_SETLOGICALDPIOVERRIDE (159) keeps the
 * relative step it is given (lpvParam, the code's FlatIndex) in the file named by the
 * environment variable DPI_STEP_FILE, or else dpi_step.txt in the working directory.
 * Mono finds this library as libuser32.so on LD_LIBRARY_PATH. */
#include <stdio.h>
#include <stdlib.h>

#define SPI_GETLOGICALDPIOVERRIDE 158
#define SPI_SETLOGICALDPIOVERRIDE 159

long SystemParametersInfo(long action, int param, int *value, int winini)
{
    const char *path = getenv("DPI_STEP_FILE");
    FILE *f;
    (void)value; (void)winini;
    if (action == SPI_GETLOGICALDPIOVERRIDE) return 1;
    if (action != SPI_SETLOGICALDPIOVERRIDE) return 0;
    f = fopen(path && *path ? path : "dpi_step.txt", "w");
    if (!f) return 0;
    fprintf(f, "%d\n", param);
    return fclose(f) == 0;
}
