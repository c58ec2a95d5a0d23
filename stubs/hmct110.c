/*
 * Stand-in for the board driver hmct110.dll, which drives a PCI master board that this machine
 * does not have. Mono loads it as libhmct110.so for Lib "hmct110.dll". It simulates two boards
 * and the modules on line 0 of each, and holds only the functions the programs call, with the
 * signatures of hmct110.vb, and one call of its own that only tests make (sim_StopByError).
 * Every answer comes from the state kept here.
 *
 * Board 0: I/O space at D000h, IRQ 10, 8-byte option port mode.
 * Board 1: memory space at FEBF0000h, IRQ 11, 512-byte option port mode.
 * Line 0 of each board: IDs 0 and 1 are motion modules (filter 139), IDs 2 and 3 are DIO
 * modules whose 16 inputs are wired to their own 16 outputs. Line 1 has no modules.
 */
#include <stdint.h>
#include <string.h>
#include <time.h>

#define NOT_FOUND      0x1
#define ALREADY_OPENED 0x2
#define INVALID_HANDLE 0x8
#define ILLEGAL_PARAM  0x100

#define BOARDS  2
#define LINES   2
#define MODULES 64
#define FILTER_MOTION 139
#define FILTER_DIO    0x82

typedef struct {
    int32_t dwBusNumber, dwBaseAddress, dwIrqNo, dwNumber, dwAddressSpace, dwAccessMode;
} HMCT110INFO;

/* Register addresses and command codes, as named in H1PXL1A.vb. A read register RRxx reads
 * what was written at RRxx - 40h, except the ones computed from the axis's state. */
enum {
    SRST = 0x04, CMEMG = 0x05, QSTOP = 0x49, SDSTP = 0x4A,
    STAFL = 0x50, STAFH = 0x51, STAUD = 0x53, RMSTFL = 0x58, RMSTFH = 0x59, RMSTUD = 0x5B,
    WRMV = 0x90, WRFL = 0x91, WRFH = 0x92, WRMD = 0x97, WRCTR1 = 0xA3, WRCTR3 = 0xA5,
    RRCUN1 = 0xE3, RRCUN3 = 0xE5, RRSTS = 0xF1, RREST = 0xF2, RRIST = 0xF3, RRSPD = 0xF5
};
#define MODE_STA 0x4000  /* WRMD: a start command arms the axis for a group start */
#define MODE_STP 0x8000  /* WRMD: a group stop stops the axis */

typedef struct {
    int32_t reg[256];
    int32_t ctr[3];
    int32_t ist;          /* event cause: bit 0 when a move ends */
    int32_t est;          /* error cause that stopped the axis (RREST), 0 for none */
    uint8_t port;         /* bit 0 servo on, bits 4-6 the inverted group number */
    int32_t place;        /* where the axis stands; the origin sensor is at 0 */
    int moving, origin, dir, armed;
    int32_t speed;
    int64_t limit;        /* pulses to go, or -1 for a continuous feed */
    int64_t done;         /* pulses already made since the start */
    double started;
} Axis;

typedef struct {
    int open;
    int32_t handle;
    uint16_t msts[LINES];
    uint16_t cycerr[LINES][4];
    uint16_t inten[16];
    uint16_t dio[MODULES];
    uint8_t opt[0x10001];
    Axis axis[MODULES];
} Board;

static const HMCT110INFO infos[BOARDS] = {
    {0, 0xD000, 10, 0, 1, 1},
    {0, (int32_t)0xFEBF0000u, 11, 1, 0, 0},
};
static Board boards[BOARDS];
static int32_t handles_made;

static uint8_t filter(int line, int mid)
{
    if (line != 0) return 0;
    if (mid == 0 || mid == 1) return FILTER_MOTION;
    if (mid == 2 || mid == 3) return FILTER_DIO;
    return 0;
}

static Board *board_of(int32_t h)
{
    for (int b = 0; b < BOARDS; b++)
        if (boards[b].open && boards[b].handle == h) return &boards[b];
    return NULL;
}

