/*
 * de_la1.c - a plain stand-in for the analyser driver DLL "de_la1.dll": a simulated
 * 36-channel logic analyser, so the program's own VB code runs without the device.
 * Written from the program's callers (specs/device.md, src/clsUSB.vb class LAdll and its
 * callers), not from the maker's driver. Also exports a no-op OutputDebugString for the
 * program's kernel32.dll dllmap.
 *
 * Build: gcc -shared -fPIC -O2 -o libde_la1.so de_la1.c
 *
 * Capture buffer: SAMPLES samples of 8 bytes, little-endian, bit k = channel k
 * (CH0..CH31 = 0..31, X0..X3 = 32..35). Simulated signals, a function of the sample index t
 * counted from the start of sampling:
 *   CH0..CH7  8-bit counter, one step every 16 samples
 *   CH8       strobe, toggles once per counter step, in the middle of it (data stable)
 *   CH9       UART line at 9600 baud, idle high, 8N1 LSB first: "Hello" after 20 idle bits,
 *             repeated; bit timing from the internal sample clock (1 MHz if external/unset)
 *   CH10..31  square waves, half periods 1, 2, 3, 5, 8, ... samples (Fibonacci numbers)
 *   X0..X3    4-bit counter, one step every 4096 samples
 */
#define _POSIX_C_SOURCE 200809L
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define SAMPLES     65536u          /* samples_max, a multiple of 8 */
#define BPS         8u              /* bytes_per_sample */
#define CHANNELS    36u             /* channel_max */
#define SCREEN_MAX  216000u         /* the caller reads at most this many bytes */
#define SEARCH_MAX  (1u << 22)      /* samples searched for a trigger before giving up */
#define UART_BAUD   9600u
#define UART_GAP    20u             /* idle bit times before each message */
#define DEFAULT_CLK 1000000u        /* clock assumed for the UART when not internal */
#define ERR_NO_DEVICE_OPEN (-2)

#pragma pack(push, 1)
typedef struct {
    uint32_t version, trigger_ignore, sample_clock, pretrigger;
    uint32_t triggArr[32];
    uint32_t trigger_Helper0, trigger_Helper1, trigger_Selection0, trigger_Selection1;
    uint32_t trigger_Counter0, sample_intern_extern;
} LA_Configuration;
typedef struct {
    uint32_t version, channel_max, samples_max, bytes_per_sample, adress_mask;
} LA_HWInfo;
#pragma pack(pop)
_Static_assert(sizeof(LA_Configuration) == 168, "LA_Configuration must be 168 bytes");
_Static_assert(sizeof(LA_HWInfo) == 20, "LA_HWInfo must be 20 bytes");

typedef struct { const char *label; int32_t code; } Clock;
static const Clock int_clocks[] = {
    {"100 MHz", 100000000}, {"50 MHz", 50000000}, {"10 MHz", 10000000}, {"1 MHz", 1000000},
    {"500 kHz", 500000}, {"100 kHz", 100000}, {"50 kHz", 50000}, {"10 kHz", 10000}};
static const Clock ext_clocks[] = {
    {"External clock, rising edge", 1}, {"External clock, falling edge", 2}};

static const uint32_t half_period[22] = {1, 2, 3, 5, 8, 13, 21, 34, 55, 89, 144, 233, 377,
    610, 987, 1597, 2584, 4181, 6765, 10946, 17711, 28657};
static const char uart_text[] = "Hello";

static uint64_t buffer[SAMPLES];        /* LA_GetBufferAddress: never moves */
static uint64_t staging[SAMPLES];       /* capture being made; copied out by LA_ReadData */
static unsigned char screen[SCREEN_MAX + 16];
static LA_Configuration conf;
static int is_open, running, triggered;
static uint32_t pre_samples, trig_count, uart_clk = DEFAULT_CLK;
static double t_start;

/* ---- simulated signals ---- */

