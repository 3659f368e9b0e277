/* Stand-in for the Windows system DLLs (user32, kernel32, advapi32, shell32, ...), which do not
   exist on Linux. Mono's dllmap (written next to each built assembly by Directory.Build.targets)
   points those DLL names here. Only the calls that would stop a program from starting or a
   window from opening are here; each answers as Windows does when it has nothing to report. */
#include <stdint.h>

typedef intptr_t HANDLE;

/* user32 ShowWindow (ToolTipForm shows itself through it): the window was not visible before. */
int ShowWindow(HANDLE hWnd, int nCmdShow) { (void)hWnd; (void)nCmdShow; return 0; }

/* shell32 SHGetFileInfoW (a file's icon and type name, when a window shows a file): finds nothing. */
intptr_t SHGetFileInfoW(const void *path, unsigned attributes, void *info, unsigned size, unsigned flags) { (void)path; (void)attributes; (void)info; (void)size; (void)flags; return 0; }

/* The memory cleaner (014) at its window's start and on its timers. */
#include <stdio.h>
#include <string.h>
#include <errno.h>

/* psapi GetPerformanceInfo (the memory figures): the machine's own, read from /proc/meminfo, in
   pages of 4 KB; the commit limit is RAM plus swap, as Windows counts RAM plus page file. */
typedef struct { uint32_t cb; size_t CommitTotal, CommitLimit, CommitPeak, PhysicalTotal, PhysicalAvailable, SystemCache,
                 KernelTotal, KernelPaged, KernelNonpaged, PageSize; uint32_t HandleCount, ProcessCount, ThreadCount; } PERFORMANCE_INFORMATION;
int GetPerformanceInfo(PERFORMANCE_INFORMATION *info, uint32_t size) {
    unsigned long long kb, total = 0, avail = 0, cached = 0, swapTotal = 0, swapFree = 0;
    char line[256], name[64];
    FILE *f = fopen("/proc/meminfo", "r");
    if (f == NULL || size < sizeof *info) { if (f) fclose(f); return 0; }
    while (fgets(line, sizeof line, f)) {
        if (sscanf(line, "%63[^:]: %llu", name, &kb) != 2) continue;
        if (!strcmp(name, "MemTotal")) total = kb; else if (!strcmp(name, "MemAvailable")) avail = kb;
        else if (!strcmp(name, "Cached")) cached = kb; else if (!strcmp(name, "SwapTotal")) swapTotal = kb;
        else if (!strcmp(name, "SwapFree")) swapFree = kb;
    }
    fclose(f);
    memset(info, 0, sizeof *info);
    info->cb = sizeof *info; info->PageSize = 4096;
    info->PhysicalTotal = total / 4; info->PhysicalAvailable = avail / 4; info->SystemCache = cached / 4;
    info->CommitLimit = (total + swapTotal) / 4; info->CommitTotal = info->CommitPeak = (total - avail + swapTotal - swapFree) / 4;
    return 1;
}

/* kernel32 GetCurrentProcess: the pseudo handle -1, as Windows gives. */
HANDLE GetCurrentProcess(void) { return -1; }
/* advapi32 OpenProcessToken: there is no Windows access token here, so no privilege is turned on
   (ERROR_PRIVILEGE_NOT_HELD, which Mono reads from errno as the last error). */
int OpenProcessToken(HANDLE process, uint32_t access, HANDLE *token) { (void)process; (void)access; *token = 0; errno = 1314; return 0; }
/* user32 RegisterHotKey / UnregisterHotKey: taken and given back; no key press is ever posted. */
int RegisterHotKey(HANDLE hWnd, int id, unsigned modifiers, unsigned key) { (void)hWnd; (void)id; (void)modifiers; (void)key; return 1; }
int UnregisterHotKey(HANDLE hWnd, int id) { (void)hWnd; (void)id; return 1; }
/* user32 MapVirtualKeyW (the hotkey box's key text): no character, so the key's name shows. */
unsigned MapVirtualKeyW(unsigned code, unsigned mapType) { (void)code; (void)mapType; return 0; }
/* user32 GetKeyNameTextW (the hotkey box's text on a key press): the name Windows gives the key
   of a US keyboard; the length, 0 for a key with no name. Windows puts the key's scan code in
   bits 16-23 of lParam; Mono puts the X key code there, which on an evdev X server is the Linux
   key code plus 8: the PC scan code for the main keys, its own numbers for the extended ones.
   The buffer is a Declare's String: UTF-8 (see PathParseIconLocationW). */
