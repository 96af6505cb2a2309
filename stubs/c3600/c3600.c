/*
 * Stand-in for the supply's native driver library c3600.dll and for the power-supply system
 * behind it: neither can be had here. It simulates one system, read from the text file named by
 * the environment variable C3600_SYSTEM at each C3600_OpenSystem (see system.txt for the format),
 * and serves only the calls the program makes, with the signatures and layouts of src/c3600.vb.
 * Build: gcc -shared -fPIC -o stubs/c3600/libc3600.so stubs/c3600/c3600.c
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define VERSION_MAJOR 1
#define VERSION_MINOR 2
#define VERSION_REVISION 3

enum {
    ERR_OK = 0, ERR_INVALID_PORT = -1, ERR_INVALID_SYSID = -2, ERR_INVALID_DEVID = -3,
    ERR_INVALID_VALUE = -4, ERR_WRITE_FAIL = -5, ERR_READ_FAIL = -6, ERR_READ_SUM = -7,
    ERR_READ_LEN = -8, ERR_READ_TIMEOUT = -9, ERR_ALREADY_OPEN = -10, ERR_CLOSED = -11,
    ERR_CREATE_LOCK = -12, ERR_LOCK_TIMEOUT = -13, ERR_DEV_UNAVAILABLE = -14,
    ERR_FUNC_UNSUPPORTED = -15, ERR_METER_OVERRANGE = -16, ERR_LOCK_ABANDONED = -17,
    ERR_INVALID_HANDLE = -19, ERR_GETCOMMMODEMSTATUS = -20, ERR_SETCOMMSTATE = -21,
    ERR_INTERNAL = -99
};

#define MAX_DEVICES 16
#define DEVTYPE_NONE 0
#define SIGTYPE_VOLTS 0
#define SIGTYPE_AMPS 1

#pragma pack(push, 1)
typedef struct { double max, min; } OUT_RANGE;
typedef struct { int32_t baseval, toffset; float tslope; } CAL_CONST;
typedef struct { CAL_CONST max, min; } CAL_PAIR;
typedef struct {
    CAL_PAIR setpoint;
    CAL_PAIR meter[2];
    OUT_RANGE range[2];
    uint32_t setpoint_type;
    int32_t devtype, devclass, devaddr, type_index;
    uint16_t fwversion;
} DEV_CONFIG;
typedef struct {
    int32_t num_clusters;
    char model[8];
    char serial_num[13];
} SYS_CONFIG;
#pragma pack(pop)

typedef struct {
    DEV_CONFIG cfg;
    double load_ohms, ripple, setpoint;
    int enable, ripple_high;
} DEVICE;

static int is_open;
static SYS_CONFIG sys;
static DEVICE devs[MAX_DEVICES];
static int num_devs;

/* Reads the system file; returns 0 when it names a system. */
static int load_system(void)
{
    const char *path = getenv("C3600_SYSTEM");
    FILE *f = path ? fopen(path, "r") : NULL;
    char line[256];
    int have_sys = 0;

    if (!f) return -1;
    memset(&sys, 0, sizeof sys);
    memset(devs, 0, sizeof devs);
    num_devs = 0;
    while (fgets(line, sizeof line, f)) {
        char model[64], serial[64];
        int devtype, type_index, setpoint_type, devaddr, fwversion, enable;
        double max_volts, max_amps, load_ohms, ripple, setpoint;
        DEVICE *d = &devs[num_devs];

        if (line[0] == '#') continue;
        if (!have_sys) {
            if (sscanf(line, "%d %63s %63s", &sys.num_clusters, model, serial) == 3) {
                strncpy(sys.model, model, sizeof sys.model - 1);
                strncpy(sys.serial_num, serial, sizeof sys.serial_num - 1);
                have_sys = 1;
            }
        } else if (num_devs < MAX_DEVICES &&
                   sscanf(line, "%d %d %d %lf %lf %i %i %lf %lf %lf %d", &devtype, &type_index,
                          &setpoint_type, &max_volts, &max_amps, &devaddr, &fwversion,
                          &load_ohms, &ripple, &setpoint, &enable) == 11) {
            d->cfg.devtype = devtype;
            d->cfg.type_index = type_index;
            d->cfg.setpoint_type = setpoint_type;
            d->cfg.range[SIGTYPE_VOLTS].max = max_volts;
            d->cfg.range[SIGTYPE_AMPS].max = max_amps;
            d->cfg.devaddr = devaddr;
            d->cfg.fwversion = (uint16_t)fwversion;
            d->load_ohms = load_ohms;
            d->ripple = ripple;
            d->setpoint = setpoint;
            d->enable = enable != 0;
            num_devs++;
        }
    }
    fclose(f);
    return have_sys ? 0 : -1;
}

static DEVICE *find_device(int devtype, int type_index)
{
    if (devtype == DEVTYPE_NONE) return NULL;
    for (int i = 0; i < num_devs; i++)
        if (devs[i].cfg.devtype == devtype && devs[i].cfg.type_index == type_index)
            return &devs[i];
    return NULL;
}

int C3600_ApiOpen(int32_t *version)
{
    *version = (VERSION_MAJOR << 24) | (VERSION_MINOR << 16) | VERSION_REVISION;
    return ERR_OK;
}

int C3600_ApiClose(void)
{
    is_open = 0;
    return ERR_OK;
}

