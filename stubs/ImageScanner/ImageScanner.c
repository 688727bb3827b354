/* Stand-in for "Image Scanner.exe", the suite's scanner program that 008 (Image TorsaLor) starts with Shell and
   watches by its process name, its own window disabled while the scanner runs. A scanner is a device: this
   plain stand-in runs for a moment and ends, handing nothing back. */
#include <unistd.h>

int main(void)
{
    sleep(3);
    return 0;
}