int GetKeyNameTextW(int32_t lParam, char *buffer, int size) {
    static const char *keys[128] = { NULL, "Esc", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "Tab",
        "Q", "W", "E", "R", "T", "Y", "U", "I", "O", "P", "[", "]", "Enter", "Ctrl", "A", "S", "D", "F", "G", "H", "J", "K", "L", ";", "'", "`",
        "Shift", "\\", "Z", "X", "C", "V", "B", "N", "M", ",", ".", "/", "Right Shift", "Num *", "Alt", "Space", "Caps Lock",
        "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "Num Lock", "Scroll Lock", "Num 7", "Num 8", "Num 9", "Num -",
        "Num 4", "Num 5", "Num 6", "Num +", "Num 1", "Num 2", "Num 3", "Num 0", "Num Del", NULL, NULL, "\\", "F11", "F12",
        [96] = "Num Enter", "Right Ctrl", "Num /", "Prnt Scrn", "Right Alt", NULL, "Home", "Up", "Page Up", "Left", "Right", "End",
        "Down", "Page Down", "Insert", "Delete", [119] = "Pause", [125] = "Left Windows", "Right Windows", "Application" };
    int key = (lParam >> 16 & 0xFF) - 8;
    if (key < 0 || key >= 128 || keys[key] == NULL || size <= 0) return 0;
    snprintf(buffer, (size_t)size, "%s", keys[key]);
    return (int)strlen(buffer);
}
/* kernel32 SetProcessWorkingSetSize and ole32 CoFreeUnusedLibraries (the auto-clear modes): done,
   with nothing to trim or unload here (SetSystemFileCacheSize: with 006's figures below). */
int SetProcessWorkingSetSize(HANDLE process, size_t minimum, size_t maximum) { (void)process; (void)minimum; (void)maximum; return 1; }
void CoFreeUnusedLibraries(void) { }

/* The shell-extension tools (024): which listed paths are folders, and a file type's program. */
#include <sys/stat.h>
/* shlwapi PathIsDirectoryW: FILE_ATTRIBUTE_DIRECTORY when the path is a folder, read with stat();
   a "\" in the path stands for "/". */
int PathIsDirectoryW(const uint16_t *path) {
    char name[4096]; size_t n = 0; struct stat st;
    for (; path != NULL && *path != 0 && n < sizeof name - 4; path++) {
        unsigned c = *path == '\\' ? '/' : *path;
        if (c < 0x80) name[n++] = (char)c;
        else if (c < 0x800) { name[n++] = (char)(0xC0 | c >> 6); name[n++] = (char)(0x80 | (c & 0x3F)); }
        else { name[n++] = (char)(0xE0 | c >> 12); name[n++] = (char)(0x80 | (c >> 6 & 0x3F)); name[n++] = (char)(0x80 | (c & 0x3F)); }
    }
    name[n] = 0;
    return stat(name, &st) == 0 && S_ISDIR(st.st_mode) ? 0x10 : 0;
}
/* shlwapi AssocQueryStringW: no file type has an associated program (ERROR_NO_ASSOCIATION). */
int AssocQueryStringW(int flags, int kind, const void *assoc, const void *extra, void *buffer, uint32_t *size) { (void)flags; (void)kind; (void)assoc; (void)extra; (void)buffer; (void)size; return (int)0x80070483; }

/* kernel32 DefineDosDevice / QueryDosDevice / GetLogicalDrives, for the drive letters that the
   subst command maps to folders: the mappings are kept in $HOME/.winapi-dosdevices (a letter and
   the UTF-16 target in hex per line), so they last across programs as they do until a reboot. */
#include <stdio.h>
#include <stdlib.h>
#include <ctype.h>

typedef struct { char letter; uint16_t target[1024]; int length; } DosDevice;

static FILE *dosdevices_open(const char *mode) {
    char path[4096];
    const char *home = getenv("HOME");
    snprintf(path, sizeof path, "%s/.winapi-dosdevices", home ? home : "/tmp");
    return fopen(path, mode);
}

static int dosdevices_load(DosDevice *devices) {
    int count = 0; char line[8192];
    FILE *file = dosdevices_open("r");
    if (!file) return 0;
    while (count < 26 && fgets(line, sizeof line, file)) {
        DosDevice *d = &devices[count]; char *hex = line + 2; unsigned unit;
        d->letter = line[0]; d->length = 0;
        while (d->length < 1023 && sscanf(hex, "%4x", &unit) == 1 && isxdigit((unsigned char)hex[0])) { d->target[d->length++] = (uint16_t)unit; hex += 4; }
        count++;
    }
    fclose(file);
    return count;
}

static void dosdevices_save(const DosDevice *devices, int count) {
    FILE *file = dosdevices_open("w");
    if (!file) return;
    for (int i = 0; i < count; i++) {
        fprintf(file, "%c ", devices[i].letter);
        for (int j = 0; j < devices[i].length; j++) fprintf(file, "%04x", devices[i].target[j]);
        fputc('\n', file);
    }
    fclose(file);
}

/* "K:" gives 'K'; any other device name gives 0. */
static char dosdevice_letter(const uint16_t *device) {
    if (!device || device[0] > 127 || !isalpha(device[0]) || device[1] != ':' || device[2] != 0) return 0;
    return (char)toupper(device[0]);
}

int DefineDosDeviceW(unsigned flags, const uint16_t *device, const uint16_t *target) {
    DosDevice devices[26]; int count = dosdevices_load(devices), found = -1;
    char letter = dosdevice_letter(device);
    if (!letter) return 0;
    for (int i = 0; i < count; i++) if (devices[i].letter == letter) found = i;
    if (flags & 2) { /* DDD_REMOVE_DEFINITION */
        if (found < 0) return 0;
        devices[found] = devices[--count];
    } else {
        if (!target || found >= 0) return 0;
        DosDevice *d = &devices[count++];
        d->letter = letter; d->length = 0;
        while (target[d->length] && d->length < 1023) { d->target[d->length] = target[d->length]; d->length++; }
    }
    dosdevices_save(devices, count);
    return 1;
}