/* The simulated system answers on any port. */
int C3600_OpenSystem(int32_t sysid, int32_t port, int32_t maxtime)
{
    if (is_open) return ERR_ALREADY_OPEN;
    if (load_system() != 0) return ERR_READ_TIMEOUT;
    is_open = 1;
    return ERR_OK;
}

int C3600_CloseSystem(int32_t sysid)
{
    if (!is_open) return ERR_CLOSED;
    is_open = 0;
    return ERR_OK;
}

int C3600_GetSysConfig(int32_t sysid, SYS_CONFIG *cfg, int32_t *is_valid, int32_t maxtime)
{
    if (!is_open) return ERR_CLOSED;
    *cfg = sys;
    *is_valid = 1;
    return ERR_OK;
}

int C3600_GetDevConfig(int32_t sysid, int32_t devnum, DEV_CONFIG *cfg, int32_t *is_valid,
                       int32_t maxtime)
{
    if (!is_open) return ERR_CLOSED;
    if (devnum < 0 || devnum >= num_devs) return ERR_INVALID_DEVID;
    *cfg = devs[devnum].cfg;
    *is_valid = 1;
    return ERR_OK;
}

int C3600_GetOutput(int32_t sysid, int32_t devtyp, int32_t devindex, double *data,
                    int32_t *rawdata, int32_t *enable, int32_t maxtime)
{
    DEVICE *d;

    if (!is_open) return ERR_CLOSED;
    if (!(d = find_device(devtyp, devindex))) return ERR_INVALID_DEVID;
    *data = d->setpoint;
    *rawdata = 0;
    *enable = d->enable;
    return ERR_OK;
}

int C3600_SetOutput(int32_t sysid, int32_t devtyp, int32_t devindex, double data, int32_t enable,
                    int32_t maxtime)
{
    DEVICE *d;

    if (!is_open) return ERR_CLOSED;
    if (!(d = find_device(devtyp, devindex))) return ERR_INVALID_DEVID;
    if (data < 0 || data > d->cfg.range[d->cfg.setpoint_type].max) return ERR_INVALID_VALUE;
    d->setpoint = data;
    d->enable = enable != 0;
    return ERR_OK;
}

int C3600_GetMeter(int32_t sysid, int32_t devtyp, int32_t devindex, int32_t meterid, double *data,
                   int32_t *rawdata, int32_t maxtime)
{
    DEVICE *d;
    double volts = 0, amps = 0;

    if (!is_open) return ERR_CLOSED;
    if (!(d = find_device(devtyp, devindex))) return ERR_INVALID_DEVID;
    if (d->enable) {
        if (d->cfg.setpoint_type == SIGTYPE_AMPS) {
            amps = d->setpoint;
            volts = amps * d->load_ohms;
        } else {
            volts = d->setpoint;
            amps = volts / d->load_ohms;
        }
    }
    switch (meterid) {
    case 0:
        *data = volts;
        break;
    case 1:
        /* Successive readings alternate above and below the value by the ripple fraction. */
        d->ripple_high = !d->ripple_high;
        *data = amps * (d->ripple_high ? 1 + d->ripple : 1 - d->ripple);
        break;
    case 2:
        *data = 25 + volts * amps;
        break;
    default:
        return ERR_INVALID_VALUE;
    }
    if (rawdata) *rawdata = 0;
    return ERR_OK;
}

int C3600_SysReset(int32_t sysid, int32_t hard, int32_t maxtime)
{
    if (!is_open) return ERR_CLOSED;
    for (int i = 0; i < num_devs; i++) {
        devs[i].enable = 0;
        devs[i].setpoint = 0;
    }
    return ERR_OK;
}

/* The message is a fixed string that the caller must not free. */
const char *C3600_GetErrorString(int32_t errcode)
{
    const char *text;

    switch (errcode) {
    case ERR_OK: text = "No error"; break;
    case ERR_INVALID_PORT: text = "Invalid port"; break;
    case ERR_INVALID_SYSID: text = "Invalid system id"; break;
    case ERR_INVALID_DEVID: text = "Invalid device id"; break;
    case ERR_INVALID_VALUE: text = "Invalid value"; break;
    case ERR_WRITE_FAIL: text = "Write failed"; break;
    case ERR_READ_FAIL: text = "Read failed"; break;
    case ERR_READ_SUM: text = "Read checksum error"; break;
    case ERR_READ_LEN: text = "Read length error"; break;
    case ERR_READ_TIMEOUT: text = "Read timeout"; break;
    case ERR_ALREADY_OPEN: text = "System already open"; break;
    case ERR_CLOSED: text = "System closed"; break;
    case ERR_CREATE_LOCK: text = "Cannot create lock"; break;
    case ERR_LOCK_TIMEOUT: text = "Lock timeout"; break;
    case ERR_DEV_UNAVAILABLE: text = "Device unavailable"; break;
    case ERR_FUNC_UNSUPPORTED: text = "Function unsupported"; break;
    case ERR_METER_OVERRANGE: text = "Meter overrange"; break;
    case ERR_LOCK_ABANDONED: text = "Lock abandoned"; break;
    case ERR_INVALID_HANDLE: text = "Invalid handle"; break;
    case ERR_GETCOMMMODEMSTATUS: text = "GetCommModemStatus failed"; break;
    case ERR_SETCOMMSTATE: text = "SetCommState failed"; break;
    case ERR_INTERNAL: text = "Internal error"; break;
    default: text = "Unknown error"; break;
    }
    return text;
}
