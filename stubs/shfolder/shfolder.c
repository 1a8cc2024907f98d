/* Stand-in for shfolder.dll (Windows) on Linux under Mono: the one function the uninstaller (008) calls,
   SHGetFolderPath, mapped by the dllmap in 008's App.config and built by its project into libshfolder.so.
   CSIDL_COMMON_PROGRAMS (23), the all-users Start-menu programs folder, is the system-wide menu folder of the
   XDG spec here: the first folder of $XDG_DATA_DIRS (default /usr/local/share) plus "/applications".
   Other folders are not known here and give E_FAIL. The path is written as UTF-16, MAX_PATH characters at most. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define CSIDL_COMMON_PROGRAMS 23
#define MAX_PATH 260
#define S_OK 0
#define E_FAIL ((int32_t)0x80004005)

int32_t SHGetFolderPath(void *hwnd, int32_t csidl, void *token, uint32_t flags, uint16_t *path)
{
    const char *dirs = getenv("XDG_DATA_DIRS");
    char folder[MAX_PATH * 4];
    const unsigned char *p;
    int len, n = 0;
    uint32_t c;

    if (csidl != CSIDL_COMMON_PROGRAMS)
        return E_FAIL;
    if (dirs == NULL || *dirs == '\0')
        dirs = "/usr/local/share";
    len = (int)strcspn(dirs, ":");
    while (len > 1 && dirs[len - 1] == '/')
        len--;
    if (snprintf(folder, sizeof folder, "%.*s/applications", len, dirs) >= (int)sizeof folder)
        return E_FAIL;

    /* UTF-8 to UTF-16 */
    for (p = (const unsigned char *)folder; *p; n++) {
        if (*p < 0x80) c = *p++;
        else if (*p < 0xE0) { c = (*p++ & 0x1F) << 6; c |= *p ? (*p++ & 0x3F) : 0; }
        else if (*p < 0xF0) { c = (*p++ & 0x0F) << 12; c |= *p ? (*p++ & 0x3F) << 6 : 0; c |= *p ? (*p++ & 0x3F) : 0; }
        else { c = (*p++ & 0x07) << 18; c |= *p ? (*p++ & 0x3F) << 12 : 0; c |= *p ? (*p++ & 0x3F) << 6 : 0; c |= *p ? (*p++ & 0x3F) : 0; }
        if (n + (c > 0xFFFF) >= MAX_PATH - 1)
            return E_FAIL;
        if (c > 0xFFFF) { c -= 0x10000; path[n++] = (uint16_t)(0xD800 | (c >> 10)); c = 0xDC00 | (c & 0x3FF); }
        path[n] = (uint16_t)c;
    }
    path[n] = 0;
    return S_OK;
}