/* The target as Windows gives a subst drive's: "\??\" and the folder, then two NULs. */
unsigned QueryDosDeviceW(const uint16_t *device, uint16_t *buffer, unsigned size) {
    DosDevice devices[26]; int count = dosdevices_load(devices);
    char letter = dosdevice_letter(device);
    for (int i = 0; i < count; i++) {
        if (devices[i].letter != letter) continue;
        unsigned needed = 4 + devices[i].length + 2, n = 0;
        if (needed > size) return 0;
        buffer[n++] = '\\'; buffer[n++] = '?'; buffer[n++] = '?'; buffer[n++] = '\\';
        for (int j = 0; j < devices[i].length; j++) buffer[n++] = devices[i].target[j];
        buffer[n++] = 0; buffer[n++] = 0;
        return n;
    }
    return 0;
}

unsigned GetLogicalDrives(void) {
    DosDevice devices[26]; int count = dosdevices_load(devices); unsigned mask = 0;
    for (int i = 0; i < count; i++) mask |= 1u << (devices[i].letter - 'A');
    return mask;
}

/* shell32 SHChangeNotify (tells Explorer what changed): there is no Explorer to tell. */
void SHChangeNotify(long eventId, unsigned flags, const void *item1, const void *item2) { (void)eventId; (void)flags; (void)item1; (void)item2; }

/* The system file cache (006's figures, 014's auto-clear). ntdll NtQuerySystemInformation answers
   SystemFileCacheInformation (21) only: this machine's page cache ("Cached" of /proc/meminfo) in
   bytes, the highest seen by this process as the peak, and the working-set limits in pages of
   4 KB, as SetSystemFileCacheSize last set them (none set: 0 and all of RAM). Other classes:
   STATUS_INVALID_INFO_CLASS. kernel32 SetSystemFileCacheSize keeps the limits it is given and
   refuses a minimum above the maximum (ERROR_INVALID_PARAMETER); -1, -1 is a flush, which the
   page cache here does not take from a user, so nothing changes. */
#include <errno.h>
typedef struct { size_t CurrentSize, PeakSize; uint32_t PageFaultCount; size_t MinimumWorkingSet, MaximumWorkingSet,
                 CurrentSizeIncludingTransitionInPages, PeakSizeIncludingTransitionInPages; uint32_t TransitionRePurposeCount, Flags; } SYSTEM_FILECACHE_INFORMATION;
static size_t cachePeak, cacheMinimum, cacheMaximum;
static int cacheLimitsSet;
int SetSystemFileCacheSize(size_t minimum, size_t maximum, uint32_t flags) {
    (void)flags;
    if (minimum == (size_t)-1 && maximum == (size_t)-1) return 1;
    if (minimum > maximum) { errno = 87; return 0; }
    cacheMinimum = minimum; cacheMaximum = maximum; cacheLimitsSet = 1;
    return 1;
}
int32_t NtQuerySystemInformation(int32_t infoClass, SYSTEM_FILECACHE_INFORMATION *info, uint32_t length, uint32_t *returnLength) {
    unsigned long long kb, total = 0, cached = 0;
    char line[256], name[64];
    FILE *f;
    if (infoClass != 21) return (int32_t)0xC0000003;
    if (length < sizeof *info) return (int32_t)0xC0000004;
    if ((f = fopen("/proc/meminfo", "r")) == NULL) return (int32_t)0xC0000001;
    while (fgets(line, sizeof line, f)) {
        if (sscanf(line, "%63[^:]: %llu", name, &kb) != 2) continue;
        if (!strcmp(name, "MemTotal")) total = kb; else if (!strcmp(name, "Cached")) cached = kb;
    }
    fclose(f);
    memset(info, 0, sizeof *info);
    info->CurrentSize = cached * 1024;
    if (info->CurrentSize > cachePeak) cachePeak = info->CurrentSize;
    info->PeakSize = cachePeak;
    info->MinimumWorkingSet = cacheLimitsSet ? cacheMinimum / 4096 : 0;
    info->MaximumWorkingSet = cacheLimitsSet ? cacheMaximum / 4096 : total / 4;
    if (returnLength) *returnLength = sizeof *info;
    return 0;
}

/* shell32 ExtractIconExW (a program's icon from its file, when a window opens): the file has no
   Windows icons, so none is extracted. */
unsigned ExtractIconExW(const void *file, int index, void *large, void *small, unsigned count) { (void)file; (void)index; (void)large; (void)small; (void)count; return 0; }

/* shlwapi PathParseIconLocationW ("file,index" into the file and the index). Mono hands a VB
   Declare's ByVal String over as UTF-8 text and copies the text back, so this takes char*. */
#include <string.h>
int PathParseIconLocationW(char *location) {
    char *comma = location ? strrchr(location, ',') : NULL;
    if (!comma) return 0;
    *comma = 0;
    return atoi(comma + 1);
}

/* user32 EnumDisplayMonitors (the screen layout, read when a full-screen window is sized): no
   monitor to report, so the callback is never called. */
