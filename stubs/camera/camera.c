/*
 * Stand-in for the thermal imaging camera and its CP210x USB bridge (the vendor libraries
 * SiUSBXp.dll and CP210xManufacturing.dll cannot be had here). Built by the build into
 * libSiUSBXp.so beside App.exe and the test assembly; libCP210xManufacturing.so there is an
 * empty library that links to it, so both DllImport names reach this one device.
 *
 * It exports the SI_ and CP210x_ functions UsbValmeRix declares, with the argument types of
 * those declarations (handles are int; CP210x_Close gets the handle by reference). Behind them
 * it models one camera: it parses the frames the program sends (wire format in
 * UsbIOWrapper.vb), answers ACK or NAK, and answers each command from its in-memory state, so
 * what the program writes it reads back. The parameter tables (commands 4 and 5) follow the
 * layouts written in the comments of DSPParameters.vb, ModeParameters.vb,
 * CalibrationParameters.vb and TemperatureParameters.vb. The state lives in this process only:
 * each program start meets a freshly powered camera with no stored pictures.
 *
 * Settings, read on each SI_GetNumDevices / CP210x_GetNumDevices call:
 *   TIC_CAMERA=none        no device is attached
 *   TIC_CAMERA=blank       a factory-fresh bridge (VID/PID 0x10C4/0xEA60) until programmed;
 *                          otherwise a programmed HR320 (0x0FD3/0x0101). A change of the value
 *                          is a different device plugged in.
 *   TIC_CAMERA_SCENE=file  320x240 8-bit bytes, the scene a capture sees (else a gradient)
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define W 320
#define H 240
#define MAX_PICS 100
#define MAX_FRAME 80000
#define ACK 0x06
#define NAK 0x15
#define HANDLE 0x2A
#define SI_OK 0
#define SI_INVALID_HANDLE 1
#define SI_INVALID_PARAMETER 6
#define SI_INVALID_BAUDRATE 9
#define SI_DEVICE_NOT_FOUND 0xFF

typedef unsigned char u8;

/* ---------------------------------------------------------------- state */

/* Settings the micro keeps in RAM; command 2 saves them, command 9 (reset) reloads the saved
 * copy. The tables are kept in their wire layout. */
typedef struct {
    u8 t0[8];   /* TIC1 calibration: cold, hot, calibrated modes, options, 4 dynamic rates */
    u8 t1[31];  /* TIC2 modes: fid/skim words x4, integration, auto, flags, peltier, ... */
    u8 t2[45];  /* TIC3 DSP: command-14 block, colour words, MAC, IP, streaming */
    u8 t3[8];   /* TIC4 temperature control */
    u8 mode, hz9;
    int serial;
} settings_t;

typedef struct { u8 pic[W * H]; time_t when; int spot, ambient, gain, serial; } picture_t;

/* A baud table entry in the layout of UsbValmeRix.baudConfig: UInt16, UInt16, Byte, Int32. */
typedef struct { unsigned short gen, reload; u8 pre; int rate; } baud_t;

static struct {
    int present, opened, cp_opened, kind;           /* kind 0 none, 1 programmed, 2 blank */
    int vid, pid;
    baud_t baud[32];
    int baudrate;
    u8 *rx; size_t rxlen, rxcap;                     /* bytes waiting for the PC */
    u8 *in; size_t inlen, incap;                     /* bytes the camera has not parsed yet */
    long passthru;                                   /* bytes allowed by command 13, else 0 */
    settings_t live, saved;
    u8 disp[2][9], dispSaved[2][9];                  /* factory, customer */
    picture_t *pics[MAX_PICS]; int npics;
    u8 splashOk[2];                                  /* quarters stored, bits 0-3; factory, customer */
    u8 *splash[2][4];
    u8 *dspCode; size_t dspLen;
    long clockOffset;
    int dlBaud;                                      /* image-download baud index, command 86 */
    int calMode, calStatus, killMode, killRow, killCol, lensClosed, histogram, testModes, bootloader;
    int killed[256][2]; int nkilled;
    int dead[16][2]; int ndead;
    u8 maxHum, maxHeat, maxInt, maxSensor, maxLens; int maxAmb;
    time_t runStart; int coldStarts;
} cam;

static const u8 DISP_DEFAULT[9] = {0, 0, 4, 1, 0x34, 0x02, 0xFF, 0, 0x00};

/* Temperatures of a camera on the bench, degrees C */
enum { AMBIENT = 22, SENSOR = 30, LENS = 26, HEATSINK = 29, INTERNAL = 28, HUMIDITY = 18 };

static void put16(u8 *p, int v) { p[0] = (v >> 8) & 255; p[1] = v & 255; }
static int get16(const u8 *p) { return p[0] * 256 + p[1]; }

