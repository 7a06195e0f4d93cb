/*
 * de_la_exp1.c - a small replacement for the interpreter DLL "de_la_exp1.dll",
 * built as libde_la_exp1.so for running the program under Mono on Linux.
 * Written from the program's callers (class LAexpdll in src/clsUSB.vb, class Interpreter,
 * frmAssignment2.Load.vb, frmConfigCh.vb, LA.vb), not from the original DLL.
 * It decodes two interpreters over the capture buffer of the device stand-in:
 *   1 "BUS parallel"  LSB, MSB (channels), Strobe (channel + none;rising;falling),
 *                     Format (hex;dec;bin)
 *   2 "UART"          RxD (channel), Baudrate (number), Parity (none;even;odd)
 * Buffer: samples_max samples of bytes_per_sample bytes, little-endian, bit k = channel k.
 * Results: 45-byte records (ipText, ipType, ipColor, ipChannel, text[33], nStart, nLength).
 * Build: gcc -shared -fPIC -O2 -o libde_la_exp1.so de_la_exp1.c
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#pragma pack(push, 1)
typedef struct {                 /* LAdll.LA_HWInfo, 20 bytes */
    uint32_t version, channel_max, samples_max, bytes_per_sample, adress_mask;
} LA_HWInfo;
typedef struct {                 /* LAdll.LA_Configuration, 168 bytes */
    uint32_t version, trigger_ignore, sample_clock, pretrigger;
    uint32_t triggArr[32];
    uint32_t trigger_Helper0, trigger_Helper1, trigger_Selection0, trigger_Selection1;
    uint32_t trigger_Counter0, sample_intern_extern;
} LA_Configuration;
#pragma pack(pop)

#define NLINES   37              /* display lines 0..36 (noOfChannelsDefault) */
#define NCHAN    36              /* CH0..CH31, X0..X3 */
#define MAXPAR   10
#define RECSIZE  45
#define ERR_INDEX   201          /* LA_ERR_INDEX_INVALID */
#define ERR_MODE    221          /* LA_ERR_MODE_INVALID */
#define ERR_BUFFER  245          /* LA_ERR_BUFFER_INVALID */

/* ---- the interpreters and their parameters ---- */
typedef struct { int type; const char *name, *opts; } Param;
typedef struct { const char *name; int npar; Param par[4]; } Interp;

static const Interp interps[] = {
    { "BUS parallel", 4, { { 1, "LSB", "" }, { 1, "MSB", "" },
                           { 3, "Strobe", "none;rising;falling" },
                           { 2, "Format", "hex;dec;bin" } } },
    { "UART", 3, { { 1, "RxD", "" }, { 4, "Baudrate", "9600" },
                   { 2, "Parity", "none;even;odd" } } },
};
#define NINTERP ((int)(sizeof interps / sizeof interps[0]))

/* defaults for parameters never sent (or out of range): channel, choice/number */
static const uint32_t def_ch[NINTERP][MAXPAR]  = { { 0, 7, 8, 0 }, { 9, 0, 0 } };
static const uint32_t def_sel[NINTERP][MAXPAR] = { { 0, 0, 0, 0 }, { 0, 9600, 0 } };

/* ---- per line: configuration and results ---- */
typedef struct { uint32_t start, len; char text[33]; } Rec;
typedef struct {
    int ip;                                  /* 1..NINTERP, 0 = none */
    int chset[MAXPAR], selset[MAXPAR];
    uint32_t ch[MAXPAR], sel[MAXPAR];
    Rec *rec; uint32_t n, cap;
} Line;
static Line lines[NLINES];

static char dll_date[33] = "stand-in 1.0                    ";   /* 32 chars + NUL */

static void fill_text(char *buf, int len, const char *s)
{
    if (!buf || len <= 0) return;
    memset(buf, 0, (size_t)len);
    size_t n = strlen(s);
    if (n > (size_t)len - 1) n = (size_t)len - 1;
    memcpy(buf, s, n);
}

static void clear_results(void)
{
    for (int i = 0; i < NLINES; i++) { free(lines[i].rec); lines[i].rec = NULL; lines[i].n = lines[i].cap = 0; }
}

/* append a record, merging it into the previous one when contiguous with the same text */
static void add_rec(Line *L, uint32_t start, uint32_t len, const char *text)
{
    if (len == 0) return;
    if (L->n > 0) {
        Rec *p = &L->rec[L->n - 1];
        if (p->start + p->len == start && strcmp(p->text, text) == 0) { p->len += len; return; }
    }
    if (L->n == L->cap) {
        uint32_t nc = L->cap ? L->cap * 2 : 256;
        Rec *r = realloc(L->rec, nc * sizeof(Rec));
        if (!r) return;
        L->rec = r; L->cap = nc;
    }
    Rec *p = &L->rec[L->n++];
    p->start = start; p->len = len;
    memset(p->text, 0, sizeof p->text);
    strncpy(p->text, text, 32);
}