static int uart_level(uint32_t t)
{
    uint32_t frame = (sizeof uart_text - 1) * 10;
    uint32_t pos = (uint32_t)((uint64_t)t * UART_BAUD / uart_clk % (UART_GAP + frame));
    if (pos < UART_GAP) return 1;
    pos -= UART_GAP;
    uint32_t bit = pos % 10, ch = (unsigned char)uart_text[pos / 10];
    return bit == 0 ? 0 : bit == 9 ? 1 : (int)((ch >> (bit - 1)) & 1);
}

static uint64_t sample_at(uint32_t t)
{
    uint64_t v = (t >> 4) & 0xFF;
    v |= (uint64_t)(((t + 8) >> 4) & 1) << 8;
    v |= (uint64_t)uart_level(t) << 9;
    for (int k = 0; k < 22; k++) v |= (uint64_t)((t / half_period[k]) & 1) << (10 + k);
    v |= (uint64_t)((t >> 12) & 0xF) << 32;
    return v;
}

/* ---- trigger ----
 * Group g (0..7) of triggArr: TR0 c1, TR0 c2, TR1 c1, TR1 c2, TRSF c1, TRSF c2, TRFF c1, TRFF c2;
 * word 0 = CH0..31, word 1 bits 0..3 = X0..X3. A channel matches a condition when
 * (TR0 and low) or (TR1 and high) or (TRSF and rising) or (TRFF and falling). A channel with
 * no bit in any of the four words ("K") does not constrain the condition, so an all-zero
 * condition always holds. */

static uint64_t group(int g)
{
    return conf.triggArr[4 * g] | (uint64_t)(conf.triggArr[4 * g + 1] & 0xF) << 32;
}

static int cond_holds(int c, uint64_t v, uint64_t p)
{
    uint64_t lo = group(0 + c), hi = group(2 + c), rs = group(4 + c), fa = group(6 + c);
    uint64_t mask = lo | hi | rs | fa;
    uint64_t m = (lo & ~v) | (hi & v) | (rs & v & ~p) | (fa & ~v & p);
    return (m & mask) == mask;
}

static int helper(uint32_t h, int t1, int t2)
{
    switch (h) {
    case 1: return !t1;
    case 2: return t2;
    case 3: return !t2;
    case 4: return t1 && t2;
    case 5: return t1 || t2;
    default: return t1;
    }
}

static int trigger_holds(uint64_t v, uint64_t p)
{
    int t1 = cond_holds(0, v, p), t2 = cond_holds(1, v, p);
    int h0 = helper(conf.trigger_Helper0, t1, t2), h1 = helper(conf.trigger_Helper1, t1, t2);
    switch (conf.trigger_Selection0) {
    case 1: return h1;
    case 2: return h0 && h1;
    case 3: return h0 || h1;
    default: return h0;
    }
}

/* First t >= pre_samples where the trigger holds ("valid for": held for trigger_Counter0
 * consecutive samples, counted from pre_samples). Returns 0 if none within SEARCH_MAX: the
 * status then stays 2 "waiting for trigger" until the user aborts (frmProgress reads data on
 * 4, or on 0 after 2, so neither may stand for "no trigger"). */
static int find_trigger(uint32_t *t_trig)
{
    uint32_t need = (conf.trigger_Selection1 == 1 && conf.trigger_Counter0 > 1)
                    ? conf.trigger_Counter0 : 1;
    uint32_t run = 0;
    uint64_t prev = sample_at(pre_samples ? pre_samples - 1 : 0);
    for (uint32_t t = pre_samples; t < pre_samples + SEARCH_MAX; t++) {
        uint64_t v = sample_at(t);
        run = trigger_holds(v, prev) ? run + 1 : 0;
        if (run >= need) { *t_trig = t; trig_count = run; return 1; }
        prev = v;
    }
    return 0;
}

/* ---- status timing: 1 filling pretrigger, 2 waiting for trigger, 3 sampling, 4 ready ---- */

static double now(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return ts.tv_sec + ts.tv_nsec * 1e-9;
}

#define T_PRE  0.15     /* seconds after start: end of phase 1 */
#define T_WAIT 0.30     /* end of phase 2 (never ends if no trigger was found) */
#define T_DONE 0.50     /* end of phase 3 */

