/* Stand-in for the Windows API functions CALRENEX declares (user32, gdi32, kernel32, ole32, shell32, winhttp):
   real where Linux does the work (free disk space, a new GUID, the folders), plain where it is the window
   system's (window placement, menus, device contexts, status-bar messages: nothing is changed, failure or 0
   comes back), and no proxy for WinHTTP. Handles declared As Integer arrive as 32-bit ints. */
#include <errno.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/random.h>
#include <sys/statvfs.h>

static int last_error;

/* user32 and gdi32 */
int GetWindowPlacement(void *hwnd, void *placement) { (void)hwnd; (void)placement; return 0; }
int SetWindowPlacement(void *hwnd, const void *placement) { (void)hwnd; (void)placement; return 0; }
int64_t SendMessageA(int hwnd, int msg, int wparam, void *lparam) { (void)hwnd; (void)msg; (void)wparam; (void)lparam; return 0; }
int SetWindowLongA(int hwnd, int index, int value) { (void)hwnd; (void)index; (void)value; return 0; }
int GetSystemMenu(int hwnd, int revert) { (void)hwnd; (void)revert; return 0; }
int EnableMenuItem(int menu, int item, int enable) { (void)menu; (void)item; (void)enable; return -1; }
int GetDC(int hwnd) { (void)hwnd; return 0; }
int ReleaseDC(int hwnd, int hdc) { (void)hwnd; (void)hdc; return 0; }
int GetDeviceCaps(int hdc, int index) { (void)hdc; (void)index; return 0; }

/* kernel32: free space of the file system that holds the path (a drive letter is dropped; else the current folder) */
int GetDiskFreeSpaceA(const char *root, int *sectors_per_cluster, int *bytes_per_sector, int *free_clusters, int *total_clusters)
{ char p[512]; struct statvfs v; snprintf(p, sizeof p, "%s", root ? root : ".");
  for (char *c = p; *c; c++) if (*c == '\\') *c = '/';
  if (statvfs(p[0] && p[1] == ':' ? p + 2 : p, &v) && statvfs(".", &v)) return 0;
  uint64_t cluster = v.f_frsize < 512 ? 512 : v.f_frsize, fr = (uint64_t)v.f_bavail * v.f_frsize / cluster, tot = (uint64_t)v.f_blocks * v.f_frsize / cluster;
  *bytes_per_sector = 512; *sectors_per_cluster = (int)(cluster / 512);
  *free_clusters = fr > INT32_MAX ? INT32_MAX : (int)fr; *total_clusters = tot > INT32_MAX ? INT32_MAX : (int)tot; return 1; }
int GetLastError(void) { return last_error; }

/* ole32: a new random (version 4) GUID */
int CoCreateGuid(unsigned char *guid)
{ if (getrandom(guid, 16, 0) != 16) return (int)0x80004005;
  guid[7] = (guid[7] & 0x0F) | 0x40; guid[8] = (guid[8] & 0x3F) | 0x80; return 0; }

/* shell32: the folders, under the user's home */
int SHGetFolderPathA(void *hwnd, int folder, void *token, int flags, char *path)
{ const char *home = getenv("HOME"), *sub; (void)hwnd; (void)token; (void)flags;
  switch (folder & 0xFF) {
    case 0x05: case 0x2E: sub = ""; break;                 /* My Documents, Common Documents */
    case 0x00: case 0x10: sub = "/Desktop"; break;
    case 0x1A: sub = "/.config"; break;                    /* Application Data */
    case 0x1C: case 0x23: sub = "/.local/share"; break;    /* (Common) Local Application Data */
    default: path[0] = 0; return (int)0x80070057; }
  snprintf(path, 260, "%s%s", home ? home : "/tmp", sub); return 0; }
int SHGetFolderPath(void *hwnd, int folder, void *token, int flags, char *path) { return SHGetFolderPathA(hwnd, folder, token, flags, path); }

/* winhttp: no proxy is configured here, and auto-detection finds none */
typedef struct { int auto_detect; void *auto_config_url, *proxy, *bypass; } IEProxyConfig;
static int session;
void *WinHttpOpen(const void *agent, int access, void *proxy, void *bypass, int flags) { (void)agent; (void)access; (void)proxy; (void)bypass; (void)flags; return &session; }
int WinHttpCloseHandle(void *handle) { (void)handle; return 1; }
int WinHttpGetIEProxyConfigForCurrentUser(IEProxyConfig *config) { memset(config, 0, sizeof *config); return 1; }
int WinHttpGetProxyForUrl(void *session, const void *url, void *options, void *info)
{ (void)session; (void)url; (void)options; (void)info; errno = last_error = 12180; /* ERROR_WINHTTP_AUTODETECTION_FAILED; errno is what Mono saves for SetLastError:=True */ return 0; }