/* parameter values of a line (0-based parameter index), falling back to defaults */
static uint32_t par_ch(const Line *L, int j)
{
    return (L->chset[j] && L->ch[j] < NCHAN) ? L->ch[j] : def_ch[L->ip - 1][j];
}
static uint32_t par_sel(const Line *L, int j)
{
    const Param *p = &interps[L->ip - 1].par[j];
    uint32_t v = L->sel[j];
    if (!L->selset[j]) return def_sel[L->ip - 1][j];
    if (p->type == 4) return v ? v : def_sel[L->ip - 1][j];
    int cnt = 1;                               /* number of options */
    for (const char *c = p->opts; *c; c++) cnt += (*c == ';');
    return v < (uint32_t)cnt ? v : def_sel[L->ip - 1][j];
}

/* ---- sample access ---- */
static const uint8_t *g_buf;
static uint32_t g_bps;

static uint64_t sample(uint32_t s)
{
    const uint8_t *p = g_buf + (size_t)s * g_bps;
    uint64_t v = 0;
    for (uint32_t i = 0; i < g_bps && i < 8; i++) v |= (uint64_t)p[i] << (8 * i);
    return v;
}
static int bit(uint32_t s, uint32_t k) { return (int)((sample(s) >> k) & 1); }

/* ---- interpreter 1: parallel bus ---- */
static void bus_text(char *t, uint64_t v, int width, int fmt)
{
    if (fmt == 1) snprintf(t, 33, "%llu", (unsigned long long)v);
    else if (fmt == 2) {
        for (int i = 0; i < width; i++) t[i] = (char)('0' + ((v >> (width - 1 - i)) & 1));
        t[width] = 0;
    } else snprintf(t, 33, "0x%0*llX", (width + 3) / 4, (unsigned long long)v);
}

static uint64_t bus_value(uint32_t s, int lsb, int step, int width)
{
    uint64_t x = sample(s), v = 0;
    for (int i = 0; i < width; i++) v |= ((x >> (lsb + i * step)) & 1) << i;
    return v;
}

static void decode_bus(Line *L, uint32_t N)
{
    int lsb = (int)par_ch(L, 0), msb = (int)par_ch(L, 1);
    int step = msb >= lsb ? 1 : -1;                /* MSB below LSB: bits run downwards */
    int width = (msb - lsb) * step + 1;
    if (width > 32) width = 32;                    /* text holds at most 32 binary digits */
    uint32_t sch = par_ch(L, 2), edge = par_sel(L, 2);
    int fmt = (int)par_sel(L, 3);
    uint32_t run = 0;
    char t[40];
    if (edge == 0) {                               /* no strobe: runs of equal value */
        uint64_t cur = bus_value(0, lsb, step, width);
        for (uint32_t s = 1; s < N; s++) {
            uint64_t v = bus_value(s, lsb, step, width);
            if (v == cur) continue;
            bus_text(t, cur, width, fmt);
            add_rec(L, run, s - run, t);
            run = s; cur = v;
        }
        bus_text(t, cur, width, fmt);
    } else {                                       /* latch at each strobe edge */
        int prev = bit(0, sch);
        strcpy(t, "INVALID");                      /* no value before the first edge */
        for (uint32_t s = 1; s < N; s++) {
            int b = bit(s, sch);
            if ((edge == 1 && !prev && b) || (edge == 2 && prev && !b)) {
                add_rec(L, run, s - run, t);
                bus_text(t, bus_value(s, lsb, step, width), width, fmt);
                run = s;
            }
            prev = b;
        }
    }
    add_rec(L, run, N - run, t);
}

/* ---- interpreter 2: UART, idle high, start bit, 8 data bits LSB first, parity, stop bit ---- */
static void decode_uart(Line *L, uint32_t N, uint32_t clock)
{
    uint32_t rx = par_ch(L, 0), baud = par_sel(L, 1), parity = par_sel(L, 2);
    double spb = baud ? (double)clock / baud : 0;
    if (spb < 2.0) { add_rec(L, 0, N, "INVALID"); return; }   /* clock unknown or too slow */
    int nbits = parity ? 11 : 10;                  /* start + 8 + parity + stop */
    uint32_t pos = 0, s = 1;                       /* pos: end of the last record */
    char t[40];
    while (s < N) {
        if (!(bit(s, rx) == 0 && bit(s - 1, rx) == 1)) { s++; continue; }  /* falling edge */
        double last = s + (nbits - 0.5) * spb;     /* middle of the stop bit */
        if (last >= N) break;                      /* frame runs past the buffer */
        if (bit(s + (uint32_t)(0.5 * spb), rx) != 0) { s++; continue; }    /* glitch */
        unsigned v = 0, ones = 0;
        for (int i = 0; i < 8; i++) {
            int b = bit(s + (uint32_t)((1.5 + i) * spb), rx);
            v |= (unsigned)b << i; ones += (unsigned)b;
        }
        int pe = 0;
        if (parity) pe = (int)((ones + (unsigned)bit(s + (uint32_t)(9.5 * spb), rx) + (parity == 2)) & 1);
        int fe = bit((uint32_t)last, rx) == 0;
        snprintf(t, sizeof t, "0x%02X%s%s", v, pe ? " PE" : "", fe ? " FE" : "");
        if (s < pos && L->n > 0) { L->rec[L->n - 1].len -= pos - s; pos = s; }  /* early next frame */
        if (s > pos) add_rec(L, pos, s - pos, "INVALID");
        uint32_t end = s + (uint32_t)(nbits * spb + 0.5);
        if (end > N) end = N;
        add_rec(L, s, end - s, t);
        pos = end;
        s = (uint32_t)last + 1;
    }
    if (pos < N) add_rec(L, pos, N - pos, "INVALID");
}