static int phase(double *frac)
{
    double e = now() - t_start;
    *frac = 1.0;
    if (!running) return 0;
    if (e < T_PRE) { *frac = e / T_PRE; return 1; }
    if (!triggered || e < T_WAIT) return 2;
    if (e < T_DONE) { *frac = (e - T_WAIT) / (T_DONE - T_WAIT); return 3; }
    return 4;
}

/* Text outputs fill the whole buffer: text, NUL, zeros (Mono decodes all len bytes). */
static void put_text(char *buf, int64_t len, const char *s)
{
    if (!buf || len <= 0) return;
    memset(buf, 0, (size_t)len);
    size_t n = strlen(s);
    memcpy(buf, s, n < (size_t)len - 1 ? n : (size_t)len - 1);
}

/* ---- exported functions ---- */

void OutputDebugString(const char *s) { (void)s; }
void OutputDebugStringA(const char *s) { (void)s; }

uint32_t LA_GetDLLVersion(void) { return 101; }
int32_t LA_Open(uint32_t dev) { (void)dev; is_open = 1; return 0; }
int32_t LA_Close(void) { is_open = 0; return 0; }
void *LA_GetBufferAddress(void) { return buffer; }
int32_t LA_Init(void) { running = 0; triggered = 0; return 0; }

int32_t LA_Configure(const LA_Configuration *c)
{
    if (c) conf = *c;
    return 0;
}

int32_t LA_GetHWInfo(LA_HWInfo *hw)
{
    if (!hw) return -1;
    hw->version = 1;
    hw->channel_max = CHANNELS;
    hw->samples_max = SAMPLES;
    hw->bytes_per_sample = BPS;
    hw->adress_mask = SAMPLES - 1;
    return 0;
}

/* Accepts what fits this buffer (restored from a saved file's .xml before a load). */
uint32_t LA_SetHWInfo(const LA_HWInfo *hw)
{
    if (!hw || hw->samples_max > SAMPLES || (hw->bytes_per_sample && hw->bytes_per_sample != BPS))
        return 1;
    return 0;
}

/* Makes the whole capture now (into staging): the trigger sample lands at index
 * samples_max * pretrigger / 8; trigger_ignore captures from t = 0. */
int32_t LA_StartSampling(void)
{
    uint32_t t0 = 0, t_trig;
    if (!is_open) return ERR_NO_DEVICE_OPEN;
    pre_samples = SAMPLES / 8 * (conf.pretrigger > 7 ? 7 : conf.pretrigger);
    uart_clk = (conf.sample_intern_extern == 0 && conf.sample_clock >= UART_BAUD)
               ? conf.sample_clock : DEFAULT_CLK;
    trig_count = 0;
    if (conf.trigger_ignore) triggered = 1;
    else if ((triggered = find_trigger(&t_trig))) t0 = t_trig - pre_samples;
    if (triggered)
        for (uint32_t i = 0; i < SAMPLES; i++) staging[i] = sample_at(t0 + i);
    running = 1;
    t_start = now();
    return 0;
}

/* Each status query takes a device's round trip over USB, about 2 ms, as the real analyser's. */
int32_t LA_GetStatus(uint32_t mode)
{
    double f;
    int ph;
    struct timespec rtt = { 0, 2000000L };
    nanosleep(&rtt, NULL);
    ph = phase(&f);
    if (mode == 0) return ph;
    if (mode == 1) {
        if (ph == 1) return (int32_t)(pre_samples * f);
        if (ph == 2) return (int32_t)pre_samples;
        if (ph == 3) return (int32_t)(pre_samples + (SAMPLES - pre_samples) * f);
        return ph == 4 ? (int32_t)SAMPLES : 0;
    }
    if (mode == 2) return ph >= 3 ? (int32_t)trig_count : 0;
    return 0;
}

/* Copies the finished capture into the buffer (dst is normally the buffer itself). Until a
 * capture is finished the buffer keeps what it had. */
