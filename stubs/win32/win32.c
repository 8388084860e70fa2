/*
 * Stand-in for the Windows API (user32, kernel32, gdi32, wininet) under Mono.
 * Windows DLLs can't be had on Linux: every entry that the project calls is exported here,
 * and Mono reaches it through the dllmap lines that win32.targets writes into each
 * assembly's own .config file. It keeps a plain model of what the calls act on:
 * low-level hooks and key state, a display with a mode table, the system arrow cursor and
 * the process's proxy setting. Built with gcc by the README's build command.
 */
#include <stddef.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>
#include <dlfcn.h>

/* ---------------------------------------------------------------- hooks and input */

typedef int (*HOOKPROC)(int nCode, int wParam, void *lParam);

#define MAX_HOOKS 64
static struct { int handle; int type; HOOKPROC proc; } hooks[MAX_HOOKS];
static int hook_count, next_hook = 1;
static unsigned char key_down[256];
static int cursor_x, cursor_y;

int SetWindowsHookEx(int idHook, HOOKPROC proc, void *hMod, unsigned threadId)
{
    if (proc == NULL || hook_count == MAX_HOOKS) return 0;
    hooks[hook_count].handle = next_hook++;
    hooks[hook_count].type = idHook;
    hooks[hook_count].proc = proc;
    return hooks[hook_count++].handle;
}

int UnhookWindowsHookEx(int hhk)
{
    for (int i = 0; i < hook_count; i++)
        if (hooks[i].handle == hhk) {
            memmove(&hooks[i], &hooks[i + 1], (hook_count - i - 1) * sizeof hooks[0]);
            hook_count--;
            return 1;
        }
    return 0;
}

/* The newest hook is called first; each one hands on with CallNextHookEx. */
static int call_from(int index, int type, int nCode, int wParam, void *lParam)
{
    for (int i = index; i >= 0; i--)
        if (hooks[i].type == type) return hooks[i].proc(nCode, wParam, lParam);
    return 0;
}

int CallNextHookEx(int hhk, int nCode, intptr_t wParam, void *lParam)
{
    for (int i = 0; i < hook_count; i++)
        if (hooks[i].handle == hhk) return call_from(i - 1, hooks[i].type, nCode, (int)wParam, lParam);
    return 0;
}

#define WH_KEYBOARD_LL 13
#define WH_MOUSE_LL 14

typedef struct { uint32_t vkCode, scanCode, flags, time; uintptr_t dwExtraInfo; } KBDLLHOOKSTRUCT;
typedef struct { int32_t x, y; uint32_t mouseData, flags, time; uintptr_t dwExtraInfo; } MSLLHOOKSTRUCT;

static void set_key(int vk, int down)
{
    key_down[vk & 0xFF] = (unsigned char)down;
    /* A left or right Shift, Ctrl or Alt also sets the plain VK_SHIFT, VK_CONTROL or VK_MENU. */
    if (vk >= 0xA0 && vk <= 0xA5)
        key_down[0x10 + (vk - 0xA0) / 2] = (unsigned char)(key_down[vk & ~1] | key_down[vk | 1]);
}

void keybd_event(unsigned char vk, unsigned char scan, uint32_t flags, uintptr_t extra)
{
    int up = (flags & 2) != 0;
    int alt = key_down[0x12] || vk == 0x12 || vk == 0xA4 || vk == 0xA5;
    int sys = alt && !key_down[0x11];
    KBDLLHOOKSTRUCT k = { vk, scan, (up ? 0x80u : 0u) | 0x10u | (alt && !up ? 0x20u : 0u), 0, extra };
    call_from(hook_count - 1, WH_KEYBOARD_LL, 0, up ? (sys ? 0x105 : 0x101) : (sys ? 0x104 : 0x100), &k);
    /* The key state follows the event whether a hook swallowed it or not, so the
       administrator hotkeys can still be pressed while every key is blocked. */
    set_key(vk, !up);
}

short GetAsyncKeyState(int vk) { return key_down[vk & 0xFF] ? (short)0x8000 : 0; }
short GetKeyState(int vk) { return key_down[vk & 0xFF] ? (short)0x8000 : 0; }

static int display_width(void);
static int display_height(void);

static int mouse_hook(int wParam, uint32_t data, int x, int y, uintptr_t extra)
{
    MSLLHOOKSTRUCT m = { x, y, data, 1 /* LLMHF_INJECTED */, 0, extra };
    return call_from(hook_count - 1, WH_MOUSE_LL, 0, wParam, &m);
}

