/* The native "PDF TorsaLor.exe" of the PDF maker stand-in (PdfTorsaLor.vb): it runs PdfTorsaLor.exe from its own
   folder inside Mono, so that the process carries the name 008 watches for, "PDF TorsaLor". */
#include <string.h>
#include <unistd.h>

int mono_main(int argc, char *argv[]); /* the entry point of the mono command, in libmono-2.0 */

int main(int argc, char *argv[])
{
    char exe[4096] = "";
    char *args[] = {argv[0], exe, NULL};
    readlink("/proc/self/exe", exe, sizeof exe - 1);
    strcpy(strrchr(exe, '/') + 1, "PdfTorsaLor.exe");
    return mono_main(2, args);
}
