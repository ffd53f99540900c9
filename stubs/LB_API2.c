/*
 * LB_API2.c - a STAND-IN for the native RF power sensor driver library "LB_API2.dll" and for the
 * USB power sensors on it. These machines have no such device, so this file simulates it well
 * enough for both programs (VBNETExample, DallarenTestHarness) to run their jobs.
 * It is not the real driver; nothing in it comes from one.
 *
 * Build:   gcc -shared -fPIC -O2 -o stubs/libLB_API2.so stubs/LB_API2.c -lm
 * Use:     LD_LIBRARY_PATH=<repo>/stubs  (Mono maps "LB_API2.dll" to libLB_API2.so)
 * Sensors: LB_SENSORS="123456:1:4:-10,654321:2:3:0"  read once per process:
 *          6-char serial : address : MODEL_NUMBER value : input peak power (dBm), comma separated.
 *          A sensor's index is its place in that list, from 1. Unset or empty: no sensor.
 *
 * Simulated input of every sensor: a pulsed RF signal, time t in microseconds after the trigger
 * (t = 0 is a rising edge). Period 100 us, width 25 us, 1 us linear rise and fall, a 0.5 dB droop
 * across the top (highest point at the end of the rise, t = 1 us), a noise floor 45 dB below the
 * peak between pulses, and a tiny fixed pseudo-random ripple (about +-0.02 dB on the pulse).
 *
 * ============================================ CONTRACT ============================================
 * Everything below up to "END OF CONTRACT" is the binary contract the VB and C# declarations follow.
 * - Every function returns int (C int = VB Integer = C# int). Calling convention: plain cdecl.
 * - Return values: success is 1 (or the count / address / index / position named in the comment);
 *   FAILURE IS -1 (unknown address/index/serial, sensor not initialized, no trace, bad argument),
 *   EXCEPT: PP_GetTraceAvgPower/PulsePower/PkPwr/CrestFactor return 0 on failure (the harness
 *   tests "!= 0"); LB_IsSensorConnected_* and the two conflict checks answer 1 (yes) or 0 (no).
 * - Enum parameters are plain 4-byte ints; enum pointers are int pointers.
 * - Input strings (serial numbers) are NUL-terminated ANSI (VB ByVal String, C# string); a serial
 *   matches when its text up to the first NUL, trailing blanks ignored, equals the sensor's.
 * - Output serial buffers receive exactly the 6 serial characters and NO terminating NUL
 *   (the C# callers pass a 6-byte array: ref SerNo[0]; VB passes a 255-char String buffer).
 * - "ref arr[0]" parameters are pointers to the first element of a caller's array of blittable
 *   elements; the accompanying int says how many elements the array holds.
 * - Times of pulse profiling (sweep time, sweep delay, marker times, edge times) are in
 *   microseconds; burst delay/time in microseconds; timeouts in milliseconds; frequency in Hz.
 * - Powers are dBm unless a PWR_UNITS argument says otherwise; pulse criteria is a percent of the
 *   peak power (a sample belongs to a pulse when its power >= criteria/100 * peak power).
 * - Markers 0..7; gate 0 only (it spans the analysis trace).
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <math.h>

/* ---------------------------------------------- enums --------------------------------------------
 * VB combos that cast SelectedIndex (RgrTest_Tabbed.Designer.vb) fix PWR_UNITS, SS_RULE, DS_RULE,
 * LIMIT_STYLE and FEATURE_STATE. MODEL_NUMBER follows the switch in btnLB_SetModelNumber_Click.
 * ORDER THE C# COMBOS MUST FOLLOW (item i = enum value i):
 *   cboPP_SetAvgMode       AVG_MODE          AVG_OFF, AVG_ON
 *   cboPP_SetTriggerSoure  TRIGGER_SOURCE    INT_AUTO_LEVEL, INT_MAN_LEVEL, EXT_TTL
 *   cboPP_SetFilter        FLT_CO_FREQ - 1   FLT_100KHZ, FLT_300KHZ, FLT_1MHZ, FLT_3MHZ, FLT_10MHZ
 *                                            (the handler adds 1: item 0 -> FLT_100KHZ = 1)
 *   cboPP_SetPoles         FLT_POLES         ONE_POLE, TWO_POLE
 *   cboPP_SetMarkerMode    MARKER_MODE       MKR_OFF, NORMAL_MKR, DELTA_MKR
 *   cboPP_SetTriggerOut    TRIGGER_OUT_MODE  TRG_OUT_DISABLED, TRG_OUT_ENABLED
 *   cboSetSweepDelayMode   (int)             0 = off, 1 = on
 *   cboPP_SetTimeOutMode   FEATURE_STATE     ST_OFF, ST_ON
 *   cboLB_SetModelNumber   MODEL_NUMBER      in value order 0..35 (MNUknwn first)
 *   and every combo the VB form also has: its VB items.                                       */
typedef enum { DBM = 0, DBW = 1, DBKW = 2, DBUV = 3, DBMV = 4, DBV = 5, W = 6, V = 7, DBREL = 8 } PWR_UNITS;
typedef enum { ST_OFF = 0, ST_ON = 1 } FEATURE_STATE;
typedef enum { LIMITS_OFF = 0, SINGLE_SIDED = 1, DOUBLE_SIDED = 2 } LIMIT_STYLE;
typedef enum { PASS_LT = 0, PASS_LTE = 1, PASS_GT = 2, PASS_GTE = 3 } SS_RULE;
typedef enum { PASS_BETWEEN_EXC = 0, PASS_BETWEEN_INC = 1, PASS_OUTSIDE_EXC = 2, PASS_OUTSIDE_INC = 3 } DS_RULE;
typedef enum { NO_DETERMINATION = 0, PASS = 1, FAIL = 2 } PASS_FAIL_RESULT;
typedef enum { NOT_SET = 0, N_TYPE = 1, SMA_TYPE = 2 } CONN_TYPES;
typedef enum { AVG_OFF = 0, AVG_ON = 1 } AVG_MODE;
typedef enum { INT_AUTO_LEVEL = 0, INT_MAN_LEVEL = 1, EXT_TTL = 2 } TRIGGER_SOURCE;
typedef enum { TRG_OUT_DISABLED = 0, TRG_OUT_ENABLED = 1 } TRIGGER_OUT_MODE;
typedef enum { FLT_UNK = 0, FLT_100KHZ = 1, FLT_300KHZ = 2, FLT_1MHZ = 3, FLT_3MHZ = 4, FLT_10MHZ = 5 } FLT_CO_FREQ;
typedef enum { ONE_POLE = 0, TWO_POLE = 1 } FLT_POLES;
typedef enum { MKR_OFF = 0, NORMAL_MKR = 1, DELTA_MKR = 2 } MARKER_MODE;
typedef enum {
    MNUknwn = 0, LB4xxA = 1, LB478A = 2, LB479A = 3, LB480A = 4, LB559A = 5, LB579A = 6, LB589A = 7,
    LB679A = 8, LB680A = 9, GT8888A = 10, GT8551A = 11, GT8552A = 12, GT8553A = 13, GT8554A = 14,
    GT8555A = 15, GT8888B = 16, GT8551B = 17, GT8552B = 18, GT8553B = 19, GT8554B = 20, GT8555B = 21,
    SPS8 = 22, PSM4110 = 23, PSM4120 = 24, PSM5110 = 25, PSM5120 = 26, PSM3110 = 27, PSM3120 = 28,
    PSM3310 = 29, PSM3320 = 30, PSM3510 = 31, PSM4410 = 32, PSM4320 = 33, PSM5410 = 34, PSM5320 = 35
} MODEL_NUMBER;