void mouse_event(uint32_t flags, int32_t dx, int32_t dy, int32_t data, uintptr_t extra)
{
    if (flags & 0x0001) {
        int x = (flags & 0x8000) ? (int)((int64_t)dx * display_width() / 65536) : cursor_x + dx;
        int y = (flags & 0x8000) ? (int)((int64_t)dy * display_height() / 65536) : cursor_y + dy;
        if (mouse_hook(0x200, 0, x, y, extra) == 0) { cursor_x = x; cursor_y = y; }
    }
    static const struct { uint32_t flag; int msg; } buttons[] = {
        { 0x0002, 0x201 }, { 0x0004, 0x202 }, { 0x0008, 0x204 }, { 0x0010, 0x205 },
        { 0x0020, 0x207 }, { 0x0040, 0x208 } };
    for (unsigned i = 0; i < sizeof buttons / sizeof buttons[0]; i++)
        if (flags & buttons[i].flag) mouse_hook(buttons[i].msg, 0, cursor_x, cursor_y, extra);
    if (flags & 0x0800) mouse_hook(0x20A, (uint32_t)data << 16, cursor_x, cursor_y, extra);
    if (flags & 0x1000) mouse_hook(0x20E, (uint32_t)data << 16, cursor_x, cursor_y, extra);
}

/* ---------------------------------------------------------------- windows */

int PostMessage(int hWnd, int msg, int wParam, void *lParam) { return 1; }
int OpenIcon(intptr_t hWnd) { return 1; }
int SetForegroundWindow(intptr_t hWnd) { return 1; }
int SetWindowPos(intptr_t hWnd, intptr_t after, int x, int y, int cx, int cy, unsigned flags) { return 1; }
intptr_t GetModuleHandle(const char *name) { return 1; }

/* ---------------------------------------------------------------- cursors */

static intptr_t system_arrow, next_cursor = 0x1000;

intptr_t LoadCursorFromFileA(const char *fileName)
{
    if (fileName == NULL) return 0;
    char *path = strdup(fileName);
    for (char *p = path; *p; p++) if (*p == '\\') *p = '/';
    int found = access(path, R_OK) == 0;
    free(path);
    return found ? next_cursor++ : 0;
}

intptr_t SetSystemCursor(intptr_t hcur, int id)
{
    if (hcur == 0) return 0;
    if (id == 32512) system_arrow = hcur;
    return 1;
}

intptr_t GetCursor(void) { return system_arrow; }
int SetCursor(int hcur) { return (int)system_arrow; }
intptr_t DestroyCursor(intptr_t hcur) { return 1; }
int GetIconInfo(intptr_t hIcon, void *info) { memset(info, 0, 32); return hIcon != 0; }
int DeleteObject(intptr_t obj) { return 1; }

/* ---------------------------------------------------------------- display */

/* DEVMODEA as Mono marshals the project's DEVMODE structure: 32-byte ANSI names, 156 bytes. */
typedef struct {
    char dmDeviceName[32];
    int16_t dmSpecVersion, dmDriverVersion, dmSize, dmDriverExtra;
    uint32_t dmFields;
    int16_t union1[4];
    int16_t dmScale, dmCopies, dmDefaultSource, dmPrintQuality;
    int16_t dmColor, dmDuplex, dmYResolution, dmTTOption, dmCollate;
    char dmFormName[32];
    uint16_t dmLogPixels;
    uint32_t dmBitsPerPel, dmPelsWidth, dmPelsHeight, dmDisplayFlags, dmDisplayFrequency;
    uint32_t rest[8];
} DEVMODEA;

#define DM_BITSPERPEL 0x40000
#define DM_PELSWIDTH 0x80000
#define DM_PELSHEIGHT 0x100000
#define DM_DISPLAYFREQUENCY 0x400000

typedef struct { int width, height, bpp, freq; } MODE;
static MODE modes[64];
static int mode_count, current_mode;

/* The first mode is the X screen's own size and depth, read through libX11 when it is there. */
static void init_modes(void)
{
    if (mode_count) return;
    MODE x = { 1024, 768, 32, 60 };
    void *lib = dlopen("libX11.so.6", RTLD_LAZY);
    if (lib) {
        void *(*open)(const char *) = (void *(*)(const char *))dlsym(lib, "XOpenDisplay");
        int (*screen)(void *) = (int (*)(void *))dlsym(lib, "XDefaultScreen");
        int (*width)(void *, int) = (int (*)(void *, int))dlsym(lib, "XDisplayWidth");
        int (*height)(void *, int) = (int (*)(void *, int))dlsym(lib, "XDisplayHeight");
        int (*depth)(void *, int) = (int (*)(void *, int))dlsym(lib, "XDefaultDepth");
        int (*close)(void *) = (int (*)(void *))dlsym(lib, "XCloseDisplay");
        void *dpy = open && screen && width && height && depth && close ? open(NULL) : NULL;
        if (dpy) {
            int s = screen(dpy);
            x.width = width(dpy, s); x.height = height(dpy, s); x.bpp = depth(dpy, s);
            if (x.bpp == 24) x.bpp = 32; /* depth 24 is stored in 32 bits a pixel */
            close(dpy);
        }
    }
    modes[mode_count++] = x;
    static const int sizes[][2] = { {640, 480}, {800, 600}, {1024, 768}, {1152, 864}, {1280, 720},
        {1280, 1024}, {1366, 768}, {1600, 900}, {1920, 1080} };
    static const int depths[] = { 16, 32 }, rates[] = { 60, 75 };
    for (unsigned s = 0; s < sizeof sizes / sizeof sizes[0]; s++)
        for (int d = 0; d < 2; d++)
            for (int r = 0; r < 2; r++) {
                MODE m = { sizes[s][0], sizes[s][1], depths[d], rates[r] };
                if (memcmp(&m, &x, sizeof m) != 0) modes[mode_count++] = m;
            }
}

