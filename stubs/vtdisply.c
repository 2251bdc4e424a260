/* Stand-in for the display driver's vtdisply.dll, which this machine does not have. Mono loads
 * libvtdisply.so from the program's folder. It keeps the screen's orientation code, which
 * starts at 0 (normal), and writes each call and change to standard error. */
#include <stdio.h>

static int orientation;

int S3Dsp_Initialize(void) {
    fprintf(stderr, "vtdisply: Initialize\n");
    return 1;
}

int S3Dsp_Finalize(void) {
    fprintf(stderr, "vtdisply: Finalize\n");
    return 1;
}

int S3Dsp_GetOrientationState(int *state) {
    *state = orientation;
    return 1;
}

int S3Dsp_SetOrientationState(int state) {
    fprintf(stderr, "vtdisply: orientation %d -> %d\n", orientation, state);
    orientation = state;
    return 1;
}
