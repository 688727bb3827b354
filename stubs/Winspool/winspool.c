/* Stand-in for winspool.drv, a Windows DLL that is not to be had here. SetDefaultPrinterA, which 008's print
   window calls when a printer is picked, makes the named CUPS printer the user's default as `lpoptions -d`
   does for a user: the "Default" line of ~/.cups/lpoptions, the other printers' lines kept. 008 maps it in
   with Mono's dllmap in its .exe.config. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>

int SetDefaultPrinterA(const char *printer)
{
    char file[4096], line[1024], rest[16384] = "";
    FILE *f;
    snprintf(file, sizeof file, "%s/.cups", getenv("HOME"));
    mkdir(file, 0700);
    strcat(file, "/lpoptions");
    if ((f = fopen(file, "r")) != NULL) {
        while (fgets(line, sizeof line, f) && strlen(rest) + strlen(line) < sizeof rest - 8)
            if (strncmp(line, "Default ", 8) == 0)
                strcat(strcat(rest, "Dest "), line + 8);
            else
                strcat(rest, line);
        fclose(f);
    }
    if ((f = fopen(file, "w")) == NULL)
        return 0;
    fprintf(f, "Default %s\n%s", printer, rest);
    return fclose(f) == 0;
}
