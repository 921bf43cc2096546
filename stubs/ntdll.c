/* Stand-in for Windows' ntdll.dll: the two calls that Form1.mypower makes. It shuts nothing
   down; it appends one line naming the call and its arguments to $PELBEFEN_STUB_LOG (stderr
   when unset) and returns 0, success. Built as libntdll.so, which Mono finds on LD_LIBRARY_PATH. */
#include <stdio.h>
#include <stdlib.h>
#include <stdarg.h>

static void report(const char *format, ...)
{
    const char *path = getenv("PELBEFEN_STUB_LOG");
    FILE *out = path ? fopen(path, "a") : stderr;
    va_list args;
    if (!out)
        return;
    va_start(args, format);
    vfprintf(out, format, args);
    va_end(args);
    fputc('\n', out);
    if (out != stderr)
        fclose(out);
}

int RtlAdjustPrivilege(void *privilege, int new_value, int new_thread, int *old_value)
{
    report("RtlAdjustPrivilege(%ld, %d, %d)", (long)privilege, new_value, new_thread);
    *old_value = 0;
    return 0;
}

int NtShutdownSystem(int shutdown_number)
{
    report("NtShutdownSystem(%d)", shutdown_number);
    return 0;
}
