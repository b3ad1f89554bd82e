/* Stand-in for Windows' user32.dll (Mono loads it as libuser32.so from LD_LIBRARY_PATH), with
 * the one function WakeupFT calls. It does not shut this machine down: it reports the request
 * it got, on the file named by STUBS_LOG or else on standard output, and answers success. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static void spell(char *text, int set, const char *name)
{
    if (!set)
        return;
    if (*text)
        strcat(text, ", ");
    strcat(text, name);
}

int ExitWindowsEx(unsigned int flags, unsigned int reason)
{
    char text[64] = "";
    spell(text, flags & 4, "force");
    spell(text, flags & 1, "shutdown");
    spell(text, flags & 2, "reboot");
    spell(text, !(flags & 3), "logoff");
    const char *log = getenv("STUBS_LOG");
    FILE *out = log ? fopen(log, "a") : stdout;
    if (!out)
        return 0;
    fprintf(out, "user32: ExitWindowsEx flags %u (%s) reason 0x%x\n", flags, text, reason);
    if (log)
        fclose(out);
    else
        fflush(out);
    return 1;
}
