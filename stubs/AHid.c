/*
 * Stand-in for AHid.dll (a Windows USB-HID library) and for kernel32's LoadLibraryA, with a plain
 * simulated hub behind it, since neither the library nor the hub can be had here. Built as
 * x64/AHid.dll beside the program; its config maps 'kernel32' and 'AHid.dll' here for Mono.
 *
 * Transport: AHid_Write hands an 8-byte report to the hub; a reply is queued and the window given
 * to AHid_Init gets AHID_DATARECEIVED, posted through Mono's X11 driver (a ClientMessage with the
 * atom _SWF_PostMessageAtom); AHid_Read hands back the oldest reply.
 *
 * The hub: its state is the text file that the setting MHP_DEVICE names, read and written back
 * by every command; the hub is attached while that file exists. Sensor readings come only from
 * that file, where a person or test sets them.
 */
#include <dlfcn.h>
#include <math.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>
#include <X11/Xlib.h>

enum {
    AHID_OK, AHID_DEVICE_ATTACHED, AHID_DEVICE_REMOVED, AHID_NOT_LISTED, AHID_IO_ERROR,
    AHID_NOT_INITIALIZED, AHID_LICENSE_ERROR, AHID_OTHER_ERROR, AHID_WRONG_PARAMETER
};
#define AHID_DATARECEIVED 0x465
#define HUB_VID 1240
#define HUB_PID 61378
#define REPORT 8
#define QUEUE 32
#define AMPS_SCALE (1024 / 13.88889)
#define VOLTS_SCALE (1024 / 18.0)

/* The hub's state file: one key=value line each. */
enum {
    TEMPERATURE, VOLTS, PORT1_AMPS, PORT2_AMPS, PORT3_AMPS, PORT4_AMPS, DEW1_AMPS, DEW2_AMPS,
    DEW3_AMPS, USB_AMPS, REVISION1, REVISION2, REVISION3, PORT1, PORT2, PORT3, PORT4, SAVED1,
    SAVED2, SAVED3, SAVED4, DEW1_POWER, DEW2_POWER, DEW3_LEVEL, START_DEW1, START_DEW2,
    START_DEW3, START_LEVEL1, START_LEVEL2, START_LEVEL3, FOCUS_MODE, FOCUS_CONT, FOCUS_STEPS,
    FOCUS_SPEED, DC_SPEED, POSITION, DC_POSITION, REVERSE, KEYS
};
static const char *names[KEYS] = {
    "temperature", "volts", "port1_amps", "port2_amps", "port3_amps", "port4_amps", "dew1_amps",
    "dew2_amps", "dew3_amps", "usb_amps", "revision1", "revision2", "revision3", "port1", "port2",
    "port3", "port4", "saved1", "saved2", "saved3", "saved4", "dew1_power", "dew2_power",
    "dew3_level", "start_dew1", "start_dew2", "start_dew3", "start_level1", "start_level2",
    "start_level3", "focus_mode", "focus_cont", "focus_steps", "focus_speed", "dc_speed",
    "position", "dc_position", "reverse"
};
static double hub[KEYS];

struct pipe { unsigned vid, pid; unsigned char type; };

static Display *display;
static Window window;
static Atom post_atom;
static unsigned char queue[QUEUE][REPORT];
static int queue_head, queue_count;
static int side_a;                      /* command 75: 1 side A, 0 side B */
static int moving;                      /* continuous move: 0 none, else its start code */
static struct timespec move_start;
static double move_delay;               /* stepper: ms a step; DC: positions a second */

static const char *hub_file(void) { return getenv("MHP_DEVICE"); }

static int hub_load(void)
{
    char line[256];
    FILE *f = hub_file() ? fopen(hub_file(), "r") : NULL;
    if (!f) return 0;
    memset(hub, 0, sizeof hub);
    while (fgets(line, sizeof line, f)) {
        char *eq = strchr(line, '=');
        if (!eq || line[0] == '#') continue;
        *eq = 0;
        for (int k = 0; k < KEYS; k++)
            if (!strcmp(line, names[k])) hub[k] = atof(eq + 1);
    }
    fclose(f);
    return 1;
}

static void hub_save(void)
{
    FILE *f = fopen(hub_file(), "w");
    if (!f) return;
    fputs("# Simulated hub (MHP_DEVICE). Readings: temperature in C, volts, amps.\n", f);
    for (int k = 0; k < KEYS; k++) fprintf(f, "%s=%g\n", names[k], hub[k]);
    fclose(f);
}