/* --------------------------------------------- structs -------------------------------------------
 * All blittable, natural alignment (C# [StructLayout(LayoutKind.Sequential)], VB likewise).
 * SDByte (16 bytes): offset 0 int DeviceIndex, 4 int DeviceAddress, 8 char SerNo[8] = the 6 serial
 *   characters then 2 NUL bytes (declare e.g. as 8 Byte fields or a fixed byte[8]; SN gives the
 *   first 6 as a string).
 * ResponsePoints (16 bytes): offset 0 double Freq (Hz), 8 double Corr (dB, added to readings).
 * Peak (16 bytes): offset 0 int trIdx (trace index), 4 padding, 8 double value (dBm).            */
typedef struct { int DeviceIndex; int DeviceAddress; char SerNo[8]; } SDByte;
typedef struct { double Freq; double Corr; } ResponsePoints;
typedef struct { int trIdx; double value; } Peak;

/* -------------------------------------------- functions ------------------------------------------ */
/* sensors, identity */
int LB_SensorCnt(void);                                   /* number of sensors connected */
int LB_SensorList(SDByte *list, int maxCnt);              /* fills up to maxCnt entries; returns number filled (0 if none) */
int LB_GetAddress_Idx(int idx);                           /* returns the address */
int LB_GetAddress_SN(const char *sn);                     /* returns the address */
int LB_SetAddress_Idx(int idx, int newAddr);              /* newAddr >= 1; may create a conflict */
int LB_SetAddress_SN(const char *sn, int newAddr);
int LB_ChangeAddress(int currAddr, int newAddr);
int LB_AddressConflictExists(void);                       /* 1 if two sensors share an address, else 0 */
int LB_WillAddressConflict(int addr);                     /* 1 if a sensor already has addr, else 0 */
int LB_GetIndex_Addr(int addr);                           /* returns the index (from 1) */
int LB_GetIndex_SN(const char *sn);
int LB_GetSerNo_Idx(int idx, char *sn);                   /* writes 6 chars, no NUL; returns 6 */
int LB_GetSerNo_Addr(int addr, char *sn);                 /* writes 6 chars, no NUL; returns 6 */
int LB_GetModelNumber_SN(const char *sn, MODEL_NUMBER *mn);
int LB_GetModelNumber_Idx(int idx, MODEL_NUMBER *mn);
int LB_GetModelNumber_Addr(int addr, MODEL_NUMBER *mn);
int LB_GetFirmwareVersion(int addr, char *buf, int bufLen); /* NUL-terminated text within bufLen bytes; returns its length */
int LB_DriverVersion(void);                               /* returns the version number (> 0) */
int LB_BlinkLED_Idx(int idx);
int LB_BlinkLED_Addr(int addr);
int LB_BlinkLED_SN(const char *sn);
int LB_IsSensorConnected_SN(const char *sn);              /* 1 yes, 0 no */
int LB_IsSensorConnected_Addr(int addr);                  /* 1 yes, 0 no */
int LB_GetCalDueDate(const char *sn, int *year, int *month, int *day);  /* year in 2 digits (e.g. 27) */
int LB_SetCalDueDate(const char *sn, int year, int month, int day);     /* fails unless initialized */
/* options (stored identity, by serial) */
int LB_GetFilterOpt(const char *sn, FEATURE_STATE *opt);
int LB_GetTriggerOpt(const char *sn, FEATURE_STATE *opt);
int LB_GetRecorderOutOption(const char *sn, FEATURE_STATE *opt);
int LB_GetCalAndWtyOption(const char *sn, FEATURE_STATE *opt);
int LB_GetBestMatchOpt(const char *sn, FEATURE_STATE *opt);
int LB_GetConnectorOption(const char *sn, CONN_TYPES *conn);
int LB_GetCalOptExpDate(const char *sn, int *year, int *month, int *day);
int LB_GetWtyOptExpDate(const char *sn, int *year, int *month, int *day);
/* password setters (C# class LB_Proprietary): the stand-in knows no password and always refuses: returns -1 */
int LB_SetModelNumber(const char *sn, int password, MODEL_NUMBER mn);
int LB_SetSerialNumber(int idx, int password, const char *newSn);
/* initialization */
int LB_InitializeSensor_Idx(int idx);
int LB_InitializeSensor_Addr(int addr);
int LB_InitializeSensor_SN(const char *sn);
int LB_UninitializeSensor_SN(const char *sn);
int LB_IsDeviceInUse_Idx(int idx);                        /* 1 in use (initialized), 0 not */
int LB_IsDeviceMine_Idx(int idx);                         /* 1 initialized by this process, 0 not */
/* measurement settings (by address) */
int LB_SetFrequency(int addr, double hz);
int LB_GetFrequency(int addr, double *hz);
int LB_SetMeasurementPowerUnits(int addr, PWR_UNITS units);
int LB_GetMeasurementPowerUnits(int addr, PWR_UNITS *units);
int LB_SetAverages(int addr, int averages);
int LB_GetAverages(int addr, int *averages);
int LB_SetAntiAliasingEnabled(int addr, FEATURE_STATE st);
int LB_GetAntiAliasingEnabled(int addr, FEATURE_STATE *st);
int LB_SetAutoPulseEnabled(int addr, FEATURE_STATE st);
int LB_GetAutoPulseEnabled(int addr, FEATURE_STATE *st);
int LB_SetPulseCriteria(int addr, double percent);        /* percent of peak power, > 0 and <= 100 */
int LB_GetPulseCriteria(int addr, double *percent);
int LB_SetDutyCycleEnabled(int addr, FEATURE_STATE st);
int LB_GetDutyCycleEnabled(int addr, FEATURE_STATE *st);
int LB_SetDutyCyclePerCent(int addr, double percent);     /* > 0 and <= 100 */
int LB_GetDutyCyclePerCent(int addr, double *percent);
int LB_SetOffsetEnabled(int addr, FEATURE_STATE st);
int LB_GetOffsetEnabled(int addr, FEATURE_STATE *st);
int LB_SetOffset(int addr, double dB);                    /* added to readings when enabled */
int LB_GetOffset(int addr, double *dB);
int LB_SetCWReference(int addr, double ref, PWR_UNITS units);
int LB_GetCWReference(int addr, double *ref, PWR_UNITS *units);
int LB_SetPulseReference(int addr, double pulseRef, double peakRef, double avgRef, double dcRef, PWR_UNITS units);
int LB_GetPulseReference(int addr, double *pulseRef, double *peakRef, double *avgRef, double *dcRef, PWR_UNITS *units);
int LB_SetResponseEnabled(int addr, FEATURE_STATE st);
int LB_GetResponseEnabled(int addr, FEATURE_STATE *st);
int LB_SetResponse(int addr, ResponsePoints *pts, int count);   /* 1..201 points */
int LB_GetResponse(int addr, ResponsePoints *pts, int *count);  /* in: capacity, out: points written */
int LB_SetLimitEnabled(int addr, LIMIT_STYLE style);
int LB_GetLimitEnabled(int addr, LIMIT_STYLE *style);
int LB_SetSingleSidedLimit(int addr, double limit, PWR_UNITS units, SS_RULE rule);
int LB_GetSingleSidedLimit(int addr, double *limit, PWR_UNITS *units, SS_RULE *rule);
int LB_SetDoubleSidedLimit(int addr, double lower, double upper, PWR_UNITS units, DS_RULE rule);
int LB_GetDoubleSidedLimit(int addr, double *lower, double *upper, PWR_UNITS *units, DS_RULE *rule);
int LB_SetTTLTriggerInEnabled(int addr, FEATURE_STATE st);
int LB_GetTTLTriggerInEnabled(int addr, FEATURE_STATE *st);
int LB_SetTTLTriggerInInverted(int addr, FEATURE_STATE st);
int LB_GetTTLTriggerInInverted(int addr, FEATURE_STATE *st);
int LB_SetTTLTriggerInTimeOut(int addr, int ms);
int LB_GetTTLTriggerInTimeOut(int addr, int *ms);
int LB_SetTTLTriggerOutEnabled(int addr, FEATURE_STATE st);
int LB_GetTTLTriggerOutEnabled(int addr, FEATURE_STATE *st);
int LB_SetTTLTriggerOutInverted(int addr, FEATURE_STATE st);
int LB_GetTTLTriggerOutInverted(int addr, FEATURE_STATE *st);
int LB_SetRecorderOutSetup(int addr, double level0V, double level1V, PWR_UNITS units);
int LB_GetRecorderOutSetup(int addr, double *level0V, double *level1V, PWR_UNITS *units);
int LB_SetRecorderOutEnabled(int addr, FEATURE_STATE st);
int LB_GetRecorderOutEnabled(int addr, FEATURE_STATE *st);
/* measurements (fail unless initialized); values in the set units; dutyCycle is a fraction 0..1 */
int LB_MeasureCW(int addr, double *cw);
int LB_MeasureCW_PF(int addr, double *cw, PASS_FAIL_RESULT *pf);
int LB_MeasurePulse(int addr, double *pulse, double *peak, double *avg, double *dutyCycle);
int LB_MeasurePulse_PF(int addr, double *pulse, double *peak, double *avg, double *dutyCycle, PASS_FAIL_RESULT *pf); /* pf judges the pulse power */
int LB_MeasureBurst_DBM(int addr, int delayUs, int timeUs, int trigExt, double *peak, double *avg, double *min); /* dBm; trigExt 0 internal, 1 external */
/* diagnostics (fail unless initialized) */
int LB_DiagCW(int addr, int numAvgs, double *avgW, double *avgNoCorrW, double *freqHiHz, double *freqLoHz,
              double *peakDbm, double *minDbm, double *txSensW, double *freqStdDevHiHz, double *freqStdDevLoHz,
              double *freqStdDevDiffHz, double *tempC, double *tempF);