int EnumDisplayMonitors(HANDLE hdc, const void *clip, void *callback, intptr_t data) { (void)hdc; (void)clip; (void)callback; (void)data; return 1; }

/* user32 SendMessageTimeoutW (a broadcast that a system setting changed, also sent when the
   screen saver settings open): there is no other window to answer it. */
intptr_t SendMessageTimeoutW(HANDLE hWnd, unsigned msg, intptr_t wParam, intptr_t lParam, unsigned flags, unsigned timeout, intptr_t *result) { (void)hWnd; (void)msg; (void)wParam; (void)lParam; (void)flags; (void)timeout; if (result) *result = 0; return 1; }

/* The Explorer extension (028), driven by its host example: the selection Explorer hands over,
   the menu the extension builds, and the file facts its overlays read. Paths are UTF-16 with "\"
   standing for "/", as in PathIsDirectoryW above. */
#include <fcntl.h>
#include <unistd.h>
static void utf8_path(const uint16_t *path, char *name, size_t size) {
    size_t n = 0;
    for (; path != NULL && *path != 0 && n < size - 4; path++) {
        unsigned c = *path == '\\' ? '/' : *path;
        if (c < 0x80) name[n++] = (char)c;
        else if (c < 0x800) { name[n++] = (char)(0xC0 | c >> 6); name[n++] = (char)(0x80 | (c & 0x3F)); }
        else { name[n++] = (char)(0xE0 | c >> 12); name[n++] = (char)(0x80 | (c >> 6 & 0x3F)); name[n++] = (char)(0x80 | (c & 0x3F)); }
    }
    name[n] = 0;
}
static size_t wide_length(const uint16_t *text) { size_t n = 0; while (text && text[n]) n++; return n; }

/* shell32 item id lists: a list of items { uint16 size; bytes } ended by a size of 0. The Desktop
   is the empty list, as on Windows; ILCreateFromPathW makes one item that holds the UTF-16 path,
   which SHGetPathFromIDListW gives back (the empty list: $HOME/Desktop). */
int32_t SHGetSpecialFolderLocation(HANDLE owner, int folder, uint8_t **pidl) {
    (void)owner;
    *pidl = NULL;
    if (folder != 0) return (int32_t)0x80004005;
    *pidl = calloc(1, 2);
    return 0;
}
uint8_t *ILCreateFromPathW(const uint16_t *path) {
    size_t bytes = (wide_length(path) + 1) * 2;
    uint8_t *pidl = calloc(1, bytes + 4);
    uint16_t size = (uint16_t)(bytes + 2);
    memcpy(pidl, &size, 2);
    memcpy(pidl + 2, path, bytes);
    return pidl;
}
static size_t pidl_size(const uint8_t *pidl) {
    size_t n = 0; uint16_t cb;
    for (;;) { memcpy(&cb, pidl + n, 2); if (cb == 0) return n + 2; n += cb; }
}
int ILIsEqual(const uint8_t *a, const uint8_t *b) {
    size_t n = pidl_size(a);
    return n == pidl_size(b) && memcmp(a, b, n) == 0;
}
int SHGetPathFromIDListW(const uint8_t *pidl, uint16_t *buffer) {
    uint16_t cb;
    memcpy(&cb, pidl, 2);
    if (cb == 0) {
        const char *home = getenv("HOME"), *p;
        size_t n = 0;
        for (p = home ? home : ""; *p && n < 250; p++) buffer[n++] = (uint8_t)*p;
        for (p = "/Desktop"; *p; p++) buffer[n++] = (uint8_t)*p;
        buffer[n] = 0;
        return 1;
    }
    memcpy(buffer, pidl + 2, cb - 2 < 520 ? cb - 2 : 520);
    return 1;
}

/* shell32 DragQueryFileW over a DROPFILES block (the CF_HDROP data of a data object): index -1
   gives the number of files, a NULL buffer the length of one name; else the name is copied. */
typedef struct { uint32_t pFiles; int32_t x, y; int32_t fNC, fWide; } DROPFILES;
unsigned DragQueryFileW(const uint8_t *drop, unsigned index, uint16_t *buffer, unsigned size) {
    const DROPFILES *header = (const DROPFILES *)drop;
    const uint16_t *name;
    unsigned i = 0, n;
    if (drop == NULL || !header->fWide) return 0;
    for (name = (const uint16_t *)(drop + header->pFiles); *name; name += wide_length(name) + 1, i++) {
        if (i != index) continue;
        n = (unsigned)wide_length(name);
        if (buffer == NULL) return n;
        if (n >= size) n = size - 1;
        memcpy(buffer, name, n * 2);
        buffer[n] = 0;
        return n;
    }
    return index == 0xFFFFFFFFu ? i : 0;
}

/* shell32 PathIsExe: a program by its extension. */
int PathIsExe(const uint16_t *path) {
    static const char *kinds[] = { "exe", "com", "pif", "cmd", "bat", "scf", "scr" };
    char name[4096], *dot;
    unsigned k;
    utf8_path(path, name, sizeof name);
    dot = strrchr(name, '.');
    if (dot == NULL || strchr(dot, '/')) return 0;
    for (k = 0; k < sizeof kinds / sizeof kinds[0]; k++) if (strcasecmp(dot + 1, kinds[k]) == 0) return 1;
    return 0;
}