static void defaultSettings(settings_t *s)
{
    static const int fid[4] = {9011, 8192, 7373, 8192}, skim[4] = {6926, 6926, 7447, 6926};
    static const int thr[6] = {150, 500, 1000, 450, 130, 0};
    static const u8 dspb[14] = {95, 5, 20, 20, 4, 4, 8, 30, 4, 2, 0x3F, 1, 1, 1};
    static const int colour[4] = {1000, 2000, 3000, 4000};
    int i;
    memset(s, 0, sizeof *s);
    s->t0[0] = 10; s->t0[1] = 40; s->t0[3] = 0x00;
    s->t0[4] = 3; s->t0[5] = 15; s->t0[6] = 60; s->t0[7] = 150;
    for (i = 0; i < 4; i++) { put16(s->t1 + 4 * i, fid[i]); put16(s->t1 + 4 * i + 2, skim[i]); }
    s->t1[16] = 0x00; s->t1[17] = 1; s->t1[18] = 0;
    put16(s->t1 + 19, 8936);
    for (i = 0; i < 4; i++) put16(s->t1 + 21 + 2 * i, 300);
    put16(s->t1 + 29, 60);
    for (i = 0; i < 6; i++) put16(s->t2 + 2 * i, thr[i]);
    memcpy(s->t2 + 12, dspb, 14);
    for (i = 0; i < 4; i++) put16(s->t2 + 26 + 2 * i, colour[i]);
    s->t2[40] = 192; s->t2[41] = 168; s->t2[42] = 0; s->t2[43] = 100;
    s->t3[0] = 1; s->t3[1] = 45 + 50; s->t3[2] = 60;
    put16(s->t3 + 3, 572);
    s->t3[5] = 60; s->t3[6] = 50;
}

static void plugIn(int kind)
{
    static const int rates[32] = {921600, 691200, 576000, 500000, 460800, 345600, 256000, 250000,
        230400, 153600, 128000, 115200, 76800, 64000, 57600, 56000, 51200, 38400, 28800, 19200,
        16000, 14400, 9600, 7200, 4800, 4000, 3600, 2400, 1800, 1200, 600, 300};
    int i;
    for (i = 0; i < MAX_PICS; i++) free(cam.pics[i]);
    for (i = 0; i < 8; i++) free(cam.splash[i / 4][i % 4]);
    free(cam.rx); free(cam.in); free(cam.dspCode);
    memset(&cam, 0, sizeof cam);
    cam.kind = kind;
    cam.present = 1;
    cam.vid = kind == 2 ? 0x10C4 : 0x0FD3;
    cam.pid = kind == 2 ? 0xEA60 : 0x0101;
    for (i = 0; i < 32; i++) {
        int pre = rates[i] < 400 ? 4 : 1;
        cam.baud[i].rate = rates[i];
        cam.baud[i].pre = pre;
        cam.baud[i].gen = 65536 - (24000000 / pre + rates[i] / 2) / rates[i];
        cam.baud[i].reload = 65536 - 30000;
    }
    if (kind == 1) {   /* programmed: the 625k entry is patched as UsbValmeRix.getBaudRateconfig does */
        cam.baud[31].rate = 625000; cam.baud[31].pre = 1; cam.baud[31].gen = 65536 - 38;
    }
    cam.baudrate = 115200;
    cam.dlBaud = 2;   /* 625k */
    defaultSettings(&cam.live);
    cam.saved = cam.live;
    memcpy(cam.disp[0], DISP_DEFAULT, 9); memcpy(cam.disp[1], DISP_DEFAULT, 9);
    memcpy(cam.dispSaved, cam.disp, sizeof cam.disp);
    {   /* a freshly powered camera runs on the PC's local time */
        time_t now = time(NULL); struct tm lt; localtime_r(&now, &lt);
        cam.clockOffset = lt.tm_gmtoff;
    }
    cam.dspLen = 32768; cam.dspCode = calloc(cam.dspLen, 1);
    for (i = 0; i < (int)cam.dspLen; i++) cam.dspCode[i] = (u8)(i * 7 + (i >> 8));
    {   /* the sensor's own dead pixels */
        static const int d[5][2] = {{17, 33}, {88, 201}, {120, 5}, {203, 150}, {231, 299}};
        for (i = 0; i < 5; i++) { cam.dead[i][0] = d[i][0]; cam.dead[i][1] = d[i][1]; }
        cam.ndead = 5;
    }
    cam.maxHum = HUMIDITY; cam.maxHeat = HEATSINK + 50; cam.maxInt = INTERNAL + 50;
    cam.maxSensor = SENSOR + 50; cam.maxLens = LENS + 50; cam.maxAmb = AMBIENT;
    cam.runStart = time(NULL); cam.coldStarts = 1;
}