int LB_DiagGetRawBuff(int addr, double *lsTemp, double *lsPwr, double *hsTemp, double *hsPwr); /* arrays of 2, 126, 2, 126 */
int LB_DiagStoreCoeff(int addr);
/* pulse profiling settings */
int PP_GetTraceLength(int addr);                          /* returns the number of trace points */
int PP_SetTraceAvgs(int addr, int avgs);
int PP_GetTraceAvgs(int addr, int *avgs);
int PP_SetAvgMode(int addr, AVG_MODE mode);
int PP_GetAvgMode(int addr, AVG_MODE *mode);
int PP_SetTriggerLevel(int addr, double dBm);
int PP_GetTriggerLevel(int addr, double *dBm);
int PP_SetTriggerSoure(int addr, TRIGGER_SOURCE src);
int PP_GetTriggerSoure(int addr, TRIGGER_SOURCE *src);
int PP_SetFilter(int addr, FLT_CO_FREQ flt);
int PP_GetFilter(int addr, FLT_CO_FREQ *flt);
int PP_SetPoles(int addr, FLT_POLES poles);
int PP_GetPoles(int addr, FLT_POLES *poles);
int PP_SetSweepDelay(int addr, int us);                   /* >= 0; used when the delay mode is on */
int PP_GetSweepDelay(int addr, int *us);
int PP_SetSweepDelayMode(int addr, int mode);             /* 0 off, 1 on */
int PP_GetSweepDelayMode(int addr, int *mode);
int PP_SetSweepTime(int addr, int us);                    /* > 0 */
int PP_GetSweepTime(int addr, int *us);
int PP_SetTriggerOut(int addr, TRIGGER_OUT_MODE mode);
int PP_GetTriggerOut(int addr, TRIGGER_OUT_MODE *mode);
int PP_SetTimeOut(int addr, int ms);
int PP_GetTimeOut(int addr, int *ms);
int PP_SetAutoTimeOutMode(int addr, FEATURE_STATE st);
int PP_GetAutoTimeOutMode(int addr, FEATURE_STATE *st);
int PP_SetMeasurementThreshold(int addr, double dBm);     /* peaks only above this level */
int PP_GetMeasurementThreshold(int addr, double *dBm);
/* traces (dBm per point; point i is at time delay + i * sweepTime / length, in us) */
int PP_GetTrace(int addr, double *trace, int maxPts, int *numPts); /* takes a sweep (fails unless initialized); returns points written */
int PP_CurrTrace2AnalysisTrace(int addr, double *buf, int maxPts); /* last trace -> analysis trace; also copied to buf when maxPts > 0; returns its length */
int PP_GetAnalysisTraceLength(int addr);                  /* returns the analysis trace's length */
int PP_GetTraceAvgPower(int addr, double *dBm);           /* statistics of the LAST TRACE taken; 0 on failure */
int PP_GetTracePulsePower(int addr, double *dBm);         /* mean power of the points in pulse (pulse criteria) */
int PP_GetTracePkPwr(int addr, double *dBm);
int PP_GetTraceCrestFactor(int addr, double *dB);         /* peak - average */
/* analysis trace: peaks, markers, edges, gates. A peak is the highest point of each run of points
 * that are above the measurement threshold and in pulse (pulse criteria, % of the trace maximum),
 * counting only runs that start after the first point (a pulse whose rising edge is in the trace). */
int PP_GetPeaks_Idx(int addr, Peak *peaks, int maxPks, int *count); /* in trace order; returns 1 */
int PP_GetPeaks_Val(int addr, Peak *peaks, int maxPks, int *count); /* highest value first; returns 1 */
int PP_SetMarkerMode(int addr, int mkr, MARKER_MODE mode);
int PP_GetMarkerMode(int addr, int mkr, MARKER_MODE *mode);
int PP_MarkerToPk(int addr, int mkr);                     /* moves: return the marker's new position (trace index) */
int PP_MarkerToLowestPk(int addr, int mkr);
int PP_MarkerPkHigher(int addr, int mkr);                 /* to the next peak higher than the marker's amplitude */
int PP_MarkerPkLower(int addr, int mkr);                  /* to the next peak lower than the marker's amplitude */
int PP_MarkerToFirstPk(int addr, int mkr);
int PP_MarkerToLastPk(int addr, int mkr);
int PP_MarkerPrevPk(int addr, int mkr);                   /* nearest peak before the marker */
int PP_MarkerNextPk(int addr, int mkr);                   /* nearest peak after the marker */
int PP_GetMarkerAmp(int addr, int mkr, double *dBm);
int PP_GetMarkerDeltaAmp(int addr, int mkr, double *dB);  /* DELTA_MKR only: amp(delta point) - amp(marker) */
int PP_SetMarkerPosition(int addr, int mkr, int pos);     /* 0 <= pos < analysis trace length */
int PP_GetMarkerPosition(int addr, int mkr, int *pos);
int PP_SetMarkerPositionTime(int addr, int mkr, double us);  /* snaps to the nearest point */
int PP_GetMarkerPositionTime(int addr, int mkr, double *us);
int PP_SetMarkerDeltaTime(int addr, int mkr, double us);     /* DELTA_MKR only: delta point = marker time + us */
int PP_GetMarkerDeltaTime(int addr, int mkr, double *us);
int PP_MarkerPosIsValid(int addr, int mkr, int *isValid); /* isValid 1 when placed inside the analysis trace; returns 1 */
int PP_GetPulseEdgesPosition(int addr, int levelDb, int *leftPos, int *rightPos);      /* first pulse, level dB below its peak */
int PP_GetPulseEdgesTime(int addr, double levelDb, double *leftUs, double *rightUs);
int PP_GetGateOverShoot(int addr, int gate, double *dB);  /* gate 0: peak - pulse power */
int PP_GetGatePulsePower(int addr, int gate, double *dBm);
/* ========================================= END OF CONTRACT ======================================== */