int32_t LA_ReadData(void *dst, int32_t len, uint32_t tm)
{
    double f;
    (void)tm;
    if (phase(&f) == 4) memcpy(buffer, staging, sizeof buffer);
    if (dst && dst != (void *)buffer && len > 0)
        memcpy(dst, buffer, (size_t)len < sizeof buffer ? (size_t)len : sizeof buffer);
    return 0;
}

/* list 0 internal clocks (code = rate in Hz), 1 external; mode 0 count, 1 label + code. */
int32_t LA_GetParams(uint32_t list, uint32_t mode, uint32_t idx, char *buf, uint32_t len)
{
    const Clock *tab = list == 0 ? int_clocks : list == 1 ? ext_clocks : NULL;
    uint32_t n = list == 0 ? sizeof int_clocks / sizeof *tab : sizeof ext_clocks / sizeof *tab;
    put_text(buf, len, "");
    if (!tab) return -1;
    if (mode == 0) return (int32_t)n;
    if (mode != 1 || idx >= n) return -1;
    put_text(buf, len, tab[idx].label);
    return tab[idx].code;
}

uint32_t LA_GetHWList(uint32_t todo, char *buf, int32_t len)
{
    put_text(buf, len, todo == 1 ? "Simulated analyser" : "");
    return todo <= 1 ? 1 : 0;       /* count 1; device 1 has value 1 */
}

/* ---- screen stream ----
 * Per channel 0..35: [254, ch] then (value, len) records, value 1 low, 2 high, 3 both
 * within a pixel, len 1..127 pixels; [255, 0] ends it; zeros after. 254/255 are written
 * as UTF-8 (C3 BE / C3 BF), everything else is ASCII. The caller decodes N = min(36 w,
 * 216000) bytes, so the stream must fit in N bytes. If it would not, the channel with the
 * longest encoding is coarsened (blocks of 2, 4, ... pixels, a block with both levels drawn
 * as 3) until it fits; only for tiny w are trailing channels left out. */

static uint64_t *px_lo, *px_hi;         /* per pixel: channels seen low / high */
static uint32_t px_n;

static int px_val(uint32_t c, uint32_t p)
{
    return (int)((px_lo[p] >> c) & 1) | (int)((px_hi[p] >> c) & 1) << 1;
}

static size_t put_run(unsigned char *o, size_t n, int v, uint32_t len)
{
    for (; len > 0; len -= len > 127 ? 127 : len, n += 2)
        if (o) { o[n] = (unsigned char)v; o[n + 1] = (unsigned char)(len > 127 ? 127 : len); }
    return n;
}

/* Encodes channel c with blocks of k pixels into o (NULL: only count); returns bytes. */
static size_t encode(uint32_t c, uint32_t k, unsigned char *o)
{
    size_t n = 3;
    int cur = 0;
    uint32_t len = 0;
    if (o) { o[0] = 0xC3; o[1] = 0xBE; o[2] = (unsigned char)c; }
    for (uint32_t p = 0; p < px_n; p += k) {
        uint32_t e = px_n - p < k ? px_n : p + k;
        int v = 0;
        for (uint32_t q = p; q < e; q++) v |= px_val(c, q);
        if (v != cur) { n = put_run(o, n, cur, len); cur = v; len = 0; }
        len += e - p;
    }
    return put_run(o, n, cur, len);
}