/* Reads TIC_CAMERA: plugs the device in or out when the setting changed. */
static int checkDevice(void)
{
    const char *e = getenv("TIC_CAMERA");
    int kind = !e ? 1 : !strcmp(e, "none") ? 0 : !strcmp(e, "blank") ? 2 : 1;
    if (kind == 0) { cam.present = 0; cam.opened = cam.cp_opened = 0; return 0; }
    if (kind != cam.kind) plugIn(kind);
    else if (!cam.present) { cam.present = 1; cam.rxlen = cam.inlen = 0; }
    return 1;
}

/* ---------------------------------------------------------------- bytes to the PC */

static void toPc(const u8 *b, size_t n)
{
    if (cam.rxlen + n > cam.rxcap) {
        cam.rxcap = (cam.rxlen + n) * 2;
        cam.rx = realloc(cam.rx, cam.rxcap);
    }
    memcpy(cam.rx + cam.rxlen, b, n);
    cam.rxlen += n;
}

static void nak(void) { u8 c = NAK; toPc(&c, 1); }

/* ACK, then a reply frame of the command's type with the given payload. */
static void reply(int type, const u8 *p, int n)
{
    u8 hdr[6] = {0x55, 0xAA, (u8)(n >> 16), (u8)(n >> 8), (u8)n, (u8)type}, ftr[5] = {0xAA, 0x55, 0x0D};
    u8 x = 0, ack = ACK;
    int i;
    for (i = 0; i < 6; i++) x ^= hdr[i];
    for (i = 0; i < n; i++) x ^= p[i];
    for (i = 0; i < 3; i++) x ^= ftr[i];
    ftr[3] = x; ftr[4] = 255 - x;
    toPc(&ack, 1); toPc(hdr, 6); if (n) toPc(p, n); toPc(ftr, 5);
}

/* ---------------------------------------------------------------- the camera's views */

static int bcd(int v) { return (v / 10) * 16 + v % 10; }
static time_t camNow(void) { return time(NULL) + cam.clockOffset; }
static u8 tempOf(u8 pic) { return 10 + pic / 8; }   /* degrees C of a scene value */

static void loadScene(u8 *pic)
{
    const char *f = getenv("TIC_CAMERA_SCENE");
    FILE *fp = f && *f ? fopen(f, "rb") : NULL;
    int x, y;
    if (fp) {
        size_t got = fread(pic, 1, W * H, fp);
        fclose(fp);
        if (got == W * H) return;
    }
    for (y = 0; y < H; y++)
        for (x = 0; x < W; x++) pic[y * W + x] = (u8)((x + y) * 255 / (W - 1 + H - 1));
}

static int sensorFlags(void)
{
    const u8 *t3 = cam.live.t3;
    return (HEATSINK >= t3[2] ? 1 : 0) | (HUMIDITY >= t3[5] ? 2 : 0) | (SENSOR + 50 >= t3[1] ? 4 : 0);
}

static int tableLen(int t) { static const int n[4] = {8, 31, 45, 8}; return n[t]; }
static u8 *table(settings_t *s, int t) { u8 *p[4] = {s->t0, s->t1, s->t2, s->t3}; return p[t]; }

/* Ranges the camera accepts; a set command with a value outside them is NAKed. */
static int validTable(int t, const u8 *b)
{
    int i;
    switch (t) {
    case 0: return b[0] <= 100 && b[1] <= 100 && b[0] < b[1] && b[2] <= 15;
    case 1:
        for (i = 0; i < 8; i++) if (get16(b + 2 * i) > 16383) return 0;
        return b[16] <= 15 && b[17] <= 1 && b[18] <= 3 && get16(b + 19) <= 16383;
    case 2:
        for (i = 12; i < 16; i++) if (b[i] > 100) return 0;
        return b[16] <= 8 && b[17] <= 8 && b[18] <= 20 && b[19] <= 100 && b[22] <= 63
            && b[23] <= 4 && b[24] <= 8 && b[25] <= 3 && b[44] <= 1;
    case 3: return b[0] <= 1 && get16(b + 3) <= 1023 && b[5] <= 100 && b[6] <= 100;
    }
    return 0;
}

/* Puts a changed copy of table t in force if its values are in range. */
static int commit(int t, const u8 *b)
{
    if (!validTable(t, b)) return 0;
    memcpy(table(&cam.live, t), b, tableLen(t));
    return 1;
}

static void sendTable(int type, int t)
{
    u8 b[64];
    b[0] = (u8)t;
    memcpy(b + 1, table(&cam.live, t), tableLen(t));
    if (t == 3) b[8] = (u8)sensorFlags();
    reply(type, b, tableLen(t) + 1);
}

