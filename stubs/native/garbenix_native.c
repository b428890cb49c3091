/* Stands in for the Windows DLLs 001 binds by Declare/DllImport (lc, kernel32, dwmapi, IpHlpApi, user32),
   done with Linux means: sysfs, /proc/net/arp and X11. Built as libgarbenix_native.so, mapped in App.config. */
#include <dirent.h>
#include <dlfcn.h>
#include <fcntl.h>
#include <net/if.h>
#include <arpa/inet.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

/* lc: dongle driver. No dongle is attached, so none is found and no handle is ever valid. */
enum { LC_INVALID_PARAMETER = 3, LC_FIND_DEVICE_FAILED = 2 };
int LC_open(int vendor, int index, int *handle) { *handle = 0; return LC_FIND_DEVICE_FAILED; }
int LC_close(int h) { return LC_INVALID_PARAMETER; }
int LC_get_hardware_info(int h, void *info) { return LC_INVALID_PARAMETER; }

/* kernel32 */
int Beep(int freq, int ms) { usleep(ms * 1000); return 1; }

static int rd(const char *dir, const char *name, char *buf, int n)
{
    char p[512];
    snprintf(p, sizeof p, "%s/%s", dir, name);
    FILE *f = fopen(p, "r");
    if (!f) return 0;
    int ok = fgets(buf, n, f) != NULL;
    fclose(f);
    if (ok) buf[strcspn(buf, "\n")] = 0;
    return ok;
}

typedef struct { uint8_t ac, flag, percent, sys; int32_t life, full; } POWER_STATUS;

/* Mains supply and the first battery under /sys/class/power_supply; none found = desktop on mains. */
long long GetSystemPowerStatus(POWER_STATUS *s)
{
    memset(s, 0, sizeof *s);
    s->ac = 1; s->flag = 128; s->percent = 255; s->life = s->full = -1;
    DIR *d = opendir("/sys/class/power_supply");
    struct dirent *e;
    char dir[300], t[64];
    while (d && (e = readdir(d))) {
        snprintf(dir, sizeof dir, "/sys/class/power_supply/%s", e->d_name);
        if (!rd(dir, "type", t, sizeof t)) continue;
        if (!strcmp(t, "Mains") && rd(dir, "online", t, sizeof t)) s->ac = (uint8_t)atoi(t);
        if (!strcmp(t, "Battery") && s->flag == 128 && rd(dir, "capacity", t, sizeof t)) {
            s->percent = (uint8_t)atoi(t);
            s->flag = s->percent > 66 ? 1 : s->percent < 5 ? 4 : s->percent < 33 ? 2 : 0;
            if (rd(dir, "status", t, sizeof t) && !strcmp(t, "Charging")) s->flag |= 8;
        }
    }
    if (d) closedir(d);
    return 1;
}

/* "\\.\LCD" opens the brightness file of the first backlight in /sys/class/backlight. */
static int maxBright;
intptr_t CreateFile(const char *name, int access, int share, void *sa, int disp, int flags, void *tmpl)
{
    DIR *d = strcmp(name, "\\\\.\\LCD") ? NULL : opendir("/sys/class/backlight");
    struct dirent *e;
    char dir[300], t[32];
    intptr_t fd = -1;
    while (d && fd < 0 && (e = readdir(d))) {
        snprintf(dir, sizeof dir, "/sys/class/backlight/%s", e->d_name);
        if (e->d_name[0] == '.' || !rd(dir, "max_brightness", t, sizeof t)) continue;
        maxBright = atoi(t);
        strcat(dir, "/brightness");
        fd = open(dir, O_WRONLY);
    }
    if (d) closedir(d);
    return fd;
}

typedef struct { uint8_t policy, ac, dc; } BRIGHTNESS;

int DeviceIoControl(intptr_t h, int code, BRIGHTNESS *in, int inSize, void *out, int outSize, int *ret, void *ovl)
{
    char t[16];
    *ret = 0;
    if (h < 0 || code != 0x23049C || inSize < 3) return 0;
    int n = snprintf(t, sizeof t, "%d\n", maxBright * (in->ac > 100 ? 100 : in->ac) / 100);
    return pwrite((int)h, t, n, 0) == n;
}

int CloseHandle(intptr_t h) { return h >= 0 && close((int)h) == 0; }

/* dwmapi: Mono's form handle is the X11 window; report its bounds in screen coordinates. */
typedef struct { int32_t left, top, right, bottom; } RECT;
static int xfailed;
static int onXError(void *dpy, void *ev) { xfailed = 1; return 0; }