void *LA_GetScreenData(uint32_t pos, uint32_t w, float zoom)
{
    size_t limit = (uint64_t)w * CHANNELS < SCREEN_MAX ? (size_t)w * CHANNELS : SCREEN_MAX;
    double z = (zoom > 0 && zoom < 1e9f) ? zoom : 1.0, inv;    /* NaN, <= 0: 1 */
    size_t cost[CHANNELS], total = 3, n = 0;
    uint32_t k[CHANNELS], c;

    if (z < 1.0 / SAMPLES) z = 1.0 / SAMPLES;     /* one pixel holds everything anyway */
    inv = 1.0 / z;
    /* pixels = min(w, (samples_max - pos) * zoom), a partly covered last pixel counted */
    px_n = 0;
    if (pos < SAMPLES) {
        double np = (SAMPLES - pos) * z;
        uint64_t up = (uint64_t)np + ((double)(uint64_t)np < np);   /* ceil, no libm */
        px_n = up < w ? (uint32_t)up : w;
    }
    px_lo = malloc((px_n + 1) * sizeof *px_lo);
    px_hi = malloc((px_n + 1) * sizeof *px_hi);
    if (!px_lo || !px_hi) px_n = 0;
    for (uint32_t p = 0; p < px_n; p++) {   /* pixel p: samples [p/zoom, (p+1)/zoom) */
        uint32_t a = pos + (uint32_t)(p * inv), b = pos + (uint32_t)((p + 1) * inv);
        if (a >= SAMPLES) a = SAMPLES - 1;
        if (b <= a) b = a + 1;
        if (b > SAMPLES) b = SAMPLES;
        px_lo[p] = px_hi[p] = 0;
        for (uint32_t s = a; s < b; s++) { px_hi[p] |= buffer[s]; px_lo[p] |= ~buffer[s]; }
    }
    for (c = 0; c < CHANNELS; c++) { k[c] = 1; cost[c] = encode(c, 1, NULL); total += cost[c]; }
    while (total > limit) {
        int best = -1;
        for (c = 0; c < CHANNELS; c++)
            if (k[c] < px_n && (best < 0 || cost[c] > cost[best])) best = (int)c;
        if (best < 0) break;
        k[best] *= 2;
        total -= cost[best];
        cost[best] = encode((uint32_t)best, k[best], NULL);
        total += cost[best];
    }
    for (c = 0; c < CHANNELS && n + cost[c] + 3 <= limit; c++) n += encode(c, k[c], screen + n);
    screen[n] = 0xC3; screen[n + 1] = 0xBF;
    memset(screen + n + 2, 0, sizeof screen - n - 2);
    free(px_lo);
    free(px_hi);
    return screen;
}

/* ---- files: header "DELA1SIM", uint32 samples, uint32 bytes per sample, then the buffer ----
 * The path is taken up to its NUL (len counts UTF-16 characters). Backslashes become '/':
 * with MONO_IOMAP=all the program may build Windows-style paths that Mono's own file calls
 * would map but fopen would not. */

static FILE *open_path(const char *path, const char *mode)
{
    char fn[4096];
    size_t n = path ? strlen(path) : sizeof fn;
    if (n >= sizeof fn) return NULL;
    for (size_t i = 0; i <= n; i++) fn[i] = path[i] == '\\' ? '/' : path[i];
    return fopen(fn, mode);
}

uint32_t LA_SaveDataToDisk(const char *path, uint32_t len)
{
    uint32_t hdr[2] = {SAMPLES, BPS};
    FILE *f = open_path(path, "wb");
    (void)len;
    if (!f) return 1;
    int ok = fwrite("DELA1SIM", 8, 1, f) == 1 && fwrite(hdr, sizeof hdr, 1, f) == 1
             && fwrite(buffer, sizeof buffer, 1, f) == 1;
    return fclose(f) == 0 && ok ? 0 : 2;
}

uint32_t LA_LoadDataFromDisk(const char *path, uint32_t len)
{
    static uint64_t tmp[SAMPLES];
    char magic[8];
    uint32_t hdr[2];
    FILE *f = open_path(path, "rb");
    (void)len;
    if (!f) return 1;
    int ok = fread(magic, 8, 1, f) == 1 && memcmp(magic, "DELA1SIM", 8) == 0
             && fread(hdr, sizeof hdr, 1, f) == 1 && hdr[0] <= SAMPLES && hdr[1] == BPS;
    memset(tmp, 0, sizeof tmp);
    ok = ok && fread(tmp, BPS, hdr[0], f) == hdr[0];
    fclose(f);
    if (!ok) return 2;
    memcpy(buffer, tmp, sizeof buffer);
    return 0;
}
