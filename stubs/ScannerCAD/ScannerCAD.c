/* Stand-in for "Image Scanner.exe" and "TorsaLor Raster CAD.exe", the suite's scanner and raster CAD programs
   that 008 (Image TorsaLor) starts with Shell and watches by their process names, its own window disabled while
   they run. A scanner is a device and a whole CAD program is not rebuilt: built under both names, this plain
   stand-in runs for a moment and ends, handing nothing back. */
#include <unistd.h>

int main(void)
{
    sleep(3);
    return 0;
}
