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
/* advapi32 OpenProcessToken: there is no Windows access token here, so no privilege is turned on. */
int OpenProcessToken(HANDLE process, uint32_t access, HANDLE *token) { (void)process; (void)access; *token = 0; return 0; }
/* user32 RegisterHotKey / UnregisterHotKey: taken and given back; no key press is ever posted. */
int RegisterHotKey(HANDLE hWnd, int id, unsigned modifiers, unsigned key) { (void)hWnd; (void)id; (void)modifiers; (void)key; return 1; }
int UnregisterHotKey(HANDLE hWnd, int id) { (void)hWnd; (void)id; return 1; }
/* user32 MapVirtualKeyW (the hotkey box's key text): no character, so the key's name shows. */
unsigned MapVirtualKeyW(unsigned code, unsigned mapType) { (void)code; (void)mapType; return 0; }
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
