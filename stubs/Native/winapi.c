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