static void buildStatus(void)
{
    u8 b[14];
    unsigned sum = 0;
    size_t i;
    for (i = 0; i < cam.dspLen; i++) sum += cam.dspCode[i];
    b[0] = 2; b[1] = 10; put16(b + 2, sum & 0xFFFF);
    put16(b + 4, 0x6405);                   /* micro code 1.06 */
    b[6] = 3; b[7] = 0; b[8] = 0;
    b[9] = (u8)(cam.live.mode | (cam.live.hz9 ? 4 : 0));
    b[10] = 1; b[11] = 6;
    b[12] = cam.live.t1[18];                /* the flags byte of command 40 */
    b[13] = 0;
    reply(1, b, 14);
}

static void statusReport(void)
{
    u8 b[22];
    long run = (long)(time(NULL) - cam.runStart) / 60;
    memset(b, 0, sizeof b);
    b[0] = cam.maxHum; b[1] = HUMIDITY;
    b[2] = cam.maxHeat; b[3] = HEATSINK + 50;
    put16(b + 4, cam.maxAmb & 0xFFFF); put16(b + 6, AMBIENT);
    b[8] = cam.maxInt; b[9] = INTERNAL + 50;
    b[11] = run % 60;
    put16(b + 12, cam.live.serial);
    put16(b + 14, cam.coldStarts);
    put16(b + 16, (int)(run / 60));
    b[18] = cam.maxSensor; b[19] = SENSOR + 50;
    b[20] = cam.maxLens; b[21] = LENS + 50;
    reply(55, b, 22);
}

static void temperatures(void)
{
    u8 b[10], scene[W * H];
    loadScene(scene);
    put16(b, AMBIENT);
    b[2] = SENSOR + 50; b[3] = LENS + 50; b[4] = HEATSINK + 50;
    put16(b + 5, tempOf(scene[(H / 2) * W + W / 2]));
    b[7] = SENSOR + 50;                          /* the sensor is held at its calibration temperature */
    b[8] = INTERNAL + 50; b[9] = HUMIDITY;
    reply(11, b, 10);
}

/* One of the four packets of stored picture n (1-based): 36-byte header, then 60 rows of
 * (temperature, picture) byte pairs; raw after the ACK, no frame. */
static void imagePacket(const picture_t *p, int packet)
{
    static u8 b[36 + 38400];
    struct tm t;
    int i;
    u8 ack = ACK;
    memset(b, 0, 36);
    gmtime_r(&p->when, &t);
    b[12] = 0; b[13] = 0; put16(b + 14, p->serial);
    b[17] = bcd(t.tm_year % 100); b[18] = bcd(t.tm_mon + 1); b[19] = bcd(t.tm_mday);
    b[21] = bcd(t.tm_hour); b[22] = bcd(t.tm_min); b[23] = bcd(t.tm_sec);
    put16(b + 26, p->gain);
    put16(b + 30, p->spot & 0xFFFF); put16(b + 34, p->ambient & 0xFFFF);
    for (i = 0; i < W * 60; i++) {
        u8 v = p->pic[packet * W * 60 + i];
        b[36 + 2 * i] = tempOf(v); b[37 + 2 * i] = v;
    }
    toPc(&ack, 1);
    toPc(b, sizeof b);
}

/* A framed upload after command 13: a splash quarter (type 10) or a DSP code block (type 84),
 * whose inner frame carries its own checksum pair. */
static void upload(int type, const u8 *p, int n)
{
    int head = type == 10 ? 6 : 5, tail = type == 10 ? 7 : 6, i, len = n - head - tail;
    u8 x = 0, st = 1;
    if (len >= 0 && p[0] == 0 && p[1] == 0xCC && p[2] == 0xFF && p[3] == (type == 10 ? 0x2F : 0x3A)
        && p[4] == (type == 10 ? 0xFF : 0xFE) && p[n - 4] == 0xCC && p[n - 3] == 0xF0) {
        for (i = 0; i < head + len; i++) x ^= p[i];
        if (p[n - 2] == x && p[n - 1] == 255 - x) {
            if (type == 84) {
                cam.dspCode = realloc(cam.dspCode, cam.dspLen + len);
                memcpy(cam.dspCode + cam.dspLen, p + head, len);
                cam.dspLen += len;
                st = 0;
            } else if (len == 38400 && p[5] < 8) {
                int which = (p[5] & 1) ? 0 : 1, q = p[5] / 2;
                if (!cam.splash[which][q]) cam.splash[which][q] = malloc(38400);
                memcpy(cam.splash[which][q], p + head, 38400);
                cam.splashOk[which] |= 1 << q;
                st = 0;
            }
        }
    }
    reply(type, &st, 1);
}

/* ---------------------------------------------------------------- commands */

