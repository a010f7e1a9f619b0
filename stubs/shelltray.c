/* Stand-in for the part of the Windows shell that the taskbar console reads: user32's FindWindow
   and shell32's SHAppBarMessage. This machine has no Windows taskbar, so it is read from the
   setting SHELL_TRAY="edge left top right bottom state" in the environment, e.g.
   SHELL_TRAY="3 0 1040 1920 1080 2" for a taskbar at the bottom (edge 3) that is always on top
   (state bit 2; bit 1 is AutoHide). Without the setting there is no taskbar. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

typedef struct { int32_t left, top, right, bottom; } RECT;
typedef struct {
    uint32_t cbSize;
    void *hWnd;
    uint32_t uCallbackMessage;
    uint32_t uEdge;
    RECT rc;
    intptr_t lParam;
} APPBARDATA;

enum { ABM_GETSTATE = 4, ABM_GETTASKBARPOS = 5 };

static int read_tray(uint32_t *edge, RECT *rc, uint32_t *state)
{
    const char *setting = getenv("SHELL_TRAY");
    return setting && sscanf(setting, "%u %d %d %d %d %u", edge, &rc->left, &rc->top, &rc->right,
                             &rc->bottom, state) == 6;
}

void *FindWindow(const char *lpClassName, const char *lpWindowName)
{
    uint32_t edge, state;
    RECT rc;
    (void)lpWindowName;
    if (lpClassName && strcmp(lpClassName, "Shell_TrayWnd") == 0 && read_tray(&edge, &rc, &state))
        return (void *)1;
    return NULL;
}

uintptr_t SHAppBarMessage(uint32_t dwMessage, APPBARDATA *pData)
{
    uint32_t edge, state;
    RECT rc;
    if (!read_tray(&edge, &rc, &state))
        return 0;
    if (dwMessage == ABM_GETTASKBARPOS) {
        pData->uEdge = edge;
        pData->rc = rc;
        return 1;
    }
    if (dwMessage == ABM_GETSTATE)
        return state;
    return 0;
}