/* ----------------------------------------- implementation ----------------------------------------- */
#define MAXS 16         /* sensors */
#define NTR 500         /* trace points */
#define NMKR 8          /* markers */
#define MAXRSP 201      /* response points */
#define PER 100.0       /* pulse period, us */
#define WID 25.0        /* pulse width, us */
#define RISE 1.0        /* rise and fall time, us */
#define FLOOR_DB -45.0  /* noise floor below the peak, dB */
#define NMEAS 10000     /* points per period for measurements (0.01 us apart) */

typedef struct { int mode, pos; double dly; } Marker;
typedef struct {
    char sn[7]; int addr, model, init; double pkDbm;
    double freq, crit, dcPct, off, cwRef, plsRef, pkRef, avgRef, dcRef, ssLim, dsLo, dsHi, rec0, rec1;
    int units, avgs, aa, autoPls, dcOn, offOn, cwRefU, plsRefU, rspOn, nRsp, lim, ssU, ssRule, dsU, dsRule;
    int ttlInOn, ttlInInv, ttlInTo, ttlOutOn, ttlOutInv, recU, recOn, calY, calM, calD;
    ResponsePoints rsp[MAXRSP];
    int trAvgs, avgMode, trigSrc, flt, poles, swDly, swDlyMode, swTime, trigOut, tmo, autoTmo;
    double trigLvl, thresh;
    int nTr, nAn; double tr[NTR], an[NTR], trT0, trDt, anT0, anDt;
    Marker mk[NMKR];
} Sensor;

static Sensor S[MAXS];
static int nS = -1;

static void load(void)
{
    const char *env = getenv("LB_SENSORS");
    char buf[1024], *tok, *save = NULL;
    if (nS >= 0) return;
    nS = 0;
    if (!env) return;
    snprintf(buf, sizeof buf, "%s", env);
    for (tok = strtok_r(buf, ",", &save); tok && nS < MAXS; tok = strtok_r(NULL, ",", &save)) {
        Sensor *s = &S[nS];
        if (sscanf(tok, " %6[^:]:%d:%d:%lf", s->sn, &s->addr, &s->model, &s->pkDbm) != 4) continue;
        s->freq = 1e9; s->avgs = 1; s->crit = 10; s->dcPct = 100;
        s->nRsp = 2; s->rsp[0].Freq = 1e6; s->rsp[1].Freq = 18e9;
        s->dsLo = -10; s->rec0 = -30; s->ttlInTo = 1000;
        s->calY = 27; s->calM = 6; s->calD = 30;
        s->trAvgs = 1; s->trigLvl = -20; s->flt = FLT_10MHZ; s->swTime = 200; s->tmo = 1000; s->thresh = -40;
        nS++;
    }
}

static Sensor *byIdx(int idx) { load(); return idx >= 1 && idx <= nS ? &S[idx - 1] : NULL; }
static Sensor *byAddr(int addr)
{
    int i;
    load();
    for (i = 0; i < nS; i++) if (S[i].addr == addr) return &S[i];
    return NULL;
}
static Sensor *bySN(const char *sn)
{
    char b[64]; int i, n;
    load();
    if (!sn) return NULL;
    snprintf(b, sizeof b, "%s", sn);
    for (n = strlen(b); n > 0 && b[n - 1] == ' '; n--) b[n - 1] = 0;
    for (i = 0; i < nS; i++) if (!strcmp(S[i].sn, b)) return &S[i];
    return NULL;
}
static Sensor *ready(int addr) { Sensor *s = byAddr(addr); return s && s->init ? s : NULL; }

/* ---- the signal ---- */
static double noise(double t)           /* fixed pseudo-random value in [-1, 1) for time t */
{
    unsigned x = (unsigned)llround(t * 1000.0) * 2654435761u;
    x ^= x >> 15; x *= 2246822519u; x ^= x >> 13;
    return (x & 0xffff) / 32768.0 - 1.0;
}
static double sigW(const Sensor *s, double t)   /* input power in W at t us after the trigger */
{
    double pk = pow(10, s->pkDbm / 10) / 1000, ph = fmod(t, PER), a, n = noise(t);
    if (ph < 0) ph += PER;
    a = ph < RISE ? ph / RISE : ph < WID - RISE ? 1 : ph < WID ? (WID - ph) / RISE : 0;
    return pk * pow(10, FLOOR_DB / 10) * (1 + 0.5 * n)
         + a * pk * pow(10, -0.05 * (ph - RISE) / (WID - RISE)) * (1 + 0.005 * n);
}
static double dbm(double w) { return 10 * log10(w * 1000); }
static double lin(double d) { return pow(10, d / 10) / 1000; }

static double corr(const Sensor *s)     /* offset and frequency response, dB */
{
    double c = s->offOn ? s->off : 0;
    const ResponsePoints *r = s->rsp, *lo = NULL, *hi = NULL;
    int i;
    if (s->rspOn && s->nRsp > 0) {      /* the points may come in any order */
        for (i = 0; i < s->nRsp; i++) {
            if (r[i].Freq <= s->freq && (!lo || r[i].Freq > lo->Freq)) lo = &r[i];
            if (r[i].Freq >= s->freq && (!hi || r[i].Freq < hi->Freq)) hi = &r[i];
        }
        if (!lo) lo = hi;
        if (!hi) hi = lo;
        c += hi->Freq == lo->Freq ? lo->Corr : lo->Corr + (hi->Corr - lo->Corr) * (s->freq - lo->Freq) / (hi->Freq - lo->Freq);
    }
    return c;
}

static double toUnits(double d, int u, double refDbm)   /* dBm -> units */
{
    switch (u) {
    case DBW: return d - 30;
    case DBKW: return d - 60;
    case DBUV: return d + 106.9897;
    case DBMV: return d + 46.9897;
    case DBV: return d - 13.0103;
    case W: return lin(d);
    case V: return sqrt(lin(d) * 50);
    case DBREL: return d - refDbm;
    default: return d;
    }
}
static double toDbm(double v, int u)                   /* units -> dBm */
{
    switch (u) {
    case DBW: return v + 30;
    case DBKW: return v + 60;
    case DBUV: return v - 106.9897;
    case DBMV: return v - 46.9897;
    case DBV: return v + 13.0103;
    case W: return dbm(v);
    case V: return dbm(v * v / 50);
    default: return v;
    }
}

static int judge(const Sensor *s, double d)           /* d in dBm */
{
    double l = toDbm(s->ssLim, s->ssU), lo = toDbm(s->dsLo, s->dsU), hi = toDbm(s->dsHi, s->dsU);
    int ok;
    if (s->lim == SINGLE_SIDED)
        ok = s->ssRule == PASS_LT ? d < l : s->ssRule == PASS_LTE ? d <= l : s->ssRule == PASS_GT ? d > l : d >= l;
    else if (s->lim == DOUBLE_SIDED)
        ok = s->dsRule == PASS_BETWEEN_EXC ? d > lo && d < hi : s->dsRule == PASS_BETWEEN_INC ? d >= lo && d <= hi
           : s->dsRule == PASS_OUTSIDE_EXC ? d < lo || d > hi : d <= lo || d >= hi;
    else return NO_DETERMINATION;
    return ok ? PASS : FAIL;
}

/* one period of the signal: average, peak, minimum, pulse power (dBm, corrected) and duty cycle */
typedef struct { double avg, pk, min, pls, dc; } Meas;
static void measure(const Sensor *s, Meas *m)
{
    static double p[NMEAS];
    double sum = 0, pk = 0, mn = 1e300, psum = 0, c = corr(s);
    int i, np = 0;
    for (i = 0; i < NMEAS; i++) {
        p[i] = sigW(s, (i + 0.5) * PER / NMEAS);
        sum += p[i];
        if (p[i] > pk) pk = p[i];
        if (p[i] < mn) mn = p[i];
    }
    for (i = 0; i < NMEAS; i++) if (p[i] >= s->crit / 100 * pk) { psum += p[i]; np++; }
    m->avg = dbm(sum / NMEAS) + c; m->pk = dbm(pk) + c; m->min = dbm(mn) + c;
    m->pls = dbm(psum / np) + c; m->dc = (double)np / NMEAS;
    if (s->dcOn) { m->dc = s->dcPct / 100; m->pls = m->avg - 10 * log10(m->dc); }
}