/* shlwapi PathIsRootW: "/", "\", a drive ("C:\") or a share ("\\server" or "\\server\share"). */
int PathIsRootW(const uint16_t *path) {
    size_t n = wide_length(path), i, parts = 0;
    if (n == 1) return path[0] == '/' || path[0] == '\\';
    if (n == 3 && path[1] == ':' && (path[2] == '\\' || path[2] == '/')) return 1;
    if (n < 3 || path[0] != '\\' || path[1] != '\\') return 0;
    for (i = 2; i < n; i++) if (path[i] == '\\') parts++;
    return parts == 0 || (parts == 1 && path[n - 1] != '\\');
}

/* user32 GetKeyState: no key is held down here. */
short GetKeyState(int key) { (void)key; return 0; }

/* user32 menus, kept in memory: the extension inserts its items into the menu its host made, and
   the host reads them back as Explorer would show them. */
typedef struct { uint32_t cbSize, fMask, fType, fState, wID; HANDLE hSubMenu, hbmpChecked, hbmpUnchecked; uintptr_t dwItemData;
                 uint16_t *dwTypeData; uint32_t cch; HANDLE hbmpItem; } MENUITEMINFOW;
typedef struct { uint32_t type, state, id; HANDLE submenu, bitmap; uintptr_t data; uint16_t *text; } MenuEntry;
typedef struct { int count; MenuEntry *items; } Menu;
HANDLE CreatePopupMenu(void) { return (HANDLE)calloc(1, sizeof(Menu)); }
static int menu_position(Menu *menu, unsigned item, int byPosition) {
    int i;
    if (byPosition) return (int)item;
    for (i = 0; i < menu->count; i++) if (menu->items[i].id == item) return i;
    return -1;
}
int DestroyMenu(HANDLE handle) {
    Menu *menu = (Menu *)handle;
    int i;
    if (menu == NULL) return 0;
    for (i = 0; i < menu->count; i++) { free(menu->items[i].text); if (menu->items[i].submenu) DestroyMenu(menu->items[i].submenu); }
    free(menu->items);
    free(menu);
    return 1;
}
int InsertMenuItemW(HANDLE handle, unsigned item, int byPosition, const MENUITEMINFOW *info) {
    Menu *menu = (Menu *)handle;
    MenuEntry entry = { 0 };
    int at = menu_position(menu, item, byPosition);
    if (at < 0 || at > menu->count) at = menu->count;
    if (info->fMask & 0x100) entry.type = info->fType;
    if (info->fMask & 0x1) entry.state = info->fState;
    if (info->fMask & 0x2) entry.id = info->wID;
    if (info->fMask & 0x4) entry.submenu = info->hSubMenu;
    if (info->fMask & 0x20) entry.data = info->dwItemData;
    if (info->fMask & 0x80) entry.bitmap = info->hbmpItem;
    if ((info->fMask & 0x40) && info->dwTypeData) {
        size_t n = wide_length(info->dwTypeData);
        entry.text = malloc((n + 1) * 2);
        memcpy(entry.text, info->dwTypeData, (n + 1) * 2);
    }
    menu->items = realloc(menu->items, (menu->count + 1) * sizeof(MenuEntry));
    memmove(menu->items + at + 1, menu->items + at, (menu->count - at) * sizeof(MenuEntry));
    menu->items[at] = entry;
    menu->count++;
    return 1;
}
int GetMenuItemCount(HANDLE handle) { return handle ? ((Menu *)handle)->count : -1; }
int GetMenuItemInfoW(HANDLE handle, unsigned item, int byPosition, MENUITEMINFOW *info) {
    Menu *menu = (Menu *)handle;
    int at = menu_position(menu, item, byPosition);
    MenuEntry *entry;
    if (at < 0 || at >= menu->count) return 0;
    entry = &menu->items[at];
    if (info->fMask & 0x100) info->fType = entry->type;
    if (info->fMask & 0x1) info->fState = entry->state;
    if (info->fMask & 0x2) info->wID = entry->id;
    if (info->fMask & 0x4) info->hSubMenu = entry->submenu;
    if (info->fMask & 0x20) info->dwItemData = entry->data;
    if (info->fMask & 0x80) info->hbmpItem = entry->bitmap;
    if (info->fMask & 0x40) {
        uint32_t n = (uint32_t)wide_length(entry->text);
        if (info->dwTypeData && info->cch > 0) {
            uint32_t copy = n < info->cch - 1 ? n : info->cch - 1;
            memcpy(info->dwTypeData, entry->text, copy * 2);
            info->dwTypeData[copy] = 0;
        }
        info->cch = n;
    }
    return 1;
}
int DeleteMenu(HANDLE handle, unsigned item, unsigned flags) {
    Menu *menu = (Menu *)handle;
    int at = menu_position(menu, item, (flags & 0x400) != 0);
    if (at < 0 || at >= menu->count) return 0;
    free(menu->items[at].text);
    if (menu->items[at].submenu) DestroyMenu(menu->items[at].submenu);
    memmove(menu->items + at, menu->items + at + 1, (menu->count - at - 1) * sizeof(MenuEntry));
    menu->count--;
    return 1;
}

