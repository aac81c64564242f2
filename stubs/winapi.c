/* Stand-in for the Windows DLL functions (kernel32, user32, urlmon) that the suite declares and a job
 * reaches; Mono maps the DLL names to this library through the dllmap entries in each part's config.
 * File calls do the real work here; window calls answer as Windows does for a window it can't see. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

/* kernel32 */
int DeleteFile(const char *path) { return unlink(path) == 0; }

int CopyFile(const char *from, const char *to, int failIfExists)
{
    if (failIfExists && access(to, F_OK) == 0) return 0;
    FILE *in = fopen(from, "rb");
    if (!in) return 0;
    FILE *out = fopen(to, "wb");
    if (!out) { fclose(in); return 0; }
    char buf[65536];
    size_t n;
    int ok = 1;
    while ((n = fread(buf, 1, sizeof buf, in)) > 0)
        if (fwrite(buf, 1, n, out) != n) { ok = 0; break; }
    fclose(in);
    if (fclose(out) != 0) ok = 0;
    return ok;
}

void ExitProcess(intptr_t code) { exit((int)code); }

/* user32: no window of this machine is known by a Windows handle or caption. */
int ShowWindow(void *hwnd, int cmd) { return 0; }
int EnableWindow(void *hwnd, int enable) { return 0; }
void *FindWindow(void *className, const char *caption) { return NULL; }
int BringWindowToTop(void *hwnd) { return 0; }
int SetWindowPos(void *hwnd, void *after, int x, int y, int cx, int cy, unsigned flags) { return 1; }

/* urlmon: the MIME type of a RIFF buffer from its form type, as a UTF-16 string that the caller
 * frees (Marshal.FreeCoTaskMem). */
int FindMimeFromData(void *bc, const uint16_t *url, const unsigned char *buf, int size,
                     const uint16_t *proposed, int flags, uint16_t **mimeOut, int reserved)
{
    const char *mime = NULL;
    if (size >= 12 && memcmp(buf, "RIFF", 4) == 0) {
        if (memcmp(buf + 8, "WAVE", 4) == 0) mime = "audio/wav";
        else if (memcmp(buf + 8, "AVI ", 4) == 0) mime = "video/avi";
    }
    if (!mime) { *mimeOut = NULL; return (int)0x80004005; /* E_FAIL */ }
    size_t len = strlen(mime);
    uint16_t *out = malloc((len + 1) * sizeof *out);
    if (!out) return (int)0x8007000E; /* E_OUTOFMEMORY */
    for (size_t i = 0; i <= len; i++) out[i] = (unsigned char)mime[i];
    *mimeOut = out;
    return 0;
}