/* ---- sensors, identity ---- */
int LB_SensorCnt(void) { load(); return nS; }
int LB_SensorList(SDByte *list, int maxCnt)
{
    int i;
    load();
    if (!list) return -1;
    for (i = 0; i < nS && i < maxCnt; i++) {
        list[i].DeviceIndex = i + 1; list[i].DeviceAddress = S[i].addr;
        memset(list[i].SerNo, 0, 8); memcpy(list[i].SerNo, S[i].sn, strlen(S[i].sn));
    }
    return i;
}
static int addrOf(Sensor *s) { return s ? s->addr : -1; }
int LB_GetAddress_Idx(int idx) { return addrOf(byIdx(idx)); }
int LB_GetAddress_SN(const char *sn) { return addrOf(bySN(sn)); }
static int setAddr(Sensor *s, int a) { if (!s || a < 1) return -1; s->addr = a; return 1; }
int LB_SetAddress_Idx(int idx, int newAddr) { return setAddr(byIdx(idx), newAddr); }
int LB_SetAddress_SN(const char *sn, int newAddr) { return setAddr(bySN(sn), newAddr); }
int LB_ChangeAddress(int currAddr, int newAddr) { return setAddr(byAddr(currAddr), newAddr); }
int LB_AddressConflictExists(void)
{
    int i, j;
    load();
    for (i = 0; i < nS; i++) for (j = i + 1; j < nS; j++) if (S[i].addr == S[j].addr) return 1;
    return 0;
}
int LB_WillAddressConflict(int addr) { return byAddr(addr) ? 1 : 0; }
static int idxOf(Sensor *s) { return s ? (int)(s - S) + 1 : -1; }
int LB_GetIndex_Addr(int addr) { return idxOf(byAddr(addr)); }
int LB_GetIndex_SN(const char *sn) { return idxOf(bySN(sn)); }
static int serNo(Sensor *s, char *sn) { if (!s || !sn) return -1; memcpy(sn, s->sn, 6); return 6; }
int LB_GetSerNo_Idx(int idx, char *sn) { return serNo(byIdx(idx), sn); }
int LB_GetSerNo_Addr(int addr, char *sn) { return serNo(byAddr(addr), sn); }
static int model(Sensor *s, MODEL_NUMBER *mn) { if (!s) return -1; *mn = s->model; return 1; }
int LB_GetModelNumber_SN(const char *sn, MODEL_NUMBER *mn) { return model(bySN(sn), mn); }
int LB_GetModelNumber_Idx(int idx, MODEL_NUMBER *mn) { return model(byIdx(idx), mn); }
int LB_GetModelNumber_Addr(int addr, MODEL_NUMBER *mn) { return model(byAddr(addr), mn); }
int LB_GetFirmwareVersion(int addr, char *buf, int bufLen)
{
    if (!byAddr(addr) || bufLen < 5) return -1;
    strcpy(buf, "1.00");
    return 4;
}
int LB_DriverVersion(void) { return 1; }
int LB_BlinkLED_Idx(int idx) { return byIdx(idx) ? 1 : -1; }
int LB_BlinkLED_Addr(int addr) { return byAddr(addr) ? 1 : -1; }
int LB_BlinkLED_SN(const char *sn) { return bySN(sn) ? 1 : -1; }
int LB_IsSensorConnected_SN(const char *sn) { return bySN(sn) ? 1 : 0; }
int LB_IsSensorConnected_Addr(int addr) { return byAddr(addr) ? 1 : 0; }
int LB_GetCalDueDate(const char *sn, int *year, int *month, int *day)
{
    Sensor *s = bySN(sn);
    if (!s) return -1;
    *year = s->calY; *month = s->calM; *day = s->calD;
    return 1;
}
int LB_SetCalDueDate(const char *sn, int year, int month, int day)
{
    Sensor *s = bySN(sn);
    if (!s || !s->init) return -1;
    s->calY = year; s->calM = month; s->calD = day;
    return 1;
}

/* ---- options: the sensor's identity, the same plain defaults for every sensor ---- */
static int opt(const char *sn, FEATURE_STATE *o, FEATURE_STATE v) { if (!bySN(sn)) return -1; *o = v; return 1; }
int LB_GetFilterOpt(const char *sn, FEATURE_STATE *o) { return opt(sn, o, ST_ON); }
int LB_GetTriggerOpt(const char *sn, FEATURE_STATE *o) { return opt(sn, o, ST_ON); }
int LB_GetRecorderOutOption(const char *sn, FEATURE_STATE *o) { return opt(sn, o, ST_ON); }
int LB_GetCalAndWtyOption(const char *sn, FEATURE_STATE *o) { return opt(sn, o, ST_OFF); }
int LB_GetBestMatchOpt(const char *sn, FEATURE_STATE *o) { return opt(sn, o, ST_OFF); }
int LB_GetConnectorOption(const char *sn, CONN_TYPES *c) { if (!bySN(sn)) return -1; *c = N_TYPE; return 1; }
static int optDate(const char *sn, int *y, int *m, int *d) { if (!bySN(sn)) return -1; *y = 30; *m = 12; *d = 31; return 1; }
int LB_GetCalOptExpDate(const char *sn, int *y, int *m, int *d) { return optDate(sn, y, m, d); }
int LB_GetWtyOptExpDate(const char *sn, int *y, int *m, int *d) { return optDate(sn, y, m, d); }

/* ---- factory password setters: no password is known here, so always refused ---- */
int LB_SetModelNumber(const char *sn, int password, MODEL_NUMBER mn) { (void)sn; (void)password; (void)mn; return -1; }
int LB_SetSerialNumber(int idx, int password, const char *newSn) { (void)idx; (void)password; (void)newSn; return -1; }

/* ---- initialization ---- */
static int setInit(Sensor *s, int v) { if (!s) return -1; s->init = v; return 1; }
int LB_InitializeSensor_Idx(int idx) { return setInit(byIdx(idx), 1); }
int LB_InitializeSensor_Addr(int addr) { return setInit(byAddr(addr), 1); }
int LB_InitializeSensor_SN(const char *sn) { return setInit(bySN(sn), 1); }
int LB_UninitializeSensor_SN(const char *sn) { return setInit(bySN(sn), 0); }
int LB_IsDeviceInUse_Idx(int idx) { Sensor *s = byIdx(idx); return s ? s->init : -1; }
int LB_IsDeviceMine_Idx(int idx) { Sensor *s = byIdx(idx); return s ? s->init : -1; }

/* ---- stored settings: Set stores (when the value is acceptable), Get returns it ---- */
static int in(int v, int first, int last) { return v >= first && v <= last; }  /* an enum's value: others are refused */
#define SG(SETF, GETF, T, F, OK) \
    int SETF(int addr, T v) { Sensor *s = byAddr(addr); if (!s || !(OK)) return -1; s->F = v; return 1; } \
    int GETF(int addr, T *v) { Sensor *s = byAddr(addr); if (!s) return -1; *v = s->F; return 1; }