#define NEED(k) do { if (n < (k)) { nak(); return; } } while (0)
#define RANGE(c) do { if (!(c)) { nak(); return; } } while (0)
#define OK() reply(type, NULL, 0)

static void command(int type, const u8 *p, int n)
{
    settings_t *s = &cam.live;
    u8 b[8 * 3 * 256 + 8];
    int i, m;
    if (type == 10 || type == 84) {
        RANGE(cam.passthru >= n + 11);
        cam.passthru = 0;
        upload(type, p, n);
        return;
    }
    cam.passthru = 0;
    switch (type) {
    case 1: buildStatus(); return;
    case 2: cam.saved = cam.live; OK(); return;
    case 3: NEED(1); RANGE(p[0] <= 3); s->t0[2] |= 1 << p[0]; OK(); return;
    case 4: NEED(1); RANGE(p[0] < 4); sendTable(4, p[0]); return;
    case 5:
        NEED(1); RANGE(p[0] < 4 && n == tableLen(p[0]) + 1);
        memcpy(b, p + 1, n - 1);
        if (p[0] == 3) b[7] = s->t3[7];
        RANGE(commit(p[0], b)); sendTable(5, p[0]); return;
    case 6: {
        u8 net[10]; memcpy(net, s->t2 + 34, 10);
        m = s->serial; defaultSettings(s); memcpy(s->t2 + 34, net, 10); s->serial = m;
        OK(); return;
    }
    case 7: {
        NEED(2); RANGE(p[0] >= 1 && p[0] <= cam.npics);
        imagePacket(cam.pics[p[0] - 1], p[1] & 3); return;
    }
    case 8: cam.bootloader = 1; OK(); return;
    case 9:
        cam.live = cam.saved; memcpy(cam.disp, cam.dispSaved, sizeof cam.disp);
        cam.calMode = cam.killMode = cam.histogram = 0; OK(); return;
    case 11: temperatures(); return;
    case 12:
        NEED(5); memcpy(b, s->t3, 8); b[0] = p[0]; b[1] = p[1]; b[2] = p[2]; b[3] = p[3]; b[4] = p[4];
        RANGE(commit(3, b)); OK(); return;
    case 13: NEED(2); RANGE(get16(p) > 0); OK(); cam.passthru = 4L * get16(p); return;
    case 14:
        NEED(26); memcpy(b, s->t2, 45); memcpy(b, p, 26); RANGE(commit(2, b)); OK(); return;
    case 15: OK(); return;
    case 17: NEED(4); memcpy(b, s->t0, 8); memcpy(b + 4, p, 4); RANGE(commit(0, b)); OK(); return;
    case 18:
        NEED(1); RANGE(p[0] >= 1 && p[0] <= 6);
        cam.calStatus = cam.calMode ? 0 : 4; OK(); return;
    case 19: case 41:
        NEED(9); RANGE(p[0] <= 16 && p[1] <= 3 && p[2] <= 7 && p[3] <= 1);
        memcpy(cam.disp[type == 41], p, 9); OK(); return;
    case 20:
        NEED(6); memcpy(b, s->t1, 31);
        memcpy(b + 4 * s->mode, p, 4); memcpy(b + 19, p + 4, 2);
        RANGE(commit(1, b)); OK(); return;
    case 21: case 22: memcpy(cam.disp[type == 22], DISP_DEFAULT, 9); OK(); return;
    case 23:
        b[0] = (u8)cam.calStatus; b[1] = cam.ndead & 255; b[2] = (cam.ndead >> 8) & 255;
        b[3] = (cam.ndead >> 16) & 255; b[4] = 0; reply(23, b, 5); return;
    case 24:
        NEED(5); m = get16(p + 1);
        RANGE(p[0] < H && m < W && p[3] <= 2 && p[4] <= 1);
        cam.killMode = p[4]; cam.killRow = p[0]; cam.killCol = m;
        for (i = 0; i < cam.nkilled; i++)
            if (cam.killed[i][0] == p[0] && cam.killed[i][1] == m) break;
        if (p[3] == 2 && i == cam.nkilled) {
            RANGE(cam.nkilled < 256);
            cam.killed[cam.nkilled][0] = p[0]; cam.killed[cam.nkilled][1] = m; cam.nkilled++;
        } else if (p[3] == 1 && i < cam.nkilled) {
            memmove(cam.killed[i], cam.killed[i + 1], (cam.nkilled - i - 1) * sizeof cam.killed[0]);
            cam.nkilled--;
        }
        OK(); return;
    case 25:
        for (i = 0; i < cam.nkilled; i++) {
            b[3 * i] = (u8)cam.killed[i][0]; put16(b + 3 * i + 1, cam.killed[i][1]);
        }
        reply(25, b, 3 * cam.nkilled); return;
    case 26: case 30: case 31:
        NEED(1); RANGE(p[0] <= 1);
        m = type == 26 ? 1 : type == 30 ? 2 : 4;
        memcpy(b, s->t2, 45); b[22] = (b[22] & ~m) | (p[0] ? m : 0);
        RANGE(commit(2, b)); OK(); return;
    case 27: NEED(2); RANGE(p[0] <= 1 && (p[1] == 1 || p[1] == 2)); cam.histogram = p[0]; OK(); return;
    case 28: cam.calMode = 1; cam.calStatus = 0; OK(); return;
    case 29: cam.calMode = 0; OK(); return;
    case 32: case 33: case 34:
        NEED(2); RANGE(p[0] <= 1);
        m = 8 << (type - 32);
        memcpy(b, s->t2, 45); b[22] = (b[22] & ~m) | (p[0] ? m : 0); b[23 + type - 32] = p[1];
        RANGE(commit(2, b)); OK(); return;
    case 35: {
        struct tm t;
        NEED(6); RANGE(p[0] < 24 && p[1] < 60 && p[2] < 60 && p[3] >= 1 && p[3] <= 31
                       && p[4] >= 1 && p[4] <= 12 && p[5] < 100);
        memset(&t, 0, sizeof t);
        t.tm_hour = p[0]; t.tm_min = p[1]; t.tm_sec = p[2];
        t.tm_mday = p[3]; t.tm_mon = p[4] - 1; t.tm_year = p[5] + 100;
        cam.clockOffset = (long)(timegm(&t) - time(NULL));
        OK(); return;
    }
    case 36:
        NEED(2); m = get16(p); RANGE(m < W);
        for (i = n = 0; i < cam.ndead; i++) if (cam.dead[i][1] == m) b[n++] = (u8)cam.dead[i][0];
        reply(36, b, n); return;
    case 37: NEED(1); RANGE(p[0] <= 3); s->mode = p[0]; OK(); return;
    case 38:
        NEED(1); RANGE(p[0] <= 1);
        s->t1[16] = (s->t1[16] & ~(1 << s->mode)) | (p[0] << s->mode); OK(); return;
    case 40:
        NEED(2); memcpy(b, s->t1, 31); b[17] = p[0]; b[18] = p[1]; RANGE(commit(1, b)); OK(); return;
    case 42: NEED(2); memcpy(b, s->t0, 8); b[0] = p[0]; b[1] = p[1]; RANGE(commit(0, b)); OK(); return;
    case 43: {
        picture_t *pic;
        RANGE(cam.npics < MAX_PICS);
        pic = malloc(sizeof *pic);
        loadScene(pic->pic);
        pic->when = camNow(); pic->serial = s->serial; pic->ambient = AMBIENT;
        pic->spot = tempOf(pic->pic[(H / 2) * W + W / 2]); pic->gain = get16(s->t1 + 4 * s->mode);
        cam.pics[cam.npics++] = pic;
        OK(); return;
    }
    case 44:
        NEED(3);
        if (p[0] == 1 || p[0] == 2) RANGE(p[1] == 1);
        else if (p[1] == 1) RANGE(p[2] >= 1 && p[2] <= cam.npics);
        else RANGE(p[0] == 0 && p[2] == 1);
        OK(); return;
    case 45:
        NEED(4);
        if (p[0] == 1 || p[0] == 2) cam.splashOk[p[0] - 1] = 0;
        else if (p[2] == 1) { for (i = 0; i < cam.npics; i++) free(cam.pics[i]); cam.npics = 0; }
        else {
            RANGE(p[1] >= 1 && p[1] <= cam.npics);
            free(cam.pics[p[1] - 1]);
            memmove(cam.pics + p[1] - 1, cam.pics + p[1], (cam.npics - p[1]) * sizeof cam.pics[0]);
            cam.pics[--cam.npics] = NULL;
        }
        OK(); return;
    case 46:
        b[0] = 1; b[1] = (u8)cam.npics; b[2] = MAX_PICS;
        b[3] = (cam.splashOk[0] == 15 ? 1 : 0) | (cam.splashOk[1] == 15 ? 2 : 0);
        reply(46, b, 4); return;
    case 47: case 48: memcpy(cam.dispSaved[type == 48], cam.disp[type == 48], 9); OK(); return;
    case 50: case 51: reply(type, cam.disp[type == 51], 9); return;
    case 52: {
        time_t now = camNow(); struct tm t; gmtime_r(&now, &t);
        b[0] = bcd(t.tm_hour); b[1] = bcd(t.tm_min); b[2] = bcd(t.tm_sec);
        b[3] = bcd(t.tm_mday); b[4] = bcd(t.tm_mon + 1); b[5] = bcd(t.tm_year % 100);
        reply(52, b, 6); return;
    }
    case 53: NEED(2); s->serial = get16(p); OK(); return;
    case 54: NEED(2); memcpy(b, s->t3, 8); b[5] = p[0]; b[6] = p[1]; RANGE(commit(3, b)); OK(); return;
    case 55: statusReport(); return;
    case 56: cam.runStart = time(NULL); OK(); return;
    case 57: cam.maxAmb = AMBIENT; OK(); return;
    case 58: cam.maxHeat = HEATSINK + 50; OK(); return;
    case 59: cam.maxHum = HUMIDITY; OK(); return;
    case 60: cam.maxInt = INTERNAL + 50; OK(); return;
    case 63: cam.maxSensor = SENSOR + 50; OK(); return;
    case 64: cam.coldStarts = 0; OK(); return;
    case 65:
        NEED(1); RANGE(p[0] <= 1);
        cam.maxAmb = AMBIENT; cam.maxHeat = HEATSINK + 50; cam.maxHum = HUMIDITY; cam.maxInt = INTERNAL + 50;
        cam.maxSensor = SENSOR + 50; cam.maxLens = LENS + 50; cam.runStart = time(NULL); cam.coldStarts = 0;
        if (p[0]) s->serial = 0;
        OK(); return;
    case 66: OK(); return;
    case 67: NEED(2); memcpy(s->t1 + 29, p, 2); OK(); return;
    case 68: NEED(11); memcpy(b, s->t2, 45); memcpy(b + 34, p, 11); RANGE(commit(2, b)); OK(); return;
    case 69: NEED(1); memcpy(b, s->t2, 45); b[44] = p[0]; RANGE(commit(2, b)); OK(); return;
    case 70: NEED(8); memcpy(s->t1 + 21, p, 8); OK(); return;
    case 71: NEED(1); memcpy(b, s->t1, 31); b[16] = p[0]; RANGE(commit(1, b)); OK(); return;
    case 72: case 73:
        NEED(8); memcpy(b, s->t1, 31);
        for (i = 0; i < 4; i++) memcpy(b + 4 * i + (type == 73 ? 2 : 0), p + 2 * i, 2);
        RANGE(commit(1, b)); OK(); return;
    case 79: NEED(1); RANGE(p[0] <= 1); cam.lensClosed = p[0]; OK(); return;
    case 80: cam.maxLens = LENS + 50; OK(); return;
    case 81: cam.dspLen = 0; OK(); return;
    case 82: NEED(8); memcpy(s->t2 + 26, p, 8); OK(); return;
    case 83: NEED(1); RANGE(p[0] <= 3); cam.testModes = p[0]; OK(); return;
    case 85: put16(b, cam.vid); put16(b + 2, cam.pid); reply(85, b, 4); return;
    case 86: b[0] = (u8)cam.dlBaud; reply(86, b, 1); return;
    case 95: NEED(1); s->hz9 = p[0] != 0; OK(); return;
    }
    nak();   /* no such command */
}

