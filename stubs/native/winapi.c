/* Stand-in for the Windows DLL functions the game calls (kernel32, shell32, WINMM), which this
 * system does not have. Built into libwinapi.so and mapped to those DLL names by <dllmap> entries
 * in the program's App.config. */
#include <stdio.h>
#include <string.h>
#include <time.h>
#include <unistd.h>

/* kernel32: blocks the calling thread for the milliseconds asked. */
void Sleep(int milliseconds)
{
    struct timespec wait = { milliseconds / 1000, (milliseconds % 1000) * 1000000L };
    nanosleep(&wait, NULL);
}

/* shell32: stands in for the browser. It reports the address it was asked to open and answers
 * success, which ShellExecute gives as a value above 32. */
int ShellExecuteA(int window, const char *operation, const char *file, const char *parameters,
                  const char *directory, int show)
{
    fprintf(stderr, "ShellExecute: open %s\n", file ? file : "");
    return 33;
}

/* WINMM: stands in for the sound device. It reports the file and answers whether it exists; the
 * game builds the path with backslashes, read here as the folder separators they are. */
int sndPlaySound(const char *file, int options)
{
    char path[4096];
    size_t i;
    if (file == NULL) return 0;
    strncpy(path, file, sizeof path - 1);
    path[sizeof path - 1] = '\0';
    for (i = 0; path[i]; i++) if (path[i] == '\\') path[i] = '/';
    fprintf(stderr, "sndPlaySound: %s\n", path);
    return access(path, R_OK) == 0;
}