/* kernel32 files: hard links are link(2); CreateFileW opens an existing file or folder (the handle
   is the file descriptor, INVALID_HANDLE_VALUE when it cannot), GetFileInformationByHandle reads
   its stat(2) (the link count is st_nlink), GetFileAttributesW its attributes (a symbolic link
   is a reparse point). */
#include <sys/time.h>
int CreateHardLinkW(const uint16_t *fileName, const uint16_t *existingFileName, void *security) {
    char name[4096], existing[4096];
    (void)security;
    utf8_path(fileName, name, sizeof name);
    utf8_path(existingFileName, existing, sizeof existing);
    return link(existing, name) == 0;
}
HANDLE CreateFileW(const uint16_t *fileName, uint32_t access, uint32_t share, void *security, uint32_t disposition, uint32_t flags, HANDLE templateFile) {
    char name[4096];
    (void)access; (void)share; (void)security; (void)flags; (void)templateFile;
    if (disposition != 3) return -1;
    utf8_path(fileName, name, sizeof name);
    return open(name, O_RDONLY);
}
int CloseHandle(HANDLE handle) { return handle > 2 && close((int)handle) == 0; }
typedef struct { uint32_t dwFileAttributes; uint64_t ftCreationTime, ftLastAccessTime, ftLastWriteTime;
                 uint32_t dwVolumeSerialNumber, nFileSizeHigh, nFileSizeLow, nNumberOfLinks, nFileIndexHigh, nFileIndexLow; } __attribute__((packed, aligned(4))) BY_HANDLE_FILE_INFORMATION;
static uint64_t file_time(time_t t) { return ((uint64_t)t + 11644473600ULL) * 10000000ULL; }
int GetFileInformationByHandle(HANDLE handle, BY_HANDLE_FILE_INFORMATION *info) {
    struct stat st;
    memset(info, 0, sizeof *info);
    if (handle < 0 || fstat((int)handle, &st) != 0) return 0;
    info->dwFileAttributes = S_ISDIR(st.st_mode) ? 0x10 : 0x80;
    info->ftCreationTime = file_time(st.st_ctime); info->ftLastAccessTime = file_time(st.st_atime); info->ftLastWriteTime = file_time(st.st_mtime);
    info->dwVolumeSerialNumber = (uint32_t)st.st_dev;
    info->nFileSizeHigh = (uint32_t)((uint64_t)st.st_size >> 32); info->nFileSizeLow = (uint32_t)st.st_size;
    info->nNumberOfLinks = (uint32_t)st.st_nlink;
    info->nFileIndexHigh = (uint32_t)((uint64_t)st.st_ino >> 32); info->nFileIndexLow = (uint32_t)st.st_ino;
    return 1;
}
uint32_t GetFileAttributesW(const uint16_t *fileName) {
    char name[4096];
    struct stat st;
    utf8_path(fileName, name, sizeof name);
    if (lstat(name, &st) != 0) return 0xFFFFFFFFu;
    if (S_ISLNK(st.st_mode)) { struct stat target; return stat(name, &target) == 0 && S_ISDIR(target.st_mode) ? 0x410 : 0x400; }
    return S_ISDIR(st.st_mode) ? 0x10 : 0x80;
}


/* The notification area (033, the tray icon manager reads it as another program would): the
   tray toolbar (Shell_TrayWnd > TrayNotifyWnd > SysPager > ToolbarWindow32) answers
   TB_BUTTONCOUNT, TB_GETBUTTON, TB_HIDEBUTTON and TB_MOVEBUTTON; it belongs to this process, so
   the memory a reader allocates in "its" process and reads back is this process's own. Its icons
   are the lines of $HOME/.winapi-tray, in the tray's order, fields parted by tabs:
     window  hidden(0/1)  tip  program path  window class  window caption
   "window" (a number) is the handle of the icon's owner window, its process id and the button's
   command id; the icon's id is 1, its callback message WM_USER+1, it has no icon image. Hiding
   and moving write the file anew (whole, by a rename). A message posted to an owner window is
   added to $HOME/.winapi-messages as "window message wParam lParam". The owner's texts and
   program file are read by VB Declares, which Mono hands over as UTF-8 buffers (see
   PathParseIconLocationW). */
#include <stddef.h>
enum { TRAY_WND = 0x7E01, TRAY_NOTIFY, TRAY_PAGER, TRAY_TOOLBAR, TRAY_PROCESS = 0x40000000, TRAY_MAX = 64 };
typedef struct { int iBitmap, idCommand; uint8_t fsState, fsStyle; void *dwData; const uint16_t *iString; } TBBUTTON;
typedef struct { intptr_t hWnd; uint32_t uID, uCallbackMessage, reserved[2]; intptr_t hIcon; } TRAYDATA;
typedef struct { long window; int hidden; char tip[512], path[1024], cls[256], caption[512]; } TrayIcon;
/* What TB_GETBUTTON last gave for each button: the tray data and the tip its pointers show. */
static struct { TRAYDATA data; uint16_t tip[128]; } trayShown[TRAY_MAX];

