/*
 * Stand-in for AL2A.dll, the driver of the motion-control board that the form drives. This
 * machine has no board, so this library keeps one in memory for the life of the process: one
 * board, its slaves (AL2A_SLAVES), their axes, units and ports. It exports only the calls that
 * src/Smp*.vb make, with the signatures that src/AL2A.vb declares, and works out every answer
 * from what it was told. Built by the README's commands into libAL2A.so, which Mono loads for
 * Lib "AL2A.dll".
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

/* MC07_Result(1) of a failed call; MC07_Result(2) holds the value at fault. */
enum {
    ERR_NOT_SET_UP = 1,      /* MC07_Environment has not succeeded yet */
    ERR_NO_BOARD,
    ERR_NO_SLAVE,
    ERR_NO_AXIS,
    ERR_BAD_HANDLE,
    ERR_ALREADY_OPEN,
    ERR_BUSY,
    ERR_ERROR_SET,
    ERR_UNKNOWN_COMMAND,
    ERR_NO_PORT,
    ERR_NOT_OUTPUT
};

#define SLAVES 16
#define AXES 6
#define PORTS 12
#define SLAVE_TYPE 1            /* SlaveType of each slave present; 255 for one absent */
#define LIMIT 50000             /* CW limit at machine +LIMIT, CCW at -LIMIT, origin at 0 */
#define OUTPUT_PORTS 0x0CB2     /* bit n set: port n (AL2A.vb's port constants) is an output */

/* STATUS1 bits */
#define BUSY 0x01
#define ERROR 0x10
#define BY_LIMIT 0x20
#define BY_SLSTOP 0x40
#define BY_FSSTOP 0x80

typedef struct { int16_t Result[4]; } MC07_S_RESULT;
typedef struct { int16_t SlaveType[15]; int16_t GExuType[60]; } MC07_S_SLAVE_INFO;

typedef struct {
    int32_t handle;             /* 0 while closed */
    int64_t machine;            /* machine position while no drive runs */
    int64_t offset;             /* address counter = machine position + offset */
    int32_t reg[16];            /* registers written by MC07_LWDrive commands below &H10 */
    int16_t org_spec;
    int32_t org_margin;
    int busy, error, org_drive, to_limit;
    int64_t from, to;           /* the drive runs from machine position to machine position */
    int32_t speed;              /* pulses per second */
    double started;
    int16_t cause, org_status, ecdr;
} Axis;

typedef struct { int32_t handle; int16_t rate, retry, io_bit, status; } Unit;
typedef struct { int32_t handle; int16_t unit_no, latch; } Port;

static int16_t board;           /* 0 until MC07_Environment succeeds */
static int32_t last_handle;
static Axis axes[SLAVES][AXES];
static Unit units[SLAVES];
static Port ports[SLAVES][PORTS];

static int fail(MC07_S_RESULT *r, int code, int value)
{
    r->Result[1] = (int16_t)code;
    r->Result[2] = (int16_t)value;
    return 0;
}

/* Clears the result; fails with ERR_NOT_SET_UP, value at fault value, until MC07_Environment
   has succeeded. */
static int set_up(int value, MC07_S_RESULT *r)
{
    memset(r, 0, sizeof *r);
    return board ? 1 : fail(r, ERR_NOT_SET_UP, value);
}

