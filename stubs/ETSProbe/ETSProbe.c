/*
 * Stand-in for ETSProbe.dll, the Windows driver of the field probe, which can't be had here.
 * A simulated probe answers on the connection "Simulated"; the functions are those Form1 calls,
 * with Module1's parameters (Integer int32, Short int16, Single float, String an ANSI buffer).
 * Built by Project1.vbproj into libETSProbe.so, which Mono loads for Lib "ETSProbe.dll".
 */
#include <math.h>
#include <stdio.h>
#include <string.h>

enum {
    OK = 0,
    NO_ANSWER = 1,
    UNKNOWN_FAMILY = 2,
    BAD_HANDLE = 3,
    BAD_UNITS = 4,
    BAD_RANGE = 5,
    TOO_MANY_PROBES = 6
};

static const char *descriptions[] = {
    "No error",
    "No probe answers on this connection",
    "Unknown probe family",
    "Invalid probe handle",
    "Invalid units",
    "Invalid range",
    "Too many probes"
};

static const char *families[] = {
    "HI-Any", "FP-Any", "HI-44xx MS", "HI-6005 MS", "HI-6005 HS", "Laser HS", "Virtual"
};

static const char *unit_names[] = { "", "V/m", "mW/cm2", "W/m2" };

/* The simulated field in V/m, steady on each axis. */
static const float field[3] = { 3.0f, 4.0f, 12.0f };

#define MAX_PROBES 16

struct probe {
    int handle; /* 0 when the slot is free */
    int units;
    int range;
    float zero[3]; /* offsets in V/m */
    char model[32];
};

static struct probe probes[MAX_PROBES];
static int last_handle;

static struct probe *find(int handle)
{
    for (int i = 0; handle != 0 && i < MAX_PROBES; i++)
        if (probes[i].handle == handle)
            return &probes[i];
    return NULL;
}

static void put(char *str, short cnt, const char *text)
{
    if (cnt > 0)
        snprintf(str, cnt, "%s", text);
}

short ETS_CreateProbe(const char *probeName, int *handle, const char *CommSetting, const char *pFamily)
{
    int known = 0;
    (void)probeName;
    for (size_t i = 0; i < sizeof families / sizeof *families; i++)
        known |= strcmp(pFamily, families[i]) == 0;
    if (!known)
        return UNKNOWN_FAMILY;
    if (strcmp(CommSetting, "Simulated") != 0)
        return NO_ANSWER;
    struct probe *p = NULL;
    for (int i = 0; i < MAX_PROBES && !p; i++)
        if (probes[i].handle == 0)
            p = &probes[i];
    if (!p)
        return TOO_MANY_PROBES;
    memset(p, 0, sizeof *p);
    p->handle = ++last_handle;
    p->units = 1;
    snprintf(p->model, sizeof p->model, "%s", pFamily);
    *handle = p->handle;
    return OK;
}

short ETS_RemoveProbe(int handle)
{
    struct probe *p = find(handle);
    if (!p)
        return BAD_HANDLE;
    p->handle = 0;
    return OK;
}

/* One axis in the probe's units: V/m, or the power density E^2/377 ohm in W/m2 or mW/cm2. */
static float in_units(const struct probe *p, float volts)
{
    if (p->units == 1)
        return volts;
    float watts = volts * volts / 377.0f;
    return p->units == 3 ? watts : watts / 10.0f;
}

short ETS_ReadFieldSynchronous(int handle, float *xfld, float *yfld, float *zfld, float *XYZfld)
{
    struct probe *p = find(handle);
    if (!p)
        return BAD_HANDLE;
    float axis[3];
    for (int i = 0; i < 3; i++)
        axis[i] = field[i] - p->zero[i];
    *xfld = in_units(p, axis[0]);
    *yfld = in_units(p, axis[1]);
    *zfld = in_units(p, axis[2]);
    if (p->units == 1)
        *XYZfld = sqrtf(axis[0] * axis[0] + axis[1] * axis[1] + axis[2] * axis[2]);
    else
        *XYZfld = *xfld + *yfld + *zfld;
    return OK;
}

short ETS_ReadBatterySynchronous(int handle, short *battery)
{
    if (!find(handle))
        return BAD_HANDLE;
    *battery = 87;
    return OK;
}

short ETS_ReadTemperatureSynchronous(int handle, short *temp)
{
    if (!find(handle))
        return BAD_HANDLE;
    *temp = 23;
    return OK;
}

void ETS_Model(int handle, char *str, short cnt)
{
    struct probe *p = find(handle);
    put(str, cnt, p ? p->model : "");
}

void ETS_SerialNumber(int handle, char *str, short cnt)
{
    char serial[16];
    snprintf(serial, sizeof serial, "SIM-%04d", handle);
    put(str, cnt, find(handle) ? serial : "");
}

void ETS_CalibrationDate(int handle, char *str, short cnt)
{
    put(str, cnt, find(handle) ? "2007-01-15" : "");
}

void ETS_Firmware(int handle, char *str, short cnt)
{
    put(str, cnt, find(handle) ? "1.00" : "");
}

short ETS_SetRange(int handle, int range)
{
    struct probe *p = find(handle);
    if (!p)
        return BAD_HANDLE;
    if (range < 0 || range > 5)
        return BAD_RANGE;
    p->range = range;
    return OK;
}

short ETS_SetUnits(int handle, int unit)
{
    struct probe *p = find(handle);
    if (!p)
        return BAD_HANDLE;
    if (unit < 1 || unit > 3)
        return BAD_UNITS;
    p->units = unit;
    return OK;
}

short ETS_GetUnitsString(int handle, char *str, short cnt)
{
    struct probe *p = find(handle);
    if (!p)
        return BAD_HANDLE;
    put(str, cnt, unit_names[p->units]);
    return OK;
}

/* Form1 passes the status code here, so the first parameter is taken as the code. */
void ETS_GetErrorDescription(int code, char *str, short cnt)
{
    char unknown[48];
    snprintf(unknown, sizeof unknown, "Unknown error code %d", code);
    put(str, cnt, code >= 0 && code <= TOO_MANY_PROBES ? descriptions[code] : unknown);
}

short ETS_ZeroProbe(int handle)
{
    struct probe *p = find(handle);
    if (!p)
        return BAD_HANDLE;
    memcpy(p->zero, field, sizeof p->zero);
    return OK;
}