SG(LB_SetFrequency, LB_GetFrequency, double, freq, 1)
SG(LB_SetMeasurementPowerUnits, LB_GetMeasurementPowerUnits, PWR_UNITS, units, in(v, DBM, DBREL))
SG(LB_SetAverages, LB_GetAverages, int, avgs, 1)
SG(LB_SetAntiAliasingEnabled, LB_GetAntiAliasingEnabled, FEATURE_STATE, aa, in(v, ST_OFF, ST_ON))
SG(LB_SetAutoPulseEnabled, LB_GetAutoPulseEnabled, FEATURE_STATE, autoPls, in(v, ST_OFF, ST_ON))
SG(LB_SetPulseCriteria, LB_GetPulseCriteria, double, crit, v > 0 && v <= 100)
SG(LB_SetDutyCycleEnabled, LB_GetDutyCycleEnabled, FEATURE_STATE, dcOn, in(v, ST_OFF, ST_ON))
SG(LB_SetDutyCyclePerCent, LB_GetDutyCyclePerCent, double, dcPct, v > 0 && v <= 100)
SG(LB_SetOffsetEnabled, LB_GetOffsetEnabled, FEATURE_STATE, offOn, in(v, ST_OFF, ST_ON))
SG(LB_SetOffset, LB_GetOffset, double, off, 1)
SG(LB_SetResponseEnabled, LB_GetResponseEnabled, FEATURE_STATE, rspOn, in(v, ST_OFF, ST_ON))
SG(LB_SetLimitEnabled, LB_GetLimitEnabled, LIMIT_STYLE, lim, in(v, LIMITS_OFF, DOUBLE_SIDED))
SG(LB_SetTTLTriggerInEnabled, LB_GetTTLTriggerInEnabled, FEATURE_STATE, ttlInOn, in(v, ST_OFF, ST_ON))
SG(LB_SetTTLTriggerInInverted, LB_GetTTLTriggerInInverted, FEATURE_STATE, ttlInInv, in(v, ST_OFF, ST_ON))
SG(LB_SetTTLTriggerInTimeOut, LB_GetTTLTriggerInTimeOut, int, ttlInTo, 1)
SG(LB_SetTTLTriggerOutEnabled, LB_GetTTLTriggerOutEnabled, FEATURE_STATE, ttlOutOn, in(v, ST_OFF, ST_ON))
SG(LB_SetTTLTriggerOutInverted, LB_GetTTLTriggerOutInverted, FEATURE_STATE, ttlOutInv, in(v, ST_OFF, ST_ON))
SG(LB_SetRecorderOutEnabled, LB_GetRecorderOutEnabled, FEATURE_STATE, recOn, in(v, ST_OFF, ST_ON))
SG(PP_SetTraceAvgs, PP_GetTraceAvgs, int, trAvgs, 1)
SG(PP_SetAvgMode, PP_GetAvgMode, AVG_MODE, avgMode, in(v, AVG_OFF, AVG_ON))
SG(PP_SetTriggerLevel, PP_GetTriggerLevel, double, trigLvl, 1)
SG(PP_SetTriggerSoure, PP_GetTriggerSoure, TRIGGER_SOURCE, trigSrc, in(v, INT_AUTO_LEVEL, EXT_TTL))
SG(PP_SetFilter, PP_GetFilter, FLT_CO_FREQ, flt, in(v, FLT_UNK, FLT_10MHZ))
SG(PP_SetPoles, PP_GetPoles, FLT_POLES, poles, in(v, ONE_POLE, TWO_POLE))
SG(PP_SetSweepDelay, PP_GetSweepDelay, int, swDly, v >= 0)
SG(PP_SetSweepDelayMode, PP_GetSweepDelayMode, int, swDlyMode, in(v, 0, 1))
SG(PP_SetSweepTime, PP_GetSweepTime, int, swTime, v > 0)
SG(PP_SetTriggerOut, PP_GetTriggerOut, TRIGGER_OUT_MODE, trigOut, in(v, TRG_OUT_DISABLED, TRG_OUT_ENABLED))
SG(PP_SetTimeOut, PP_GetTimeOut, int, tmo, 1)
SG(PP_SetAutoTimeOutMode, PP_GetAutoTimeOutMode, FEATURE_STATE, autoTmo, in(v, ST_OFF, ST_ON))
SG(PP_SetMeasurementThreshold, PP_GetMeasurementThreshold, double, thresh, 1)

int LB_SetCWReference(int addr, double ref, PWR_UNITS units)
{
    Sensor *s = byAddr(addr);
    if (!s || !in(units, DBM, DBREL)) return -1;
    s->cwRef = ref; s->cwRefU = units;
    return 1;
}
int LB_GetCWReference(int addr, double *ref, PWR_UNITS *units)
{
    Sensor *s = byAddr(addr);
    if (!s) return -1;
    *ref = s->cwRef; *units = s->cwRefU;
    return 1;
}
int LB_SetPulseReference(int addr, double pulseRef, double peakRef, double avgRef, double dcRef, PWR_UNITS units)
{
    Sensor *s = byAddr(addr);
    if (!s || !in(units, DBM, DBREL)) return -1;
    s->plsRef = pulseRef; s->pkRef = peakRef; s->avgRef = avgRef; s->dcRef = dcRef; s->plsRefU = units;
    return 1;
}
int LB_GetPulseReference(int addr, double *pulseRef, double *peakRef, double *avgRef, double *dcRef, PWR_UNITS *units)
{
    Sensor *s = byAddr(addr);
    if (!s) return -1;
    *pulseRef = s->plsRef; *peakRef = s->pkRef; *avgRef = s->avgRef; *dcRef = s->dcRef; *units = s->plsRefU;
    return 1;
}
int LB_SetResponse(int addr, ResponsePoints *pts, int count)
{
    Sensor *s = byAddr(addr);
    if (!s || count < 1 || count > MAXRSP) return -1;
    memcpy(s->rsp, pts, count * sizeof *pts); s->nRsp = count;
    return 1;
}
int LB_GetResponse(int addr, ResponsePoints *pts, int *count)
{
    Sensor *s = byAddr(addr);
    if (!s) return -1;
    if (*count > s->nRsp) *count = s->nRsp;
    memcpy(pts, s->rsp, *count * sizeof *pts);
    return 1;
}
int LB_SetSingleSidedLimit(int addr, double limit, PWR_UNITS units, SS_RULE rule)
{
    Sensor *s = byAddr(addr);
    if (!s || !in(units, DBM, DBREL) || !in(rule, PASS_LT, PASS_GTE)) return -1;
    s->ssLim = limit; s->ssU = units; s->ssRule = rule;
    return 1;
}
int LB_GetSingleSidedLimit(int addr, double *limit, PWR_UNITS *units, SS_RULE *rule)
{
    Sensor *s = byAddr(addr);
    if (!s) return -1;
    *limit = s->ssLim; *units = s->ssU; *rule = s->ssRule;
    return 1;
}
int LB_SetDoubleSidedLimit(int addr, double lower, double upper, PWR_UNITS units, DS_RULE rule)
{
    Sensor *s = byAddr(addr);
    if (!s || !in(units, DBM, DBREL) || !in(rule, PASS_BETWEEN_EXC, PASS_OUTSIDE_INC)) return -1;
    s->dsLo = lower; s->dsHi = upper; s->dsU = units; s->dsRule = rule;
    return 1;
}
int LB_GetDoubleSidedLimit(int addr, double *lower, double *upper, PWR_UNITS *units, DS_RULE *rule)
{
    Sensor *s = byAddr(addr);
    if (!s) return -1;
    *lower = s->dsLo; *upper = s->dsHi; *units = s->dsU; *rule = s->dsRule;
    return 1;
}
int LB_SetRecorderOutSetup(int addr, double level0V, double level1V, PWR_UNITS units)
{
    Sensor *s = byAddr(addr);
    if (!s || !in(units, DBM, DBREL)) return -1;
    s->rec0 = level0V; s->rec1 = level1V; s->recU = units;
    return 1;
}
int LB_GetRecorderOutSetup(int addr, double *level0V, double *level1V, PWR_UNITS *units)
{
    Sensor *s = byAddr(addr);
    if (!s) return -1;
    *level0V = s->rec0; *level1V = s->rec1; *units = s->recU;
    return 1;
}