static void tray_path(const char *file, char *path, size_t size) {
    const char *home = getenv("HOME");
    snprintf(path, size, "%s/%s", home ? home : "/tmp", file);
}
static void tray_field(char **line, char *field, size_t size) {
    char *end = strpbrk(*line, "\t\n");
    size_t n = end ? (size_t)(end - *line) : strlen(*line);
    snprintf(field, size, "%.*s", (int)n, *line);
    *line += n + (end && *end == '\t');
}
/* The icons of the file, in a block the caller frees; count gets their number. */
static TrayIcon *tray_load(int *count) {
    char path[4096], line[4096], number[32], *p;
    TrayIcon *icons = calloc(TRAY_MAX, sizeof *icons);
    FILE *file;
    *count = 0;
    tray_path(".winapi-tray", path, sizeof path);
    if ((file = fopen(path, "r")) == NULL) return icons;
    while (*count < TRAY_MAX && fgets(line, sizeof line, file)) {
        TrayIcon *t = &icons[*count];
        p = line;
        tray_field(&p, number, sizeof number); t->window = atol(number);
        if (t->window == 0) continue;
        tray_field(&p, number, sizeof number); t->hidden = atoi(number) != 0;
        tray_field(&p, t->tip, sizeof t->tip); tray_field(&p, t->path, sizeof t->path);
        tray_field(&p, t->cls, sizeof t->cls); tray_field(&p, t->caption, sizeof t->caption);
        (*count)++;
    }
    fclose(file);
    return icons;
}
static void tray_save(const TrayIcon *icons, int count) {
    char path[4096], temp[4100];
    int i;
    FILE *file;
    tray_path(".winapi-tray", path, sizeof path);
    snprintf(temp, sizeof temp, "%s.new", path);
    if ((file = fopen(temp, "w")) == NULL) return;
    for (i = 0; i < count; i++) fprintf(file, "%ld\t%d\t%s\t%s\t%s\t%s\n", icons[i].window, icons[i].hidden, icons[i].tip, icons[i].path, icons[i].cls, icons[i].caption);
    fclose(file);
    rename(temp, path);
}
static int tray_find(const TrayIcon *icons, int count, intptr_t window) {
    int i;
    for (i = 0; i < count; i++) if (icons[i].window == window) return i;
    return -1;
}
/* A text of the owner window's icon (field: an offset in TrayIcon) into a Declare's buffer, as
   UTF-8; the length in UTF-16 units, as Windows gives it; 0 for no such window. */
static int tray_text(intptr_t window, size_t field, char *buffer, int size) {
    int count, at, n = 0;
    TrayIcon *icons = tray_load(&count);
    if ((at = tray_find(icons, count, window)) >= 0 && size > 0) {
        snprintf(buffer, (size_t)size, "%s", (const char *)&icons[at] + field);
        for (; *buffer; buffer++) n += ((unsigned char)*buffer & 0xC0) != 0x80 ? 1 + ((unsigned char)*buffer >= 0xF0) : 0;
    }
    free(icons);
    return n;
}