/* Takes whole frames off the camera's input: header 55 AA L2 L1 L0 TYPE, payload, footer
 * AA 55 0D, parity X and 255-X. A frame that does not parse is NAKed and dropped. */
static void parseInput(void)
{
    size_t used = 0;
    while (cam.inlen - used >= 6) {
        u8 *f = cam.in + used;
        long n = f[2] * 65536L + f[3] * 256 + f[4], total = n + 11, i;
        u8 x = 0;
        if (f[0] != 0x55 || f[1] != 0xAA || n > MAX_FRAME) { nak(); used = cam.inlen; break; }
        if ((long)(cam.inlen - used) < total) break;
        for (i = 0; i < n + 9; i++) x ^= f[i];
        used += total;
        if (f[n + 6] != 0xAA || f[n + 7] != 0x55 || f[n + 8] != 0x0D || f[n + 9] != x || f[n + 10] != 255 - x)
            nak();
        else
            command(f[5], f + 6, (int)n);
    }
    memmove(cam.in, cam.in + used, cam.inlen - used);
    cam.inlen -= used;
}

/* ---------------------------------------------------------------- SiUSBXp */

#define CHECK_HANDLE(h) do { if (!cam.present || !cam.opened || (h) != HANDLE) return SI_INVALID_HANDLE; } while (0)

