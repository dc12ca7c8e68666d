/* Stand-in for the point-of-sale program PosPdv.exe: it records its arguments in
   PosPdv.exe.log beside itself, then waits until it is stopped. */
#include <stdio.h>
#include <string.h>
#include <unistd.h>

int main(int argc, char **argv)
{
    char log[4096] = "";
    FILE *f;
    int i;

    readlink("/proc/self/exe", log, sizeof log - 5);
    f = fopen(strcat(log, ".log"), "a");
    for (i = 1; i < argc; i++)
        fprintf(f, "%s%s", argv[i], i < argc - 1 ? " " : "");
    fprintf(f, "\n");
    fclose(f);
    for (;;)
        pause();
}