intptr_t FindWindowExW(intptr_t parent, intptr_t after, const uint16_t *cls, const uint16_t *title) {
    static const char *classes[] = { "Shell_TrayWnd", "TrayNotifyWnd", "SysPager", "ToolbarWindow32" };
    int level = parent == 0 ? 0 : (int)(parent - TRAY_WND + 1), i;
    (void)title;
    if (after != 0 || cls == NULL || level < 0 || level > 3) return 0;
    for (i = 0; classes[level][i] || cls[i]; i++) if (cls[i] != (uint16_t)classes[level][i]) return 0;
    return TRAY_WND + level;
}
intptr_t SendMessageW(intptr_t hWnd, unsigned msg, intptr_t wParam, intptr_t lParam) {
    int count, i, at;
    intptr_t result = 0;
    TrayIcon *icons, moved;
    if (hWnd != TRAY_TOOLBAR) return 0;
    icons = tray_load(&count);
    if (msg == 0x418) result = count; /* TB_BUTTONCOUNT */
    else if (msg == 0x417 && wParam >= 0 && wParam < count) { /* TB_GETBUTTON */
        TBBUTTON *button = (TBBUTTON *)lParam;
        const unsigned char *s = (const unsigned char *)icons[wParam].tip;
        uint16_t *tip = trayShown[wParam].tip;
        size_t n = 0;
        for (; *s && n < 127; n++) {
            if (*s < 0x80) tip[n] = *s++;
            else if (*s < 0xE0 && s[1]) { tip[n] = (uint16_t)((*s & 0x1F) << 6 | (s[1] & 0x3F)); s += 2; }
            else if (s[1] && s[2]) { tip[n] = (uint16_t)((*s & 0x0F) << 12 | (s[1] & 0x3F) << 6 | (s[2] & 0x3F)); s += 3; }
            else break;
        }
        tip[n] = 0;
        memset(&trayShown[wParam].data, 0, sizeof(TRAYDATA));
        trayShown[wParam].data.hWnd = icons[wParam].window;
        trayShown[wParam].data.uID = 1;
        trayShown[wParam].data.uCallbackMessage = 0x401;
        memset(button, 0, sizeof *button);
        button->idCommand = (int)icons[wParam].window;
        button->fsState = 4 | (icons[wParam].hidden ? 8 : 0); /* TBSTATE_ENABLED, TBSTATE_HIDDEN */
        button->dwData = &trayShown[wParam].data;
        button->iString = tip;
        result = 1;
    } else if (msg == 0x404 && (at = tray_find(icons, count, wParam)) >= 0) { /* TB_HIDEBUTTON */
        icons[at].hidden = (lParam & 0xFFFF) != 0;
        tray_save(icons, count);
        result = 1;
    } else if (msg == 0x452 && wParam >= 0 && wParam < count && lParam >= 0 && lParam < count) { /* TB_MOVEBUTTON */
        moved = icons[wParam];
        if (lParam > wParam) for (i = (int)wParam; i < lParam; i++) icons[i] = icons[i + 1];
        else for (i = (int)wParam; i > lParam; i--) icons[i] = icons[i - 1];
        icons[lParam] = moved;
        tray_save(icons, count);
        result = 1;
    }
    free(icons);
    return result;
}
uint32_t GetWindowThreadProcessId(intptr_t hWnd, uint32_t *processId) {
    int count;
    TrayIcon *icons = tray_load(&count);
    uint32_t id = 0;
    if (hWnd >= TRAY_WND && hWnd <= TRAY_TOOLBAR) id = (uint32_t)getpid();
    else if (tray_find(icons, count, hWnd) >= 0) id = (uint32_t)hWnd;
    free(icons);
    if (processId) *processId = id;
    return id ? 1 : 0;
}
intptr_t OpenProcess(uint32_t access, int inherit, uint32_t processId) {
    int count, found;
    TrayIcon *icons = tray_load(&count);
    (void)access; (void)inherit;
    found = processId == (uint32_t)getpid() || tray_find(icons, count, processId) >= 0;
    free(icons);
    return found ? TRAY_PROCESS + processId : 0;
}
void *VirtualAllocEx(intptr_t process, void *address, size_t size, uint32_t type, uint32_t protect) {
    (void)address; (void)type; (void)protect;
    return process ? calloc(1, size) : NULL;
}
int VirtualFreeEx(intptr_t process, void *address, size_t size, uint32_t type) { (void)process; (void)size; (void)type; free(address); return 1; }
int ReadProcessMemory(intptr_t process, const void *address, void *buffer, size_t size, size_t *read) {
    if (process == 0 || address == NULL) return 0;
    memcpy(buffer, address, size);
    if (read) *read = size;
    return 1;
}
uint32_t GetModuleFileNameExW(intptr_t process, intptr_t module, char *buffer, uint32_t size) {
    (void)module;
    return (uint32_t)tray_text(process - TRAY_PROCESS, offsetof(TrayIcon, path), buffer, (int)size);
}
int GetWindowTextW(intptr_t hWnd, char *buffer, int size) { return tray_text(hWnd, offsetof(TrayIcon, caption), buffer, size); }
int GetClassNameW(intptr_t hWnd, char *buffer, int size) { return tray_text(hWnd, offsetof(TrayIcon, cls), buffer, size); }
int PostMessageW(intptr_t hWnd, unsigned msg, intptr_t wParam, intptr_t lParam) {
    char path[4096];
    int count, found;
    TrayIcon *icons = tray_load(&count);
    FILE *file;
    found = tray_find(icons, count, hWnd) >= 0;
    free(icons);
    tray_path(".winapi-messages", path, sizeof path);
    if (!found || (file = fopen(path, "a")) == NULL) return 0;
    fprintf(file, "%ld %u %ld %ld\n", (long)hWnd, msg, (long)wParam, (long)lParam);
    fclose(file);
    return 1;
}
/* user32 SetForegroundWindow: there is no other program's window in front to give way. */
int SetForegroundWindow(intptr_t hWnd) { (void)hWnd; return 1; }
/* user32 GetDC (036's window finder keeps the screen's device context): there is no Windows
   screen, so no context. */
intptr_t GetDC(intptr_t hWnd) { (void)hWnd; return 0; }
/* user32 RegisterWindowMessageW (036's window manager registers its one message): the first id
   of the range Windows gives registered messages. */
unsigned RegisterWindowMessageW(const void *name) { (void)name; return 0xC000; }
/* user32 EnumChildWindows (036 lists the top-level windows of the desktop): there are no windows
   of other programs to list. */
int EnumChildWindows(intptr_t parent, void *callback, intptr_t data) { (void)parent; (void)callback; (void)data; return 1; }
/* user32 GetSystemMetrics (036 sizes its title buttons when the button skin changes): no
   Windows metrics to report. */
int GetSystemMetrics(int index) { (void)index; return 0; }
/* user32 RegisterShellHookWindow (036's engine asks to hear of top-level windows made and
   destroyed): no other program's windows come or go here, so no notice is ever sent. */
int RegisterShellHookWindow(intptr_t hWnd) { (void)hWnd; return 1; }
/* user32 DestroyIcon (029's notifier frees the icon handle it made from a bitmap for its tray
   icon): the handle is let go. */
int DestroyIcon(intptr_t hIcon) { (void)hIcon; return 1; }