int SI_GetNumDevices(int *num) { *num = checkDevice(); return SI_OK; }

int SI_GetProductString(int dev, char *s, int opt)
{
    (void)opt;
    if (!cam.present || dev != 0) return SI_DEVICE_NOT_FOUND;
    strcpy(s, "Thermal imaging camera");
    return SI_OK;
}

int SI_Open(int dev, int *h)
{
    if (!cam.present || dev != 0) return SI_DEVICE_NOT_FOUND;
    cam.opened = 1; cam.rxlen = cam.inlen = 0; cam.baudrate = 115200;
    *h = HANDLE;
    return SI_OK;
}

int SI_Close(int h) { CHECK_HANDLE(h); cam.opened = 0; return SI_OK; }

int SI_Read(int h, u8 *buf, int size, int *got, int overlapped)
{
    size_t n;
    (void)overlapped;
    CHECK_HANDLE(h);
    if (size < 0) return SI_INVALID_PARAMETER;
    n = (size_t)size < cam.rxlen ? (size_t)size : cam.rxlen;
    memcpy(buf, cam.rx, n);
    memmove(cam.rx, cam.rx + n, cam.rxlen - n);
    cam.rxlen -= n;
    *got = (int)n;
    return SI_OK;
}

int SI_Write(int h, const u8 *buf, int size, int *sent, int overlapped)
{
    (void)overlapped;
    CHECK_HANDLE(h);
    if (size < 0) return SI_INVALID_PARAMETER;
    if (cam.inlen + size > cam.incap) {
        cam.incap = (cam.inlen + size) * 2;
        cam.in = realloc(cam.in, cam.incap);
    }
    memcpy(cam.in + cam.inlen, buf, size);
    cam.inlen += size;
    *sent = size;
    parseInput();
    return SI_OK;
}