/* ---- measurements ---- */
int LB_MeasureCW_PF(int addr, double *cw, PASS_FAIL_RESULT *pf)
{
    Sensor *s = ready(addr);
    Meas m;
    double d;
    if (!s) return -1;
    measure(s, &m);
    d = s->dcOn ? m.pls : m.avg;
    *cw = toUnits(d, s->units, toDbm(s->cwRef, s->cwRefU));
    if (pf) *pf = judge(s, d);
    return 1;
}
int LB_MeasureCW(int addr, double *cw) { return LB_MeasureCW_PF(addr, cw, NULL); }
int LB_MeasurePulse_PF(int addr, double *pulse, double *peak, double *avg, double *dutyCycle, PASS_FAIL_RESULT *pf)
{
    Sensor *s = ready(addr);
    Meas m;
    if (!s) return -1;
    measure(s, &m);
    *pulse = toUnits(m.pls, s->units, toDbm(s->plsRef, s->plsRefU));
    *peak = toUnits(m.pk, s->units, toDbm(s->pkRef, s->plsRefU));
    *avg = toUnits(m.avg, s->units, toDbm(s->avgRef, s->plsRefU));
    *dutyCycle = m.dc;
    if (pf) *pf = judge(s, m.pls);
    return 1;
}
int LB_MeasurePulse(int addr, double *pulse, double *peak, double *avg, double *dutyCycle)
{
    return LB_MeasurePulse_PF(addr, pulse, peak, avg, dutyCycle, NULL);
}
int LB_MeasureBurst_DBM(int addr, int delayUs, int timeUs, int trigExt, double *peak, double *avg, double *min)
{
    Sensor *s = ready(addr);
    double step, sum = 0, pk = 0, mn = 1e300, p, c;
    int i, n;
    (void)trigExt;      /* the simulated trigger is the pulse's rising edge either way */
    if (!s || timeUs <= 0) return -1;
    step = timeUs / 20000.0 > 0.01 ? timeUs / 20000.0 : 0.01;
    n = (int)(timeUs / step);
    for (i = 0; i < n; i++) {
        p = sigW(s, delayUs + (i + 0.5) * step);
        sum += p;
        if (p > pk) pk = p;
        if (p < mn) mn = p;
    }
    c = corr(s);
    *peak = dbm(pk) + c; *avg = dbm(sum / n) + c; *min = dbm(mn) + c;
    return 1;
}

/* ---- diagnostics ---- */
int LB_DiagCW(int addr, int numAvgs, double *avgW, double *avgNoCorrW, double *freqHiHz, double *freqLoHz,
              double *peakDbm, double *minDbm, double *txSensW, double *freqStdDevHiHz, double *freqStdDevLoHz,
              double *freqStdDevDiffHz, double *tempC, double *tempF)
{
    Sensor *s = ready(addr);
    Meas m;
    double c;
    (void)numAvgs;
    if (!s) return -1;
    measure(s, &m);
    c = corr(s);
    *avgW = lin(m.avg); *avgNoCorrW = lin(m.avg - c); *freqHiHz = *freqLoHz = s->freq;
    *peakDbm = m.pk; *minDbm = m.min; *txSensW = lin(m.min - c);
    *freqStdDevHiHz = *freqStdDevLoHz = *freqStdDevDiffHz = 0;
    *tempC = 25; *tempF = 77;
    return 1;
}
/* raw buffers in counts: temperatures in 0.01 degC; low speed = one period in 126 averaged bins,
 * high speed = 126 samples 0.2 us apart from the trigger; powers in nW */
int LB_DiagGetRawBuff(int addr, double *lsTemp, double *lsPwr, double *hsTemp, double *hsPwr)
{
    Sensor *s = ready(addr);
    int i, j;
    if (!s) return -1;
    lsTemp[0] = lsTemp[1] = hsTemp[0] = hsTemp[1] = 2500;
    for (i = 0; i < 126; i++) {
        for (lsPwr[i] = 0, j = 0; j < 100; j++) lsPwr[i] += sigW(s, (i + j / 100.0) * PER / 126) * 1e7;
        hsPwr[i] = sigW(s, i * 0.2) * 1e9;
    }
    return 1;
}
int LB_DiagStoreCoeff(int addr) { return ready(addr) ? 1 : -1; }

/* ---- traces ---- */
int PP_GetTraceLength(int addr) { return byAddr(addr) ? NTR : -1; }
int PP_GetTrace(int addr, double *trace, int maxPts, int *numPts)
{
    Sensor *s = ready(addr);
    double c;
    int i;
    if (!s || maxPts < 1) return -1;
    c = corr(s);
    s->trT0 = s->swDlyMode ? s->swDly : 0; s->trDt = (double)s->swTime / NTR; s->nTr = NTR;
    for (i = 0; i < NTR; i++) s->tr[i] = dbm(sigW(s, s->trT0 + i * s->trDt)) + c;
    *numPts = maxPts < NTR ? maxPts : NTR;
    memcpy(trace, s->tr, *numPts * sizeof *trace);
    return *numPts;
}
int PP_CurrTrace2AnalysisTrace(int addr, double *buf, int maxPts)
{
    Sensor *s = byAddr(addr);
    if (!s || !s->nTr) return -1;
    memcpy(s->an, s->tr, sizeof s->an); s->nAn = s->nTr; s->anT0 = s->trT0; s->anDt = s->trDt;
    if (buf && maxPts > 0) memcpy(buf, s->an, (maxPts < s->nAn ? maxPts : s->nAn) * sizeof *buf);
    return s->nAn;
}
int PP_GetAnalysisTraceLength(int addr) { Sensor *s = byAddr(addr); return s && s->nAn ? s->nAn : -1; }

/* statistics of n points in dBm: average, pulse (points >= criteria % of the highest), peak */
static void stats(const Sensor *s, const double *t, int n, double *avg, double *pls, double *pk)
{
    double sum = 0, psum = 0, mx = -1e300;
    int i, np = 0;
    for (i = 0; i < n; i++) { sum += lin(t[i]); if (t[i] > mx) mx = t[i]; }
    for (i = 0; i < n; i++) if (lin(t[i]) >= s->crit / 100 * lin(mx)) { psum += lin(t[i]); np++; }
    *avg = dbm(sum / n); *pls = dbm(psum / np); *pk = mx;
}
static int trStat(int addr, double *v, int which)
{
    Sensor *s = byAddr(addr);
    double a, p, k;
    if (!s || !s->nTr) return 0;
    stats(s, s->tr, s->nTr, &a, &p, &k);
    *v = which == 0 ? a : which == 1 ? p : which == 2 ? k : k - a;
    return 1;
}
int PP_GetTraceAvgPower(int addr, double *dBm) { return trStat(addr, dBm, 0); }
int PP_GetTracePulsePower(int addr, double *dBm) { return trStat(addr, dBm, 1); }
int PP_GetTracePkPwr(int addr, double *dBm) { return trStat(addr, dBm, 2); }
int PP_GetTraceCrestFactor(int addr, double *dB) { return trStat(addr, dB, 3); }

/* ---- analysis trace ---- */
static int peaks(const Sensor *s, int *pk)         /* peak positions in trace order; returns count */
{
    const double *a = s->an;
    double mx = -1e300, lvl;
    int i = 0, n = 0, st, best;
    for (i = 0; i < s->nAn; i++) if (a[i] > mx) mx = a[i];
    lvl = mx + 10 * log10(s->crit / 100);
    for (i = 0; i < s->nAn;) {
        if (a[i] <= s->thresh || a[i] < lvl) { i++; continue; }
        for (st = best = i; i < s->nAn && a[i] > s->thresh && a[i] >= lvl; i++) if (a[i] > a[best]) best = i;
        if (st > 0) pk[n++] = best;
    }
    return n;
}
static int getPeaks(int addr, Peak *out, int maxPks, int *count, int byVal)
{
    Sensor *s = byAddr(addr);
    int pk[NTR], n, i, j, t;
    if (!s || !s->nAn) return -1;
    n = peaks(s, pk);
    if (byVal)
        for (i = 1; i < n; i++)
            for (j = i; j > 0 && s->an[pk[j]] > s->an[pk[j - 1]]; j--) { t = pk[j]; pk[j] = pk[j - 1]; pk[j - 1] = t; }
    for (i = 0; i < n && i < maxPks; i++) { out[i].trIdx = pk[i]; out[i].value = s->an[pk[i]]; }
    *count = i;
    return 1;
}
int PP_GetPeaks_Idx(int addr, Peak *peaks, int maxPks, int *count) { return getPeaks(addr, peaks, maxPks, count, 0); }
int PP_GetPeaks_Val(int addr, Peak *peaks, int maxPks, int *count) { return getPeaks(addr, peaks, maxPks, count, 1); }