static int clamp(double v, int hi) { return v < 0 ? 0 : v > hi ? hi : (int)lround(v); }

/* Puts a 16-bit value into reply bytes 1 (hi) and 2 (lo). */
static void word(unsigned char *r, double v)
{
    int w = clamp(v, 65535);
    r[1] = w >> 8;
    r[2] = w & 255;
}

static void move(int key, int by) { hub[key] = clamp(hub[key] + by, 65535); }

static double elapsed_ms(void)
{
    struct timespec now;
    clock_gettime(CLOCK_MONOTONIC, &now);
    return (now.tv_sec - move_start.tv_sec) * 1e3 + (now.tv_nsec - move_start.tv_nsec) / 1e6;
}

static void start_move(int code, double delay, int reverse)
{
    moving = code;
    move_delay = delay;
    hub[REVERSE] = reverse;
    clock_gettime(CLOCK_MONOTONIC, &move_start);
}

/* Ends a continuous move: the distance follows the time it ran at the speed given. */
static void stop_move(int key, int in_code)
{
    double steps = key == POSITION ? elapsed_ms() / (move_delay > 0 ? move_delay : 1)
                                   : elapsed_ms() * move_delay / 1e3;
    if (moving) move(key, moving == in_code ? -(int)steps : (int)steps);
    moving = 0;
}

/* Acts on one report; fills the reply and answers 1 where the hub has one. */
static int hub_command(const unsigned char *b, unsigned char *r)
{
    int code = b[0], on;
    r[0] = code;
    switch (code) {
    case 200: r[0] = 199; return 1;
    case 20: r[1] = hub[REVISION1]; r[2] = hub[REVISION2]; r[3] = hub[REVISION3]; return 1;
    case 10: for (int i = 0; i < 4; i++) hub[SAVED1 + i] = hub[PORT1 + i]; return 1;
    case 14: for (int i = 0; i < 4; i++) r[1 + i] = hub[PORT1 + i] != 0; return 1;
    case 93: case 94: case 95: case 96: case 97: case 98: case 99: case 100:
        hub[PORT1 + (100 - code) / 2] = code % 2 == 0;
        r[0] = 101;
        return 1;
    case 75: side_a = b[1] == 1; return 1;
    case 70: on = hub[side_a ? PORT1 : PORT2] != 0; word(r, on * hub[side_a ? PORT1_AMPS : PORT2_AMPS] * AMPS_SCALE); return 1;
    case 71: on = hub[side_a ? PORT3 : PORT4] != 0; word(r, on * hub[side_a ? PORT3_AMPS : PORT4_AMPS] * AMPS_SCALE); return 1;
    case 72: on = hub[side_a ? DEW1_POWER : DEW2_POWER] > 0; word(r, on * hub[side_a ? DEW1_AMPS : DEW2_AMPS] * AMPS_SCALE); return 1;
    case 73: on = side_a ? hub[DEW3_LEVEL] > 0 : 1; word(r, on * hub[side_a ? DEW3_AMPS : USB_AMPS] * AMPS_SCALE); return 1;
    case 74: word(r, hub[VOLTS] * VOLTS_SCALE); return 1;
    case 30: {
        int raw = (int)lround(hub[TEMPERATURE] * 16) & 0xFFFF;
        r[1] = raw & 255;
        r[2] = raw >> 8;
        return 1;
    }
    case 210: case 230: return 1;
    case 220: hub[DEW1_POWER] = b[1]; return 1;
    case 240: hub[DEW2_POWER] = b[1]; return 1;
    case 250: hub[DEW3_LEVEL] = b[1]; return 1;
    case 27: for (int i = 0; i < 6; i++) hub[START_DEW1 + i] = b[1 + i]; return 1;
    case 28: for (int i = 0; i < 6; i++) r[1 + i] = hub[START_DEW1 + i]; return 1;
    case 61: for (int i = 0; i < 4; i++) hub[FOCUS_MODE + i] = b[1 + i]; return 1;
    case 64: for (int i = 0; i < 4; i++) r[1 + i] = hub[FOCUS_MODE + i]; return 1;
    case 130: hub[DC_SPEED] = b[1]; return 1;
    case 132: r[1] = hub[DC_SPEED]; return 1;
    case 60: word(r, hub[POSITION]); return 1;
    case 62: hub[POSITION] = b[1] * 256 + b[2]; return 1;
    case 66: case 68:                   /* in / out by bytes 2 (hi), 3 (lo) */
        hub[REVERSE] = b[4];
        move(POSITION, (code == 66 ? -1 : 1) * (b[2] * 256 + b[3]));
        word(r, hub[POSITION]);
        return 1;
    case 110: case 114: start_move(code, b[1], b[2]); return 1;
    case 112: case 116: stop_move(POSITION, 110); return 0;
    case 52: word(r, hub[DC_POSITION]); return 1;
    case 54: hub[DC_POSITION] = b[1] * 256 + b[2]; return 1;
    case 55: case 56:                   /* in / out by bytes 1 (hi), 2 (lo) */
        hub[REVERSE] = b[4];
        move(DC_POSITION, (code == 55 ? -1 : 1) * (b[1] * 256 + b[2]));
        word(r, hub[DC_POSITION]);
        return 1;
    case 124: case 120: start_move(code, b[1], b[2]); return 0;
    case 126: case 122: stop_move(DC_POSITION, 124); word(r, hub[DC_POSITION]); return 1;
    }
    return 0;
}