static double now(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

static void finish(Axis *a)
{
    a->moving = 0;
    a->ist |= 1;
    if (a->origin) a->ctr[0] = a->ctr[1] = 0;
}

/* Brings a moving axis up to the present: speed is pulses per second of wall-clock time. */
static void update(Axis *a)
{
    if (!a->moving) return;
    int64_t p = (int64_t)((now() - a->started) * a->speed);
    if (a->limit >= 0 && p >= a->limit) p = a->limit;
    int32_t d = (int32_t)(p - a->done) * a->dir;
    a->done = p;
    a->place += d;
    a->ctr[0] += d;
    a->ctr[1] += d;
    if (a->limit >= 0 && p == a->limit) finish(a);
}

static void stop(Axis *a)
{
    update(a);
    a->armed = 0;
    if (a->moving) finish(a);
}

/* Starts a move by the low byte of WRMD: 0 continuous +, 8 continuous -, 24 origin return,
 * 65 positioning by the signed WRMV. Other modes do not move the axis. */
static void start(Axis *a, int cmd)
{
    int32_t mv = a->reg[WRMV];
    update(a);
    a->armed = 0;
    a->origin = 0;
    a->limit = -1;
    switch (a->reg[WRMD] & 0xFF) {
    case 0: a->dir = 1; break;
    case 8: a->dir = -1; break;
    case 24: a->origin = 1; a->dir = a->place > 0 ? -1 : 1; a->limit = a->place > 0 ? a->place : -(int64_t)a->place; break;
    case 65: a->dir = mv < 0 ? -1 : 1; a->limit = mv < 0 ? -(int64_t)mv : mv; break;
    default: return;
    }
    a->speed = a->reg[cmd == STAFL ? WRFL : WRFH];
    a->done = 0;
    a->started = now();
    a->moving = 1;
    if (a->limit == 0) finish(a);
}

static void command(Axis *a, int cmd)
{
    if (cmd == STAFL || cmd == STAFH || cmd == STAUD) {
        if (a->reg[WRMD] & MODE_STA) { update(a); a->armed = cmd; }
        else start(a, cmd);
    } else if (cmd == SDSTP || cmd == QSTOP || cmd == CMEMG) {
        stop(a);
    } else if (cmd == SRST) {
        update(a);
        int32_t place = a->place;
        memset(a, 0, sizeof *a);
        a->place = place;
    }
}

static int group_of(Axis *a)
{
    return (~a->port >> 4) & 7;
}

/* Bit 0 moving, bit 2 an error cause, bit 3 an event cause, bits 12-14 the group. */
static uint16_t main_status(Axis *a)
{
    update(a);
    return (a->moving ? 1 : 0) | (a->est ? 4 : 0) | (a->ist ? 8 : 0) | (group_of(a) << 12);
}

/* Looks up a board and checks a line number and an index below count (a module ID or a word
 * number), for the central and local calls. */
static Board *line_of(int32_t h, int16_t line, int16_t index, int count, int *rc)
{
    Board *b = board_of(h);
    *rc = !b ? INVALID_HANDLE : (line < 0 || line >= LINES || index < 0 || index >= count) ? ILLEGAL_PARAM : 0;
    return *rc ? NULL : b;
}

/* Looks up a motion module for the Pcl calls; NULL with *rc set when there is none. */
static Axis *motion(int32_t h, int16_t line, int16_t mid, int *rc)
{
    Board *b = line_of(h, line, mid, MODULES, rc);
    if (b && filter(line, mid) != FILTER_MOTION) *rc = ILLEGAL_PARAM;
    return *rc ? NULL : &b->axis[mid];
}

int mct110_GetMstBrdCount(int32_t *count)
{
    *count = BOARDS;
    return 0;
}

int mct110_GetMstBrdInfo(int32_t *count, HMCT110INFO *info)
{
    if (*count < 1 || *count > BOARDS) return ILLEGAL_PARAM;
    memcpy(info, infos, *count * sizeof *info);
    return 0;
}

int mct110_OpenMstBrd(int32_t *h, HMCT110INFO *info)
{
    for (int b = 0; b < BOARDS; b++) {
        if (infos[b].dwNumber != info->dwNumber || infos[b].dwBaseAddress != info->dwBaseAddress) continue;
        if (boards[b].open) return ALREADY_OPENED;
        boards[b].open = 1;
        boards[b].handle = *h = 0x100000 * (b + 1) + ++handles_made;
        return 0;
    }
    return NOT_FOUND;
}

int mct110_CloseMstBrd(int32_t h)
{
    Board *b = board_of(h);
    if (!b) return INVALID_HANDLE;
    b->open = 0;
    return 0;
}

int mct110_rCenMsts(int32_t h, int16_t line, int16_t *sts)
{
    int rc;
    Board *b = line_of(h, line, 0, 1, &rc);
    if (b) *sts = b->msts[line];
    return rc;
}

int mct110_rCenIsts(int32_t h, int16_t line, int16_t *sts)
{
    int rc;
    if (line_of(h, line, 0, 1, &rc)) *sts = 0;  /* the simulated line raises no interrupt status */
    return rc;
}

int mct110_wCenCmd(int32_t h, int16_t line, int16_t cmd)
{
    int rc;
    Board *b = line_of(h, line, 0, 1, &rc);
    if (!b) return rc;
    /* 2001h and 2002h start and stop the group whose number stands in bits 8-11. */
    if (((uint16_t)cmd & 0xF0FC) == 0x2000) {
        for (int m = 0; m < MODULES; m++) {
            Axis *a = &b->axis[m];
            if (group_of(a) != ((uint16_t)cmd >> 8 & 0xF)) continue;
            update(a);
            if ((cmd & 0xFF) == 1 && a->armed) start(a, a->armed);
            if ((cmd & 0xFF) == 2 && a->moving && (a->reg[WRMD] & MODE_STP)) stop(a);
        }
        return 0;
    }
    switch ((uint16_t)cmd) {
    case 0x100: b->msts[line] = 0; memset(b->cycerr[line], 0, sizeof b->cycerr[line]); break;
    case 0x1000: b->msts[line] |= 1; break;
    case 0x3000: b->msts[line] |= (b->msts[line] & 1) ? 0x1000 : 8; break;
    case 0x3100: b->msts[line] &= ~(0x1000 | 8); break;
    }
    return 0;
}

int mct110_rLclInfo(int32_t h, int16_t line, int16_t mid, uint8_t *data)
{
    int rc;
    if (line_of(h, line, mid, MODULES, &rc)) *data = filter(line, mid);
    return rc;
}

int mct110_rLclCycErr(int32_t h, int16_t line, int16_t word, int16_t *flag)
{
    int rc;
    Board *b = line_of(h, line, word, 4, &rc);
    if (b) *flag = b->cycerr[line][word];
    return rc;
}

int mct110_wLclCycErr(int32_t h, int16_t line, int16_t word, int16_t flag)
{
    int rc;
    Board *b = line_of(h, line, word, 4, &rc);
    if (b) b->cycerr[line][word] &= ~flag;
    return rc;
}

int mct110_wLclSetInt(int32_t h, int16_t line, int16_t word, int16_t data)
{
    int rc;
    Board *b = line_of(h, line, word, 16, &rc);
    if (b) b->inten[word] = data;
    return rc;
}

/* Module m sits at bit 4 * (m mod 4) of word m / 4, set while it has main status bit 2 or 3. */
int mct110_rLclInt(int32_t h, int16_t line, int16_t word, int16_t *flag)
{
    int rc;
    Board *b = line_of(h, line, word, 16, &rc);
    if (!b) return rc;
    uint16_t f = 0;
    for (int i = 0; i < 4; i++)
        if (filter(line, word * 4 + i) == FILTER_MOTION && (main_status(&b->axis[word * 4 + i]) & 0xC))
            f |= 1 << (4 * i);
    *flag = f & b->inten[word];
    return 0;
}

/* The flags follow the modules' status, so acknowledging leaves nothing to clear. */
int mct110_wLclInt(int32_t h, int16_t line, int16_t word, int16_t flag)
{
    int rc;
    line_of(h, line, word, 16, &rc);
    return rc;
}

static uint16_t *dio_port(int32_t h, int16_t line, int16_t mid, int16_t port, int *rc)
{
    Board *b = line_of(h, line, mid, MODULES, rc);
    if (!b) return NULL;
    if (filter(line, mid) != FILTER_DIO || (port != 0 && port != 2)) {
        *rc = ILLEGAL_PARAM;
        return NULL;
    }
    return &b->dio[mid];
}

int mct110_rIoPortW(int32_t h, int16_t line, int16_t mid, int16_t port, int16_t *data)
{
    int rc;
    uint16_t *out = dio_port(h, line, mid, port, &rc);
    if (out) *data = *out;  /* port 2 reads the outputs back, port 0 the inputs wired to them */
    return rc;
}

int mct110_wIoPortW(int32_t h, int16_t line, int16_t mid, int16_t port, int16_t data)
{
    int rc;
    uint16_t *out = dio_port(h, line, mid, port, &rc);
    if (out && port == 2) *out = data;
    return out && port != 2 ? ILLEGAL_PARAM : rc;
}

int mct110_rPclPort(int32_t h, int16_t line, int16_t mid, uint8_t *data)
{
    int rc;
    Axis *a = motion(h, line, mid, &rc);
    if (a) *data = a->port;
    return rc;
}

int mct110_wPclPort(int32_t h, int16_t line, int16_t mid, uint8_t data)
{
    int rc;
    Axis *a = motion(h, line, mid, &rc);
    if (a) a->port = data;
    return rc;
}

int mct110_rPclMsts(int32_t h, int16_t line, int16_t mid, int16_t *sts)
{
    int rc;
    Axis *a = motion(h, line, mid, &rc);
    if (a) *sts = main_status(a);
    return rc;
}

int mct110_wPclCmd(int32_t h, int16_t line, int16_t mid, int16_t cmd)
{
    int rc;
    Axis *a = motion(h, line, mid, &rc);
    if (a) command(a, (uint16_t)cmd);
    return rc;
}

int mct110_rPclReg(int32_t h, int16_t line, int16_t mid, int16_t cmd, int32_t *value)
{
    int rc;
    Axis *a = motion(h, line, mid, &rc);
    if (!a) return rc;
    update(a);
    switch ((uint16_t)cmd) {
    case RRCUN1: case RRCUN1 + 1: case RRCUN3: *value = a->ctr[cmd - RRCUN1]; break;
    case RRSPD: *value = a->moving ? a->speed : 0; break;
    case RRSTS: *value = (!a->moving && a->place == 0) ? 0x100 : 0; break;
    case RREST: *value = a->est; a->est = 0; break;
    case RRIST: *value = a->ist; a->ist = 0; break;
    default:
        if ((uint16_t)cmd < 0x40 || (uint16_t)cmd > 0xFF) return ILLEGAL_PARAM;
        *value = a->reg[cmd - 0x40];
    }
    return 0;
}

int mct110_wPclReg(int32_t h, int16_t line, int16_t mid, int16_t cmd, int32_t value)
{
    int rc;
    Axis *a = motion(h, line, mid, &rc);
    if (!a) return rc;
    if ((uint16_t)cmd > 0xFF) return ILLEGAL_PARAM;
    if (cmd == RMSTFL || cmd == RMSTFH || cmd == RMSTUD) {
        a->reg[WRMV] = value;
        command(a, cmd == RMSTFL ? STAFL : cmd == RMSTFH ? STAFH : STAUD);
    } else if (cmd >= WRCTR1 && cmd <= WRCTR3) {
        update(a);
        a->ctr[cmd - WRCTR1] = value;
    } else {
        a->reg[cmd] = value;
    }
    return 0;
}

/* The option ports keep what is written; the input addresses 10h and 200h are wired to the
 * output words at 12h and 202h. */
int mct110_rOptPortW(int32_t h, int16_t adrs, int16_t *data)
{
    Board *b = board_of(h);
    if (!b) return INVALID_HANDLE;
    uint16_t a = adrs;
    if (a == 0x10 || a == 0x200) a += 2;
    *data = b->opt[a] | b->opt[a + 1] << 8;
    return 0;
}

int mct110_wOptPortW(int32_t h, int16_t adrs, int16_t data)
{
    Board *b = board_of(h);
    if (!b) return INVALID_HANDLE;
    uint16_t a = adrs;
    b->opt[a] = data & 0xFF;
    b->opt[a + 1] = (uint16_t)data >> 8;
    return 0;
}

int mct110_wOptPortB(int32_t h, int16_t adrs, uint8_t data)
{
    Board *b = board_of(h);
    if (!b) return INVALID_HANDLE;
    b->opt[(uint16_t)adrs] = data;
    return 0;
}

/* Not a driver function: a test's own call stops a moving axis by a fault, as its sensors or
 * the module would, leaving the error cause for RREST; no event cause is raised. */
int sim_StopByError(int32_t h, int16_t line, int16_t mid, int32_t cause)
{
    int rc;
    Axis *a = motion(h, line, mid, &rc);
    if (!a) return rc;
    update(a);
    a->moving = a->armed = 0;
    a->est = cause;
    return 0;
}
