/*
 * Stand-in for Windows' user32 (the desktop), which is not to be had here.
 * Built as libuser32.so beside ElnoTix.exe, Mono loads it for "user32".
 * It prints each call it receives and reports success.
 */
#include <stdio.h>

int SystemParametersInfoA(int action, int param, const char *path, int winini)
{
    printf("user32: SystemParametersInfo action=%d param=%d path=%s winini=%d\n",
           action, param, path ? path : "(null)", winini);
    fflush(stdout);
    return 1;
}