static void post_data_received(void)
{
    XEvent ev;
    if (!display) return;
    memset(&ev, 0, sizeof ev);
    ev.xclient.type = ClientMessage;
    ev.xclient.window = window;
    ev.xclient.message_type = post_atom;
    ev.xclient.format = 32;
    ev.xclient.data.l[0] = (long)window;
    ev.xclient.data.l[1] = AHID_DATARECEIVED;
    XSendEvent(display, window, False, NoEventMask, &ev);
    XFlush(display);
}

/* kernel32's LoadLibraryA: '\' is a path separator, as on Windows. Answers 0 when it can't. */
int64_t LoadLibraryA(const char *name)
{
    char path[4096];
    size_t i;
    for (i = 0; name[i] && i < sizeof path - 1; i++) path[i] = name[i] == '\\' ? '/' : name[i];
    path[i] = 0;
    return (int64_t)(intptr_t)dlopen(path, RTLD_NOW);
}

/* No licence key is accepted: the answer is always AHID_LICENSE_ERROR. */
int AHid_Init(void *wnd, const unsigned char *key)
{
    (void)key;
    window = (Window)(uintptr_t)wnd;
    if (!display && (display = XOpenDisplay(NULL)))
        post_atom = XInternAtom(display, "_SWF_PostMessageAtom", False);
    return AHID_LICENSE_ERROR;
}

int AHid_Register(void **intf, unsigned vid, unsigned pid, int mi, unsigned char id,
                  unsigned char size, unsigned char type)
{
    struct pipe *p = calloc(1, sizeof *p);
    (void)mi; (void)id; (void)size;
    if (!p) return AHID_OTHER_ERROR;
    p->vid = vid;
    p->pid = pid;
    p->type = type;
    if (type == 0) queue_count = 0;     /* a new input pipe reads no reply of an earlier one */
    *intf = p;
    return AHID_OK;
}

int AHid_Deregister(void *intf)
{
    free(intf);
    return AHID_OK;
}

int AHid_Find(void *intf)
{
    struct pipe *p = intf;
    FILE *f = hub_file() ? fopen(hub_file(), "r") : NULL;
    if (f) fclose(f);
    return p && f && p->vid == HUB_VID && p->pid == HUB_PID ? AHID_OK : AHID_NOT_LISTED;
}

int AHid_Attached(void *intf, unsigned wparam, unsigned lparam)
{
    (void)wparam; (void)lparam;
    return AHid_Find(intf) == AHID_OK ? AHID_DEVICE_ATTACHED : AHID_DEVICE_REMOVED;
}

int AHid_Write(void *intf, const unsigned char *buf, unsigned n, unsigned *written)
{
    struct pipe *p = intf;
    unsigned char reply[REPORT] = {0};
    if (!p || p->type != 1 || n < REPORT) return AHID_WRONG_PARAMETER;
    if (!hub_load()) return AHID_DEVICE_REMOVED;
    int answers = hub_command(buf, reply);
    hub_save();
    *written = n;
    if (answers && queue_count < QUEUE) {
        memcpy(queue[(queue_head + queue_count++) % QUEUE], reply, REPORT);
        post_data_received();
    }
    return AHID_OK;
}

int AHid_Read(void *intf, unsigned char *buf, unsigned n, unsigned *read)
{
    struct pipe *p = intf;
    if (!p || p->type != 0) return AHID_WRONG_PARAMETER;
    if (!queue_count) return AHID_IO_ERROR;
    *read = n < REPORT ? n : REPORT;
    memcpy(buf, queue[queue_head], *read);
    queue_head = (queue_head + 1) % QUEUE;
    queue_count--;
    return AHID_OK;
}