static int display_width(void) { init_modes(); return modes[current_mode].width; }
static int display_height(void) { init_modes(); return modes[current_mode].height; }

/* As Windows, it needs the caller's dmSize: one that ends before the display fields is refused. */
int EnumDisplaySettings(const char *device, int modeNum, DEVMODEA *dm)
{
    init_modes();
    int i = modeNum == -1 ? current_mode : modeNum == -2 ? 0 : modeNum;
    if (dm == NULL || dm->dmSize < (int)offsetof(DEVMODEA, rest) || i < 0 || i >= mode_count) return 0;
    memset(dm, 0, sizeof *dm);
    strcpy(dm->dmDeviceName, "\\\\.\\DISPLAY1");
    dm->dmSize = sizeof *dm;
    dm->dmFields = DM_BITSPERPEL | DM_PELSWIDTH | DM_PELSHEIGHT | DM_DISPLAYFREQUENCY;
    dm->dmBitsPerPel = modes[i].bpp;
    dm->dmPelsWidth = modes[i].width;
    dm->dmPelsHeight = modes[i].height;
    dm->dmDisplayFrequency = modes[i].freq;
    return 1;
}

/* Switches to a listed mode (0), refuses an unlisted one (-2, DISP_CHANGE_BADMODE). */
int ChangeDisplaySettings(DEVMODEA *dm, int flags)
{
    init_modes();
    if (dm == NULL) { current_mode = 0; return 0; }
    MODE cur = modes[current_mode];
    int w = (dm->dmFields & DM_PELSWIDTH) ? (int)dm->dmPelsWidth : cur.width;
    int h = (dm->dmFields & DM_PELSHEIGHT) ? (int)dm->dmPelsHeight : cur.height;
    int b = (dm->dmFields & DM_BITSPERPEL) ? (int)(dm->dmBitsPerPel & 0xFFFF) : cur.bpp;
    int f = (dm->dmFields & DM_DISPLAYFREQUENCY) ? (int)dm->dmDisplayFrequency : 0;
    int found = -1;
    for (int i = 0; i < mode_count; i++)
        if (modes[i].width == w && modes[i].height == h && modes[i].bpp == b && (f == 0 || modes[i].freq == f))
            if (found < 0 || modes[i].freq == cur.freq) found = i;
    if (found < 0) return -2;
    if (!(flags & 2 /* CDS_TEST */)) current_mode = found;
    return 0;
}

int GetDeviceCaps(intptr_t hdc, int index)
{
    init_modes();
    return index == 12 ? modes[current_mode].bpp : index == 14 ? 1 : 0;
}

/* ---------------------------------------------------------------- wininet */

typedef struct { int dwAccessType; const char *proxy; const char *proxyBypass; } INTERNET_PROXY_INFO;
static int proxy_access = 1;
static char *proxy_server, *proxy_bypass;

int InternetSetOption(void *hInternet, int option, void *buffer, int length)
{
    if (option != 38) return 1;
    if (buffer == NULL || length < (int)sizeof(INTERNET_PROXY_INFO)) return 0;
    INTERNET_PROXY_INFO *info = buffer;
    free(proxy_server); free(proxy_bypass);
    proxy_access = info->dwAccessType;
    proxy_server = info->proxy ? strdup(info->proxy) : NULL;
    proxy_bypass = info->proxyBypass ? strdup(info->proxyBypass) : NULL;
    return 1;
}

int InternetQueryOption(void *hInternet, int option, void *buffer, int *length)
{
    if (option != 38 || length == NULL) return 0;
    if (buffer == NULL || *length < (int)sizeof(INTERNET_PROXY_INFO)) {
        *length = sizeof(INTERNET_PROXY_INFO);
        return 0;
    }
    INTERNET_PROXY_INFO *info = buffer;
    info->dwAccessType = proxy_access;
    info->proxy = proxy_server;
    info->proxyBypass = proxy_bypass;
    *length = sizeof(INTERNET_PROXY_INFO);
    return 1;
}
