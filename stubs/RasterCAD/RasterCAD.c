/* Stand-in for "TorsaLor Raster CAD.exe", the suite's raster CAD program that 008 (Image TorsaLor) starts with
   Shell and watches by its process name, its own window disabled while the CAD runs. A whole CAD program is
   not rebuilt: this plain stand-in runs for a moment and ends, handing nothing back. */
#include <unistd.h>

int main(void)
{
    sleep(3);
    return 0;
}