uint32_t DwmGetWindowAttribute(void *hwnd, uint32_t attr, RECT *r, uint32_t cb)
{
    static void *x, *dpy;
    if (attr != 9 || cb != sizeof(RECT)) return 0x80070057u;
    memset(r, 0, sizeof *r);
    if (!x && (x = dlopen("libX11.so.6", RTLD_NOW))) dpy = ((void *(*)(const char *))dlsym(x, "XOpenDisplay"))(NULL);
    if (!dpy) return 0x80004005u;
    void *(*seh)(void *) = (void *(*)(void *))dlsym(x, "XSetErrorHandler");
    int (*geom)(void *, unsigned long, unsigned long *, int *, int *, unsigned *, unsigned *, unsigned *, unsigned *) =
        (int (*)(void *, unsigned long, unsigned long *, int *, int *, unsigned *, unsigned *, unsigned *, unsigned *))dlsym(x, "XGetGeometry");
    int (*trans)(void *, unsigned long, unsigned long, int, int, int *, int *, unsigned long *) =
        (int (*)(void *, unsigned long, unsigned long, int, int, int *, int *, unsigned long *))dlsym(x, "XTranslateCoordinates");
    unsigned long w = (unsigned long)hwnd, root, child;
    int gx, gy, sx, sy;
    unsigned width, height, bw, depth, rw, rh;
    xfailed = 0;
    void *old = seh((void *)onXError);
    int ok = geom(dpy, w, &root, &gx, &gy, &width, &height, &bw, &depth) && trans(dpy, w, root, 0, 0, &sx, &sy, &child) &&
             geom(dpy, root, &root, &gx, &gy, &rw, &rh, &bw, &depth);
    seh(old);
    if (!ok || xfailed) return 0x80004005u;
    /* Clipped to the screen: X can't copy pixels from outside it. */
    r->left = sx < 0 ? 0 : sx; r->top = sy < 0 ? 0 : sy;
    r->right = sx + (int)width > (int)rw ? (int)rw : sx + (int)width;
    r->bottom = sy + (int)height > (int)rh ? (int)rh : sy + (int)height;
    return 0;
}

/* IpHlpApi: the kernel's ARP cache from /proc/net/arp as MIB_IPNETTABLE (count, then 24-byte rows). */
typedef struct { uint32_t index, physLen; uint8_t phys[8]; uint32_t addr, type; } IPNETROW;

uint32_t GetIpNetTable(uint8_t *table, uint32_t *size, int order)
{
    IPNETROW rows[512];
    uint32_t n = 0;
    char line[256], ip[64], mac[64], dev[64];
    unsigned hw, flags;
    FILE *f = fopen("/proc/net/arp", "r");
    if (f && fgets(line, sizeof line, f))
        while (n < 512 && fgets(line, sizeof line, f)) {
            if (sscanf(line, "%63s 0x%x 0x%x %63s %*s %63s", ip, &hw, &flags, mac, dev) != 5) continue;
            IPNETROW *r = &rows[n++];
            memset(r, 0, sizeof *r);
            r->index = if_nametoindex(dev);
            r->physLen = sscanf(mac, "%hhx:%hhx:%hhx:%hhx:%hhx:%hhx", &r->phys[0], &r->phys[1], &r->phys[2],
                                &r->phys[3], &r->phys[4], &r->phys[5]) == 6 ? 6 : 0;
            inet_pton(AF_INET, ip, &r->addr);
            r->type = flags & 4 ? 4 : flags & 2 ? 3 : 2; /* ATF_PERM: static, ATF_COM: dynamic, else invalid */
        }
    if (f) fclose(f);
    uint32_t need = 4 + n * sizeof(IPNETROW);
    if (!table || *size < need) { *size = need; return 122; }
    memcpy(table, &n, 4);
    memcpy(table + 4, rows, n * sizeof(IPNETROW));
    return 0;
}

/* user32: no Win32 window messages exist here; only the monitor power command (WM_SYSCOMMAND,
   SC_MONITORPOWER, 2 = off) is carried out, as the X server's screen saver; input ends it. */
intptr_t SendMessageA(void *hwnd, unsigned int msg, intptr_t wparam, intptr_t lparam)
{
    void *x, *dpy;
    if (msg != 0x112 || wparam != 0xF170 || lparam != 2 || !(x = dlopen("libX11.so.6", RTLD_NOW))) return 0;
    if ((dpy = ((void *(*)(const char *))dlsym(x, "XOpenDisplay"))(NULL))) {
        ((int (*)(void *, int))dlsym(x, "XForceScreenSaver"))(dpy, 1);
        ((int (*)(void *))dlsym(x, "XCloseDisplay"))(dpy);
    }
    return 0;
}