static double now(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

static int slave_present(int n)
{
    const char *s = getenv("AL2A_SLAVES");
    char *end;
    if (s == NULL)
        s = "1,2";
    while (*s) {
        long v = strtol(s, &end, 10);
        if (end == s) {
            s++;
            continue;
        }
        if (v == n && n >= 1)
            return 1;
        s = end;
    }
    return 0;
}

/* Board and slave of UnitNo (board | slave << 4); the slave number, or 0 after a failure. */
static int slave_of(int16_t unit_no, MC07_S_RESULT *r)
{
    int slave = (unit_no >> 4) & 0xF;
    if (!set_up(unit_no, r))
        return 0;
    if ((unit_no & ~0x0FF0) != board)
        return fail(r, ERR_NO_BOARD, unit_no);
    if (!slave_present(slave))
        return fail(r, ERR_NO_SLAVE, slave);
    return slave;
}

/* Where the axis is now: a drive moves at its speed from the moment it started. */
static int64_t where(const Axis *ax)
{
    int64_t span = ax->to > ax->from ? ax->to - ax->from : ax->from - ax->to;
    double gone;
    if (!ax->busy)
        return ax->machine;
    gone = (now() - ax->started) * ax->speed;
    if (gone >= (double)span)
        return ax->to;
    return ax->to > ax->from ? ax->from + (int64_t)gone : ax->from - (int64_t)gone;
}

static void halt(Axis *ax, int16_t cause)
{
    ax->machine = where(ax);
    ax->busy = 0;
    ax->cause = cause;
    if (ax->org_drive)
        ax->org_status = cause;
}

/* Ends a drive that has reached its end: a drive aimed past a limit stops there with ERROR, an
   origin search presets the address counter. */
static void update(Axis *ax)
{
    if (!ax->busy || where(ax) != ax->to)
        return;
    if (ax->to_limit) {
        halt(ax, BY_LIMIT);
        ax->error = 1;
        ax->ecdr = ax->to > 0 ? 0x10 : 0x20;
        return;
    }
    halt(ax, 0);
    if (ax->org_drive)
        ax->offset = -ax->machine;
}

static Axis *axis_of(int32_t h, MC07_S_RESULT *r)
{
    int s, a;
    if (!set_up(h, r))
        return NULL;
    for (s = 0; h && s < SLAVES; s++)
        for (a = 0; a < AXES; a++)
            if (axes[s][a].handle == h) {
                update(&axes[s][a]);
                return &axes[s][a];
            }
    fail(r, ERR_BAD_HANDLE, h);
    return NULL;
}

static Unit *unit_of(int32_t h, MC07_S_RESULT *r)
{
    int s;
    if (!set_up(h, r))
        return NULL;
    for (s = 0; h && s < SLAVES; s++)
        if (units[s].handle == h)
            return &units[s];
    fail(r, ERR_BAD_HANDLE, h);
    return NULL;
}

/* The port number: the port's place in its slave's row. */
static int number_of(const Port *port)
{
    return (int)((port - &ports[0][0]) % PORTS);
}

static Port *port_of(int32_t h, MC07_S_RESULT *r)
{
    int s, p;
    if (!set_up(h, r))
        return NULL;
    for (s = 0; h && s < SLAVES; s++)
        for (p = 0; p < PORTS; p++)
            if (ports[s][p].handle == h)
                return &ports[s][p];
    fail(r, ERR_BAD_HANDLE, h);
    return NULL;
}

static int drive(Axis *ax, int64_t to, int org_drive, int32_t speed, MC07_S_RESULT *r)
{
    if (ax->busy)
        return fail(r, ERR_BUSY, ax->handle);
    if (ax->error)
        return fail(r, ERR_ERROR_SET, ax->handle);
    ax->from = ax->machine;
    ax->to_limit = to > LIMIT || to < -LIMIT;
    ax->to = to > LIMIT ? LIMIT : to < -LIMIT ? -LIMIT : to;
    ax->org_drive = org_drive;
    ax->speed = speed;
    ax->started = now();
    ax->busy = 1;
    ax->cause = 0;
    if (org_drive)
        ax->org_status = 0;
    update(ax);
    return 1;
}

int MC07_Environment(int16_t BoardNo, int16_t CommRate, int16_t RetryCount, MC07_S_RESULT *r)
{
    int s, a;
    memset(r, 0, sizeof *r);
    if (BoardNo < 0x4000 || BoardNo > 0x4003)
        return fail(r, ERR_NO_BOARD, BoardNo);
    if (!board)
        for (s = 0; s < SLAVES; s++)
            for (a = 0; a < AXES; a++) {
                axes[s][a].machine = 20000;
                axes[s][a].offset = -20000;
                axes[s][a].reg[5] = 10000;
            }
    board = BoardNo;
    return 1;
}

int MC07_ReadSlaveInfo(int16_t BoardNo, MC07_S_SLAVE_INFO *info, MC07_S_RESULT *r)
{
    int n;
    if (!set_up(BoardNo, r))
        return 0;
    if (BoardNo != board)
        return fail(r, ERR_NO_BOARD, BoardNo);
    memset(info, 0, sizeof *info);
    for (n = 1; n <= 15; n++)
        info->SlaveType[n - 1] = slave_present(n) ? SLAVE_TYPE : 255;
    return 1;
}

int MC07_BOpen(int16_t UnitNo, int16_t Axis_, int32_t *phDev, MC07_S_RESULT *r)
{
    int slave;
    if (!(slave = slave_of(UnitNo, r)))
        return 0;
    if (Axis_ < 0 || Axis_ >= AXES)
        return fail(r, ERR_NO_AXIS, Axis_);
    if (axes[slave][Axis_].handle)
        return fail(r, ERR_ALREADY_OPEN, Axis_);
    *phDev = axes[slave][Axis_].handle = ++last_handle;
    return 1;
}

int MC07_BClose(int32_t hDev, MC07_S_RESULT *r)
{
    Axis *ax = axis_of(hDev, r);
    if (!ax)
        return 0;
    ax->handle = 0;
    return 1;
}

int MC07_ClrError(int32_t hDev, MC07_S_RESULT *r)
{
    Axis *ax = axis_of(hDev, r);
    if (!ax)
        return 0;
    ax->error = 0;
    ax->ecdr = 0;
    return 1;
}

int MC07_LWDrive(int32_t hDev, int16_t Cmd, int32_t *pData, MC07_S_RESULT *r)
{
    Axis *ax = axis_of(hDev, r);
    if (!ax)
        return 0;
    switch (Cmd) {
    case 0x14:                  /* index by Data */
        return drive(ax, ax->machine + *pData, 0, ax->reg[5], r);
    case 0x15:                  /* index to the address Data */
        return drive(ax, *pData - ax->offset, 0, ax->reg[5], r);
    case 0x80:                  /* write the address counter */
        ax->offset = *pData - where(ax);
        return 1;
    }
    if (Cmd < 0 || Cmd >= 0x10)
        return fail(r, ERR_UNKNOWN_COMMAND, Cmd);
    ax->reg[Cmd] = *pData;
    return 1;
}

int MC07_BWDriveCommand(int32_t hDev, int16_t *pCmd, MC07_S_RESULT *r)
{
    Axis *ax = axis_of(hDev, r);
    if (!ax)
        return 0;
    switch (*pCmd) {
    case 0x12:                  /* CW scan */
        return drive(ax, LIMIT + 1, 0, ax->reg[5], r);
    case 0x13:                  /* CCW scan */
        return drive(ax, -LIMIT - 1, 0, ax->reg[5], r);
    case 0xFF:                  /* FSSTOP */
    case 0xFE:                  /* SLSTOP */
        if (ax->busy)
            halt(ax, *pCmd == 0xFF ? BY_FSSTOP : BY_SLSTOP);
        return 1;
    }
    return fail(r, ERR_UNKNOWN_COMMAND, *pCmd);
}

int MC07_BRStatus1(int32_t hDev, int16_t *pStatus, MC07_S_RESULT *r)
{
    Axis *ax = axis_of(hDev, r);
    if (!ax)
        return 0;
    *pStatus = (int16_t)((ax->busy ? BUSY : 0) | (ax->error ? ERROR : 0) | ax->cause);
    return 1;
}

int MC07_LWRDrive(int32_t hDev, int16_t Cmd, int32_t *pWriteData, int32_t *pReadData, MC07_S_RESULT *r)
{
    Axis *ax = axis_of(hDev, r);
    if (!ax)
        return 0;
    if (Cmd == 0xD8)            /* the address counter */
        *pReadData = (int32_t)(where(ax) + ax->offset);
    else if (Cmd == 0xD1)       /* ECDR, the error status */
        *pReadData = ax->ecdr;
    else
        return fail(r, ERR_UNKNOWN_COMMAND, Cmd);
    return 1;
}

int MC07_BWaitDriveCommand(int32_t hDev, int16_t WaitTime, MC07_S_RESULT *r)
{
    return axis_of(hDev, r) != NULL;
}

int MC07_Org(int32_t hDev, int16_t OrgType, MC07_S_RESULT *r)
{
    Axis *ax = axis_of(hDev, r);
    if (!ax)
        return 0;
    return drive(ax, 0, 1, ax->reg[6] ? ax->reg[6] : ax->reg[5], r);
}

int MC07_ReadOrgStatus(int32_t hDev, int16_t *pStatus, MC07_S_RESULT *r)
{
    Axis *ax = axis_of(hDev, r);
    if (!ax)
        return 0;
    *pStatus = ax->org_status;
    return 1;
}

int MC07_SetOrgSpec(int32_t hDev, int16_t Spec, MC07_S_RESULT *r)
{
    Axis *ax = axis_of(hDev, r);
    if (!ax)
        return 0;
    ax->org_spec = Spec;
    return 1;
}

int MC07_SetOrgMarginPulse(int32_t hDev, int32_t MarginPulse, MC07_S_RESULT *r)
{
    Axis *ax = axis_of(hDev, r);
    if (!ax)
        return 0;
    ax->org_margin = MarginPulse;
    return 1;
}

int MC07_UOpen(int16_t UnitNo, int32_t *phUnit, MC07_S_RESULT *r)
{
    int slave;
    if (!(slave = slave_of(UnitNo, r)))
        return 0;
    if (units[slave].handle)
        return fail(r, ERR_ALREADY_OPEN, UnitNo);
    *phUnit = units[slave].handle = ++last_handle;
    return 1;
}

int MC07_UClose(int32_t hUnit, MC07_S_RESULT *r)
{
    Unit *unit = unit_of(hUnit, r);
    if (!unit)
        return 0;
    unit->handle = 0;
    return 1;
}

int MC07_UWExUnitCommMode(int32_t hUnit, int16_t CommRate, int16_t RetryCount, int16_t IoBit, MC07_S_RESULT *r)
{
    Unit *unit = unit_of(hUnit, r);
    if (!unit)
        return 0;
    unit->rate = CommRate;
    unit->retry = RetryCount;
    unit->io_bit = IoBit;
    return 1;
}

/* 0 starts the link to the extension unit: polling (&H1), and connected (&H2) when one is
   attached (AL2A_EXT_UNIT not "0" or "silent"), the disconnect latch (&H4) when none is ("0"),
   and neither when it never answers ("silent"); 1 stops it; 2 clears the latch. */
int MC07_UWExUnitCommControl(int32_t hUnit, int16_t ControlSel, MC07_S_RESULT *r)
{
    const char *attached = getenv("AL2A_EXT_UNIT");
    Unit *unit = unit_of(hUnit, r);
    if (!unit)
        return 0;
    if (ControlSel == 0)
        unit->status = !attached ? 0x3 : strcmp(attached, "0") == 0 ? 0x5 : strcmp(attached, "silent") == 0 ? 0x1 : 0x3;
    else if (ControlSel == 1)
        unit->status = 0;
    else if (ControlSel == 2)
        unit->status &= ~0x4;
    else
        return fail(r, ERR_UNKNOWN_COMMAND, ControlSel);
    return 1;
}

int MC07_URExUnitCommStatus(int32_t hUnit, int16_t *pStatus, MC07_S_RESULT *r)
{
    Unit *unit = unit_of(hUnit, r);
    if (!unit)
        return 0;
    *pStatus = unit->status;
    return 1;
}

int MC07_BPortOpen(int16_t UnitNo, int16_t IoPort, int32_t *phPort, MC07_S_RESULT *r)
{
    int slave;
    if (!(slave = slave_of(UnitNo, r)))
        return 0;
    if (IoPort < 0 || IoPort >= PORTS)
        return fail(r, ERR_NO_PORT, IoPort);
    if (ports[slave][IoPort].handle)
        return fail(r, ERR_ALREADY_OPEN, IoPort);
    ports[slave][IoPort].unit_no = UnitNo;
    *phPort = ports[slave][IoPort].handle = ++last_handle;
    return 1;
}

int MC07_BPortClose(int32_t hPort, MC07_S_RESULT *r)
{
    Port *port = port_of(hPort, r);
    if (!port)
        return 0;
    port->handle = 0;
    return 1;
}

/* An output port gives its latch; an input port the value of AL2A_IN_<unit in hex>_<port>. */
int MC07_BPortIn(int32_t hPort, int16_t *pData, MC07_S_RESULT *r)
{
    char name[32];
    const char *value;
    Port *port = port_of(hPort, r);
    if (!port)
        return 0;
    if (OUTPUT_PORTS >> number_of(port) & 1) {
        *pData = port->latch;
        return 1;
    }
    snprintf(name, sizeof name, "AL2A_IN_%X_%d", (uint16_t)port->unit_no, number_of(port));
    value = getenv(name);
    *pData = value ? (int16_t)strtol(value, NULL, 0) : 0;
    return 1;
}

static Port *output_of(int32_t h, MC07_S_RESULT *r)
{
    Port *port = port_of(h, r);
    if (port && !(OUTPUT_PORTS >> number_of(port) & 1)) {
        fail(r, ERR_NOT_OUTPUT, number_of(port));
        return NULL;
    }
    return port;
}

int MC07_BPortOrOut(int32_t hPort, int16_t *pData, MC07_S_RESULT *r)
{
    Port *port = output_of(hPort, r);
    if (!port)
        return 0;
    port->latch |= *pData;
    return 1;
}

int MC07_BPortAndOut(int32_t hPort, int16_t *pData, MC07_S_RESULT *r)
{
    Port *port = output_of(hPort, r);
    if (!port)
        return 0;
    port->latch &= *pData;
    return 1;
}
