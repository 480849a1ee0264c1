/*
 * Stand-in for the TUSB-K01DA unit and its driver, TUSBKDA.DLL. It is not the real driver: it keeps
 * each unit's state in memory so that the program can run without the device.
 *   TUSBKDA_UNITS  the attached Ids, comma-separated, read again at each call (Id 0 when unset)
 *   TUSBKDA_LOG    file that gets one line for each call that tells a unit something, and for
 *                  Load and Unload (standard error when unset)
 * Return codes are those that TUSBK01DA_ErrorDisp names: 2 not loaded, 6 no unit, 8 bad value.
 */
#include <stdarg.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define UNIT_COUNT 16
#define TICK_NS (1000.0 / 12.0)

typedef struct {
    uint8_t output[2], level[2], clock;
    int16_t dac, samples[4096], length;
    int running;
    int32_t period;
} Unit;

static Unit units[UNIT_COUNT];
static int loaded;

static void log_line(const char *format, ...)
{
    const char *path = getenv("TUSBKDA_LOG");
    FILE *out = path ? fopen(path, "a") : stderr;
    va_list args;
    if (!out) return;
    va_start(args, format);
    vfprintf(out, format, args);
    va_end(args);
    fputc('\n', out);
    if (out != stderr) fclose(out);
}

static int attached(int16_t id)
{
    const char *list = getenv("TUSBKDA_UNITS");
    char copy[256], *item;
    if (!list) return id == 0;
    snprintf(copy, sizeof copy, "%s", list);
    for (item = strtok(copy, ", "); item; item = strtok(NULL, ", "))
        if (atoi(item) == id) return 1;
    return 0;
}

/* 0 when the call may reach unit id, else the error code. */
static int16_t reach(int16_t id)
{
    if (!loaded) return 2;
    if (id < 0 || id >= UNIT_COUNT || !attached(id)) return 6;
    return 0;
}

static double ticks(int32_t clk)
{
    double n = (double)(int64_t)(clk / TICK_NS + 0.5);
    return (n < 1 ? 1 : n) * TICK_NS;
}

void TUSBK01DA_Load(void)
{
    memset(units, 0, sizeof units);
    loaded = 1;
    log_line("Load");
}

void TUSBK01DA_Unload(void)
{
    loaded = 0;
    log_line("Unload");
}

int16_t TUSBK01DA_Chk(int16_t id) { return reach(id); }

double TUSBK01DA_IntClk(int32_t clk) { return ticks(clk); }

double TUSBK01DA_ExtTimer(int32_t clk) { return ticks(clk); }

int16_t TUSBK01DA_DacOut(int16_t id, int16_t data)
{
    int16_t err = reach(id);
    if (err) return err;
    log_line("DacOut %d %d", id, data);
    if (data < -8192 || data > 8191) return 8;
    units[id].dac = data;
    units[id].running = 0;
    return 0;
}

int16_t TUSBK01DA_Data_Set(int16_t id, int16_t *data, int16_t length)
{
    static char values[4096 * 7 + 1];
    int16_t err = reach(id), i;
    int used = 0;
    if (err) return err;
    values[0] = 0;
    for (i = 0; i < length && i < 4096; i++) used += sprintf(values + used, " %d", data[i]);
    log_line("Data_Set %d %d%s", id, length, values);
    if (length < 1 || length > 4096) return 8;
    memcpy(units[id].samples, data, length * sizeof *data);
    units[id].length = length;
    return 0;
}

int16_t TUSBK01DA_Da_Start(int16_t id, int32_t clk, int16_t length)
{
    int16_t err = reach(id);
    if (err) return err;
    log_line("Da_Start %d %d %d", id, clk, length);
    if (length < 1 || length != units[id].length) return 8;
    units[id].period = clk ? (int32_t)ticks(clk) : 0; /* 0: external clock */
    units[id].running = 1;
    return 0;
}

int16_t TUSBK01DA_Da_Stop(int16_t id)
{
    int16_t err = reach(id);
    if (err) return err;
    log_line("Da_Stop %d", id);
    units[id].running = 0;
    return 0;
}

int16_t TUSBK01DA_ExtTimer_Set(int16_t id, int32_t clk)
{
    int16_t err = reach(id);
    if (err) return err;
    log_line("ExtTimer_Set %d %d", id, clk);
    if (clk < 1000 || clk > 500000000) return 8;
    units[id].clock = 1;
    return 0;
}

int16_t TUSBK01DA_DIO_Dir(int16_t id, uint8_t b, uint8_t direction)
{
    int16_t err = reach(id);
    if (err) return err;
    log_line("DIO_Dir %d %d %d", id, b, direction);
    if (b > 1) return 8;
    units[id].output[b] = direction != 0;
    if (b == 1) units[id].clock = 0;
    return 0;
}

int16_t TUSBK01DA_DIO_Out(int16_t id, uint8_t b, uint8_t data)
{
    int16_t err = reach(id);
    if (err) return err;
    log_line("DIO_Out %d %d %d", id, b, data);
    if (b > 1) return 8;
    units[id].level[b] = data != 0;
    if (b == 1) units[id].clock = 0;
    return 0;
}

int16_t TUSBK01DA_DIO_In(int16_t id, uint8_t *data)
{
    int16_t err = reach(id);
    if (err) return err;
    *data = (units[id].output[0] && units[id].level[0]) | (units[id].output[1] && units[id].level[1]) << 1;
    return 0;
}

int16_t TUSBK01DA_DIO_Status(int16_t id, uint8_t *data)
{
    int16_t err = reach(id), b;
    if (err) return err;
    for (b = 0; b < 2; b++)
        data[b] = b == 1 && units[id].clock ? 3 : units[id].output[b] ? 1 + units[id].level[b] : 0;
    return 0;
}
