/* Stand-in for Windows' ExitWindowsEx (user32.dll), built as libuser32.so for Mono on Linux.
 * Module1.シャットダウンする asks Windows to power the machine off. A machine's power is a device and is
 * not driven from here: this prints what it was asked on standard error and powers nothing off. */
#include <stdio.h>

int ExitWindowsEx(unsigned int flags, int reason)
{
    fprintf(stderr, "ExitWindowsEx(flags=0x%x, reason=%d): stand-in, nothing is powered off\n", flags, reason);
    return 1;
}