static Marker *mkr(int addr, int m, Sensor **sp)   /* a marker on an analysis trace */
{
    Sensor *s = byAddr(addr);
    *sp = s;
    return s && s->nAn && m >= 0 && m < NMKR ? &s->mk[m] : NULL;
}
int PP_SetMarkerMode(int addr, int m, MARKER_MODE mode)
{
    Sensor *s = byAddr(addr);
    if (!s || m < 0 || m >= NMKR || !in(mode, MKR_OFF, DELTA_MKR)) return -1;
    s->mk[m].mode = mode;
    return 1;
}
int PP_GetMarkerMode(int addr, int m, MARKER_MODE *mode)
{
    Sensor *s = byAddr(addr);
    if (!s || m < 0 || m >= NMKR) return -1;
    *mode = s->mk[m].mode;
    return 1;
}
static int place(Marker *k, int pos)               /* a marker that is placed is on */
{
    k->pos = pos;
    if (k->mode == MKR_OFF) k->mode = NORMAL_MKR;
    return pos;
}
enum { TO_PK, TO_LOW, HIGHER, LOWER, FIRST, LAST, PREV, NEXT };
static int move(int addr, int m, int how)
{
    Sensor *s;
    Marker *k = mkr(addr, m, &s);
    int pk[NTR], n, i, p, b = -1;
    double v, a;
    if (!k) return -1;
    n = peaks(s, pk);
    a = s->an[k->pos];
    for (i = 0; i < n; i++) {
        p = pk[i]; v = s->an[p];
        switch (how) {
        case TO_PK: if (b < 0 || v > s->an[b]) b = p; break;
        case TO_LOW: if (b < 0 || v < s->an[b]) b = p; break;
        case HIGHER: if (v > a && (b < 0 || v < s->an[b])) b = p; break;
        case LOWER: if (v < a && (b < 0 || v > s->an[b])) b = p; break;
        case FIRST: if (b < 0) b = p; break;
        case LAST: b = p; break;
        case PREV: if (p < k->pos) b = p; break;
        case NEXT: if (p > k->pos && b < 0) b = p; break;
        }
    }
    return b < 0 ? -1 : place(k, b);
}
int PP_MarkerToPk(int addr, int m) { return move(addr, m, TO_PK); }
int PP_MarkerToLowestPk(int addr, int m) { return move(addr, m, TO_LOW); }
int PP_MarkerPkHigher(int addr, int m) { return move(addr, m, HIGHER); }
int PP_MarkerPkLower(int addr, int m) { return move(addr, m, LOWER); }
int PP_MarkerToFirstPk(int addr, int m) { return move(addr, m, FIRST); }
int PP_MarkerToLastPk(int addr, int m) { return move(addr, m, LAST); }
int PP_MarkerPrevPk(int addr, int m) { return move(addr, m, PREV); }
int PP_MarkerNextPk(int addr, int m) { return move(addr, m, NEXT); }

int PP_GetMarkerAmp(int addr, int m, double *dBm)
{
    Sensor *s;
    Marker *k = mkr(addr, m, &s);
    if (!k) return -1;
    *dBm = s->an[k->pos];
    return 1;
}
int PP_SetMarkerPosition(int addr, int m, int pos)
{
    Sensor *s;
    Marker *k = mkr(addr, m, &s);
    if (!k || pos < 0 || pos >= s->nAn) return -1;
    place(k, pos);
    return 1;
}
int PP_GetMarkerPosition(int addr, int m, int *pos)
{
    Sensor *s;
    Marker *k = mkr(addr, m, &s);
    if (!k) return -1;
    *pos = k->pos;
    return 1;
}
int PP_SetMarkerPositionTime(int addr, int m, double us)
{
    Sensor *s;
    Marker *k = mkr(addr, m, &s);
    return k ? PP_SetMarkerPosition(addr, m, (int)lround((us - s->anT0) / s->anDt)) : -1;
}
int PP_GetMarkerPositionTime(int addr, int m, double *us)
{
    Sensor *s;
    Marker *k = mkr(addr, m, &s);
    if (!k) return -1;
    *us = s->anT0 + k->pos * s->anDt;
    return 1;
}
static Marker *delta(int addr, int m, Sensor **sp) { Marker *k = mkr(addr, m, sp); return k && k->mode == DELTA_MKR ? k : NULL; }
int PP_SetMarkerDeltaTime(int addr, int m, double us)
{
    Sensor *s;
    Marker *k = delta(addr, m, &s);
    if (!k) return -1;
    k->dly = us;
    return 1;
}
int PP_GetMarkerDeltaTime(int addr, int m, double *us)
{
    Sensor *s;
    Marker *k = delta(addr, m, &s);
    if (!k) return -1;
    *us = lround(k->dly / s->anDt) * s->anDt;
    return 1;
}
int PP_GetMarkerDeltaAmp(int addr, int m, double *dB)
{
    Sensor *s;
    Marker *k = delta(addr, m, &s);
    int p;
    if (!k) return -1;
    p = k->pos + (int)lround(k->dly / s->anDt);
    if (p < 0 || p >= s->nAn) return -1;
    *dB = s->an[p] - s->an[k->pos];
    return 1;
}
int PP_MarkerPosIsValid(int addr, int m, int *isValid)
{
    Sensor *s = byAddr(addr);
    if (!s || m < 0 || m >= NMKR) return -1;
    *isValid = s->nAn && s->mk[m].mode != MKR_OFF && s->mk[m].pos < s->nAn;
    return 1;
}

static int edges(int addr, double levelDb, int *l, int *r)  /* first pulse, at levelDb below its peak */
{
    Sensor *s = byAddr(addr);
    int pk[NTR];
    double lvl;
    if (!s || !s->nAn || !peaks(s, pk)) return -1;
    lvl = s->an[pk[0]] - levelDb;
    for (*l = pk[0]; *l > 0 && s->an[*l - 1] >= lvl; (*l)--);
    for (*r = pk[0]; *r < s->nAn - 1 && s->an[*r + 1] >= lvl; (*r)++);
    return 1;
}
int PP_GetPulseEdgesPosition(int addr, int levelDb, int *leftPos, int *rightPos)
{
    return edges(addr, levelDb, leftPos, rightPos);
}
int PP_GetPulseEdgesTime(int addr, double levelDb, double *leftUs, double *rightUs)
{
    int l, r;
    Sensor *s = byAddr(addr);
    if (edges(addr, levelDb, &l, &r) < 0) return -1;
    *leftUs = s->anT0 + l * s->anDt; *rightUs = s->anT0 + r * s->anDt;
    return 1;
}
static int gate(int addr, int g, double *v, int over)
{
    Sensor *s = byAddr(addr);
    double a, p, k;
    if (!s || !s->nAn || g != 0) return -1;
    stats(s, s->an, s->nAn, &a, &p, &k);
    *v = over ? k - p : p;
    return 1;
}
int PP_GetGateOverShoot(int addr, int g, double *dB) { return gate(addr, g, dB, 1); }
int PP_GetGatePulsePower(int addr, int g, double *dBm) { return gate(addr, g, dBm, 0); }
