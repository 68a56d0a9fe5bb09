/* Plain stand-in for the display scaling setting behind user32's SystemParametersInfo, as
 * 001_DPIScaling/src/DPIScaling/Globals.vb calls it. Nothing here changes a display.
 * SPI_GETLOGICALDPIOVERRIDE (158) answers success and writes to pvParam the recommended scale's
 * index times -1, the index being taken from the environment variable DPI_RECOMMENDED_INDEX
 * (0, that is 100%, when unset). SPI_SETLOGICALDPIOVERRIDE (159) keeps the relative step it is
 * given (uiParam, the code's FlatIndex) in the file named by the environment variable
 * DPI_STEP_FILE, or else dpi_step.txt in the working directory.
 * Mono finds this library as libuser32.so on LD_LIBRARY_PATH. */
#include <stdio.h>
#include <stdlib.h>

#define SPI_GETLOGICALDPIOVERRIDE 158
#define SPI_SETLOGICALDPIOVERRIDE 159

int SystemParametersInfo(unsigned int action, int param, int *value, unsigned int winini)
{
    const char *path = getenv("DPI_STEP_FILE");
    const char *recommended = getenv("DPI_RECOMMENDED_INDEX");
    FILE *f;
    (void)winini;
    if (action == SPI_GETLOGICALDPIOVERRIDE) {
        *value = -(recommended ? atoi(recommended) : 0);
        return 1;
    }
    if (action != SPI_SETLOGICALDPIOVERRIDE) return 0;
    f = fopen(path && *path ? path : "dpi_step.txt", "w");
    if (!f) return 0;
    fprintf(f, "%d\n", param);
    return fclose(f) == 0;
}