int SI_FlushBuffers(int h, u8 tx, u8 rx)
{
    CHECK_HANDLE(h);
    if (rx) cam.rxlen = 0;
    if (tx) cam.inlen = 0;
    return SI_OK;
}

static int readTimeout = 1000, writeTimeout = 1000;
int SI_SetTimeouts(int r, int w) { readTimeout = r; writeTimeout = w; return SI_OK; }
int SI_GetTimeouts(int *r, int *w) { *r = readTimeout; *w = writeTimeout; return SI_OK; }

int SI_CheckRXQueue(int h, unsigned *n, unsigned *status)
{
    CHECK_HANDLE(h);
    *n = (unsigned)cam.rxlen;
    *status = cam.rxlen ? 2 : 0;   /* SI_RX_READY / SI_RX_EMPTY */
    return SI_OK;
}

int SI_SetBaudRate(int h, int baud)
{
    CHECK_HANDLE(h);
    if (baud <= 0) return SI_INVALID_BAUDRATE;
    cam.baudrate = baud;
    return SI_OK;
}

int SI_SetLineControl(int h, short lc) { (void)lc; CHECK_HANDLE(h); return SI_OK; }

int SI_SetFlowControl(int h, u8 cts, u8 rts, u8 dtr, u8 dsr, u8 dcd, u8 xonxoff)
{
    (void)cts; (void)rts; (void)dtr; (void)dsr; (void)dcd; (void)xonxoff;
    CHECK_HANDLE(h);
    return SI_OK;
}

/* ---------------------------------------------------------------- CP210xManufacturing */

#define CP_HANDLE(h) do { if (!cam.present || (h) != HANDLE || !(cam.cp_opened || cam.opened)) return SI_INVALID_HANDLE; } while (0)

int CP210x_GetNumDevices(int *num) { *num = checkDevice(); return SI_OK; }

int CP210x_GetProductString(int dev, char *s, int opt) { return SI_GetProductString(dev, s, opt); }

int CP210x_Open(int dev, int *h)
{
    if (!cam.present || dev != 0) return SI_DEVICE_NOT_FOUND;
    cam.cp_opened = 1;
    *h = HANDLE;
    return SI_OK;
}

int CP210x_Close(int *h) { CP_HANDLE(*h); cam.cp_opened = 0; return SI_OK; }

int CP210x_GetDeviceVid(int h, short *vid) { CP_HANDLE(h); *vid = (short)cam.vid; return SI_OK; }
int CP210x_GetDevicePid(int h, short *pid) { CP_HANDLE(h); *pid = (short)cam.pid; return SI_OK; }
int CP210x_SetVid(int h, unsigned short vid) { CP_HANDLE(h); cam.vid = vid; return SI_OK; }
int CP210x_SetPid(int h, unsigned short pid) { CP_HANDLE(h); cam.pid = pid; return SI_OK; }

/* The bridge restarts with its programmed IDs and comes back at once. */
int CP210x_Reset(int h) { CP_HANDLE(h); cam.rxlen = cam.inlen = 0; return SI_OK; }

/* The 32-entry table, read and written whole. */
int CP210x_GetBaudRateConfig(int h, baud_t *cfg) { CP_HANDLE(h); memcpy(cfg, cam.baud, sizeof cam.baud); return SI_OK; }
int CP210x_SetBaudRateConfig(int h, const baud_t *cfg) { CP_HANDLE(h); memcpy(cam.baud, cfg, sizeof cam.baud); return SI_OK; }