/* ================= exported functions ================= */

const char *LA_EXP_GetDLLDate(void) { return dll_date; }

uint32_t LA_EXP_GetInterpreterNames(uint32_t toDo, char *buf, int len)
{
    if (toDo == 0) { fill_text(buf, len, ""); return NINTERP; }
    if (toDo > NINTERP) { fill_text(buf, len, ""); return ERR_INDEX; }
    fill_text(buf, len, interps[toDo - 1].name);
    return 0;
}

uint32_t LA_EXP_GetConfigurationInfo(uint32_t nr, uint32_t toDo, char *name, int nameLen,
                                     char *auswahl, int auswahlLen)
{
    fill_text(name, nameLen, "");
    fill_text(auswahl, auswahlLen, "");
    if (nr < 1 || nr > NINTERP) return ERR_INDEX;
    const Interp *ip = &interps[nr - 1];
    if (toDo == 0) return (uint32_t)ip->npar;
    if (toDo > (uint32_t)ip->npar) return ERR_INDEX;
    fill_text(name, nameLen, ip->par[toDo - 1].name);
    fill_text(auswahl, auswahlLen, ip->par[toDo - 1].opts);
    return (uint32_t)ip->par[toDo - 1].type;
}

void LA_EXP_startNew(void)
{
    clear_results();
    memset(lines, 0, sizeof lines);
}

void LA_EXP_setInterpreter(uint32_t channelNo, uint32_t interpreterIndex, uint32_t parCount)
{
    (void)parCount;                                /* parameters not sent keep their defaults */
    if (channelNo >= NLINES) return;
    Line *L = &lines[channelNo];
    free(L->rec);
    memset(L, 0, sizeof *L);
    L->ip = (interpreterIndex >= 1 && interpreterIndex <= NINTERP) ? (int)interpreterIndex : 0;
}

uint32_t LA_EXP_setConfiguration(uint32_t channelNo, uint32_t parNo, uint32_t channelIndex,
                                 uint32_t auswahlIndex)
{
    if (channelNo >= NLINES || parNo < 1 || parNo > MAXPAR) return 0;   /* ignored */
    Line *L = &lines[channelNo];
    L->ch[parNo - 1] = channelIndex;  L->chset[parNo - 1] = 1;
    L->sel[parNo - 1] = auswahlIndex; L->selset[parNo - 1] = 1;
    return 0;
}

uint32_t la_exp_interprete_data(LA_HWInfo hwInfo, LA_Configuration laConf,
                                const uint8_t *buffer, uint32_t todo)
{
    (void)todo;
    clear_results();
    uint32_t N = hwInfo.samples_max;
    g_buf = buffer;
    g_bps = hwInfo.bytes_per_sample ? hwInfo.bytes_per_sample : 8;
    if (N == 0) return 0;
    if (!buffer) return ERR_BUFFER;
    for (int i = 0; i < NLINES; i++) {
        if (lines[i].ip == 1) decode_bus(&lines[i], N);
        else if (lines[i].ip == 2) decode_uart(&lines[i], N, laConf.sample_clock);
    }
    return 0;
}

uint32_t la_exp_get_data(uint32_t todo, uint32_t ipDataLen, uint8_t *ipData,
                         uint32_t tMin, uint32_t tMax)
{
    if (todo > 1) return ERR_MODE;
    if (todo == 1 && !ipData) return ERR_BUFFER;
    if (todo == 1) memset(ipData, 0, (size_t)ipDataLen * RECSIZE);
    uint32_t cnt = 0;
    if (tMax <= tMin) return 0;                    /* empty window */
    for (int i = 0; i < NLINES; i++) {
        const Line *L = &lines[i];
        for (uint32_t k = 0; k < L->n; k++) {
            const Rec *r = &L->rec[k];
            if (!(r->start < tMax && (uint64_t)r->start + r->len > tMin)) continue;
            if (todo == 1) {
                if (cnt >= ipDataLen) return 0;
                uint8_t *p = ipData + (size_t)cnt * RECSIZE;
                p[0] = 1; p[1] = (uint8_t)L->ip; p[2] = 0; p[3] = (uint8_t)i;
                memcpy(p + 4, r->text, 33);
                for (int b = 0; b < 4; b++) {
                    p[37 + b] = (uint8_t)(r->start >> (8 * b));
                    p[41 + b] = (uint8_t)(r->len >> (8 * b));
                }
            }
            cnt++;
        }
    }
    return todo == 0 ? (cnt < 0x7fffffffu ? cnt : 0x7fffffffu) : 0;
}
