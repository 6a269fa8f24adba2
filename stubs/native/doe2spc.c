/* Stand-in for Engage_SPC\DOE2SPC.dll, the building-simulation engine (not rebuilt): keeps the building
   data the program sets, keyed by component:parameter, occurrence and instance, with defaults; serves the
   symbol lists and building-shell names from its data file doe2spc.dat (beside this library); writes and
   reopens the project file; reports progress; computes the three runs' end-use results from the stored
   inputs with a plain formula. Structure layouts follow Base/Interop.vb and EngageEngine/SPC_AnalInp.vb. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>
#include <sys/stat.h>

typedef struct { char sCompParam[64]; int iCompOccur, iDBInstance, iStatus, IDataType, lData; float fData;
  char sData[256], sRule[64]; int iGetStatus, iAddCommas, iDecPrecision; } BDBaseIO;
typedef struct { int iValue; char sString[96]; } Sym;
typedef struct { char sCompParam[64]; int iCompOccur, iDBInstance, iNumSymbols; Sym aSymbols[80]; } SymArray;
typedef struct { char sProjectName[80], sProgVer[32], sApplicationPath[256], sBDBase[260], sUserDflts[260],
  sRules[260], sStdD2Dir[256], sStdLib[260], sStdRuleset[260], sStdVer[64], sRfgD2Dir[256], sRfgLib[260],
  sRfgRuleset[260], sRfgVer[64], sSuffix[10], sPrototypePath[256], sWeatherPath[256], sRateDir[256],
  sProcessingPath[256], sProjectPathAndFile[256], sLog[260], sCSV[260], sCaption[64];
  int dwColor, iMeasureAnalysisType, iDebugOutput, iStorageOption; } ProjectData;
typedef struct { char sRunAcronym[20], sCommonUnit[64], sMeasureFuel[4]; float fReportArea, fCommonUnitDiv,
  fBaseElecUse, fBaseGasUse, fBaseElecDem, fBaseImpElecUse, fBaseImpGasUse, fBaseImpElecDem,
  fCodeElecUse, fCodeGasUse, fCodeElecDem, fCodeImpElecUse, fCodeImpGasUse, fCodeImpElecDem; } MsrResults;
typedef struct { float e[13]; } Elec; /* all, lighting, task, misc, heat, cool, rejection, pumps, fans, refrig, HP suppl., DHW, exterior */
typedef struct { float g[6]; } Gas;   /* all, misc, heat, cool, DHW, exterior */
typedef struct { Elec energy, peak, noncoin; Gas gas; } RunDetails;
typedef struct { float lMeasure; RunDetails run[3]; } ResultDetails;
typedef struct { int iCancelAnalysis, iPercentComplete; char sCurrentStep[80]; } Progress;
typedef struct { char sProgVer[32], sBDBase[260], sUserDflts[260], sRules[260], sStdD2Dir[256], sStdLib[260],
  sStdRuleset[260], sStdVer[64], sRfgD2Dir[256], sRfgLib[260], sRfgRuleset[260], sRfgVer[64], sPrototypePath[256],
  sWeatherPath[256], sRateDir[256], sLog[260], sCSV[260], sCaption[64], sProcessingPath[256], sHourlyCSV[260];
  int iMeasureAnalysisType, iAnalDOE2Ver, iRegion, iBuildingType, iVintage, iAllowHVACResize, iMeasure,
  iRptCodeBaseline, iSizingRunReqd, iHVACSizesSpecified, iResizeAllHVAC, iCodeBaselineFlag, iSimulateMeasure,
  iStorageOption, iNumErrors, iLastMsrAnalysisStep, iDebugOutput; char sPrototypeFile[256], sWeatherFile[256], sRunAcronym[16]; } MsrAnalInps;
typedef struct { int iNumUnits; float fUnitSize; int iBaselineHVACType; float fBaselineEff, fBaselineHeatEff; int iBaselineEconType;
  float fProposedEff, fProposedHeatEff; int iProposedEconType, iOnTime[7], iOffTime[7]; float fBuildingSize; int iNumFloors;
  float fSecBuildingSize; int iSecNumFloors; float fAreaServed; int iMotorSpeed, iMotorEnclosure, iTowerFanType, iElecResistHeat,
  iCustomProfile, iPeakOnTime[7], iPeakOffTime[7]; float fNonPeakLevel[7], fStaticPressure, fAirflow; int iExemptFromT24Econ;
  void *pAdditionalData; } SPCAnalInps;
_Static_assert(sizeof(BDBaseIO) == 420 && sizeof(SymArray) == 8076 && sizeof(ProjectData) == 4720, "layout");
_Static_assert(sizeof(MsrResults) == 144 && sizeof(ResultDetails) == 544 && sizeof(Progress) == 88, "layout");
_Static_assert(sizeof(MsrAnalInps) == 4956 && sizeof(SPCAnalInps) == 232 + sizeof(void *), "layout");

/* One value (stored, or a default when occ/inst is -1 = any), one symbol, one result-input line. */
typedef struct { char key[64]; int occ, inst, type, status, l; float f; char s[256]; } Val;
typedef struct { char key[64]; int v; char t[96]; } SymE;
typedef struct { char key[64]; int inst, run; char dir; float ref; char area[64]; float scale; int msr; } Eff;
static Val *store, *dflt; static SymE *syms, *names; static Eff *effs;
static int nstore, ndflt, nsyms, nnames, neffs, loaded, initialised;
static ProjectData project; static ResultDetails details; static MsrResults summary; static int have_results;
static volatile Progress progress; static MsrResults d2results; static volatile int d2running, d2done;

#define GROW(a, n) (a = realloc(a, (n + 1) * sizeof *a), &a[n++])
static void cpy(char *d, const char *s, size_t n) { snprintf(d, n, "%s", s ? s : ""); }
static void unix_path(char *d, const char *s, size_t n) { cpy(d, s, n); for (; *d; d++) if (*d == '\\') *d = '/'; }
static void mkdirs(const char *path) /* creates every folder above path's last '/' */
{ char p[512]; cpy(p, path, sizeof p); for (char *c = p + 1; *c; c++) if (*c == '/') { *c = 0; mkdir(p, 0777); *c = '/'; } }

static void fill(Val *v, int type, int l, float f, const char *s)
{ v->type = type; v->l = type == 3 ? atoi(s) : type == 1 ? (int)(f + (f < 0 ? -.5f : .5f)) : l;
  v->f = type == 3 ? (float)atof(s) : type == 1 ? f : (float)l;
  if (type == 3) cpy(v->s, s, sizeof v->s); else if (type == 1) snprintf(v->s, sizeof v->s, "%g", f); else snprintf(v->s, sizeof v->s, "%d", l); }

static void load_data(void)
{ Dl_info info; char path[512], line[512]; FILE *f;
  if (loaded++ || !dladdr((void *)load_data, &info)) return;
  cpy(path, info.dli_fname, sizeof path); char *sl = strrchr(path, '/'); strcpy(sl ? sl + 1 : path, "doe2spc.dat");
  if (!(f = fopen(path, "r"))) return;
  while (fgets(line, sizeof line, f)) {
    char *p[9] = {0}; int n = 0; line[strcspn(line, "\r\n")] = 0;
    for (char *c = line; n < 9 && c; n++) { p[n] = c; c = strchr(c, '|'); if (c) *c++ = 0; }
    if (n < 4 || line[1]) continue;
    if (*line == 'D' && n >= 5) { Val *v = GROW(dflt, ndflt); memset(v, 0, sizeof *v); cpy(v->key, p[1], 64);
      v->occ = -1; v->inst = *p[2] == '*' ? -1 : atoi(p[2]); v->status = 2; fill(v, atoi(p[3]), atoi(p[4]), (float)atof(p[4]), p[4]); }
    else if (*line == 'S' || *line == 'N') { SymE *s = *line == 'S' ? GROW(syms, nsyms) : GROW(names, nnames);
      cpy(s->key, p[1], 64); s->v = atoi(p[2]); cpy(s->t, p[3], 96); }
    else if (*line == 'E' && n >= 6) { Eff *e = GROW(effs, neffs); cpy(e->key, p[1], 64); e->inst = atoi(p[2]);
      e->run = atoi(p[3]); e->dir = *p[4]; e->ref = (float)atof(p[5]); cpy(e->area, p[6], 64); e->scale = p[7] ? (float)atof(p[7]) : 1; e->msr = p[8] ? atoi(p[8]) : 0; } }
  fclose(f); }

static Val *find(Val *a, int n, const char *key, int occ, int inst)
{ for (int i = 0; i < n; i++) if ((a[i].occ == occ || a[i].occ < 0) && (a[i].inst == inst || a[i].inst < 0) && !strcmp(a[i].key, key)) return &a[i];
  return NULL; }
static float num(const char *key, int occ, int inst);
/* Over n table rows (side X or R, or V for the motors): sum of count * size (size 1 without one), and in *w the
   same sum weighted by the weight column. */
static float tally(char side, const char *count, const char *size, const char *weight, int n, float *w)
{ char k[64]; float s = 0, t; *w = 0;
  for (int i = 0; i < n; i++) { snprintf(k, 64, count, side); t = num(k, 0, i);
    if (size) { snprintf(k, 64, size, side); t *= num(k, 0, i); }
    snprintf(k, 64, weight, side); s += t; *w += t * num(k, 0, i); }
  return s; }
static Val *derived(const char *key, float f) { static Val all; cpy(all.key, key, 64); all.status = 4; fill(&all, 1, 0, f, ""); return &all; }
static Val *value(const char *key, int occ, int inst) /* X/RAllU_OverallCap and _ClEff: summed from the units; VMtr_CountSum and _HPxCntSum: from the motor table; MaxMeasureArea: the building's area */
{ float sum, w;
  if (!strcmp(key, "DEERProto:MaxMeasureArea")) return derived(key, num("DEERProto:SPCInp_BldgSize", 0, 0) + num("DEERProto:SPCInp_SecBldgSize", 0, 0));
  if (!strncmp(key, "DEERProto:VMtr_", 15) && strstr(key, "Sum")) { sum = tally('V', "DEERProto:%cMtr_Count", NULL, "DEERProto:%cMtr_HP", 20, &w);
    return derived(key, key[15] == 'C' ? sum : w); }
  if (!strncmp(key, "DEERProto:", 10) && strchr("XR", key[10]) && (!strcmp(key + 11, "AllU_OverallCap") || !strcmp(key + 11, "AllU_ClEff"))) {
    sum = tally(key[10], "DEERProto:%cUnit_Count", "DEERProto:%cUnit_ClSize", "DEERProto:%cUnit_ClEff", 15, &w);
    if (sum > 0) return derived(key, key[16] == 'O' ? sum : w / sum); }
  Val *v = find(store, nstore, key, occ, inst); if (v) return v;
  for (int i = 0; i < ndflt; i++) if (dflt[i].inst == inst && !strcmp(dflt[i].key, key)) return &dflt[i];
  return find(dflt, ndflt, key, -1, -1); }
static const char *symtext(const char *key, int v)
{ for (int i = 0; i < nsyms; i++) if (syms[i].v == v && !strcmp(syms[i].key, key)) return syms[i].t; return NULL; }
static float num(const char *key, int occ, int inst) { Val *v = value(key, occ, inst); return v ? v->f : 0; }

int SPCAPI_CleanupProject(void) { initialised = have_results = 0; nstore = 0; return 0; }

int SPCAPI_InitializeProject(ProjectData *pd)
{ char path[256], line[600]; FILE *f;
  if (!pd) return 1; if (initialised) return 2; if (d2running) return 3;
  load_data(); project = *pd; nstore = 0; have_results = 0; initialised = 1;
  unix_path(path, pd->sProjectPathAndFile, sizeof path);
  if ((f = fopen(path, "r"))) { /* reopen: key|occ|inst|type|status|l|f|string */
    while (fgets(line, sizeof line, f)) { char *p[8]; int n = 0; line[strcspn(line, "\r\n")] = 0;
      for (char *c = line; n < 8 && c; n++) { p[n] = c; if (n < 7 && (c = strchr(c, '|'))) *c++ = 0; }
      if (n < 8) continue; Val *v = GROW(store, nstore); cpy(v->key, p[0], 64); v->occ = atoi(p[1]); v->inst = atoi(p[2]);
      v->status = atoi(p[4]); fill(v, atoi(p[3]), atoi(p[5]), (float)atof(p[6]), p[7]); }
    fclose(f); }
  return 0; }

int SPCAPI_WriteProjectFile(const char *file) /* D2LSPC_ProjectFile: the path */
{ char path[256]; FILE *f; unix_path(path, file, sizeof path); mkdirs(path);
  if (!(f = fopen(path, "w"))) return 1;
  for (int i = 0; i < nstore; i++) { Val *v = &store[i];
    fprintf(f, "%s|%d|%d|%d|%d|%d|%.9g|%s\n", v->key, v->occ, v->inst, v->type, v->status, v->l, v->f, v->s); }
  return fclose(f) ? 1 : 0; }

int SPCAPI_LoadPrototype(ProjectData *pd)
{ char path[256]; if (!pd) return 1; if (!initialised) return 2; if (d2running) return 3;
  unix_path(path, pd->sProcessingPath, sizeof path); mkdirs(path); return 0; }

int SPCAPI_RuleProcEvalList(const char *rule) { (void)rule; return initialised ? 0 : 9; } /* rules are not evaluated */

int SPCBDB_GetData(BDBaseIO *io)
{ if (!io) return 1; if (!initialised) return 9; if (io->IDataType != 0 && io->IDataType != 1 && io->IDataType != 3) return 3;
  Val *v = value(io->sCompParam, io->iCompOccur, io->iDBInstance); const char *t;
  io->lData = v ? v->l : 0; io->fData = v ? v->f : 0; io->iGetStatus = v ? v->status : 0;
  if (io->IDataType == 3) cpy(io->sData, (!v || v->type != 3) && (t = symtext(io->sCompParam, io->lData)) ? t : v ? v->s : "", 256);
  return 0; }

int SPCBDB_SetData(BDBaseIO *io)
{ if (!io) return 1; if (!initialised) return 9; if (io->IDataType != 0 && io->IDataType != 1 && io->IDataType != 3) return 3;
  if (io->iStatus < 0 || io->iStatus > 8) return 8;
  Val *v = find(store, nstore, io->sCompParam, io->iCompOccur, io->iDBInstance);
  if (!v) { v = GROW(store, nstore); cpy(v->key, io->sCompParam, 64); v->occ = io->iCompOccur; v->inst = io->iDBInstance; }
  const char *t = io->IDataType == 0 ? symtext(io->sCompParam, io->lData) : NULL;
  fill(v, io->IDataType, io->lData, io->fData, io->sData); if (t) cpy(v->s, t, sizeof v->s);
  v->status = io->iStatus; return 0; }

int SPCBDB_SetDataDefault(BDBaseIO *io)
{ if (!io) return 1; if (!initialised) return 9; if (io->iStatus < 0 || io->iStatus > 8) return 8;
  Val *v = find(store, nstore, io->sCompParam, io->iCompOccur, io->iDBInstance);
  if (v) *v = store[--nstore]; return 0; }

/* iNumSymbols in: the offset of the first symbol wanted; out: how many came back. 5 = more follow. */
int SPCBDB_GetSymbolArray(SymArray *a)
{ int skip, n = 0, total = 0; if (!a) return 1; if (!initialised) return 9; skip = a->iNumSymbols;
  for (int i = 0; i < nsyms; i++) if (!strcmp(syms[i].key, a->sCompParam) && total++ >= skip && n < 80) {
    a->aSymbols[n].iValue = syms[i].v; cpy(a->aSymbols[n++].sString, syms[i].t, 96); }
  if (!total && !strncmp(a->sCompParam, "ShellWiz:", 9)) /* opening and closing hours (BuildingOperations): 0 = closed, 1-24, 25 = all day */
    for (total = 26; n < 80 && skip + n < total; n++) { a->aSymbols[n].iValue = skip + n;
      if ((skip + n) % 25) snprintf(a->aSymbols[n].sString, 96, "%02d:00", skip + n); else cpy(a->aSymbols[n].sString, skip + n ? "All day" : "Closed", 96); }
  if (!total) { a->aSymbols[0].iValue = 0; cpy(a->aSymbols[0].sString, "- none -", 96); n = skip ? 0 : 1; total = 1; }
  a->iNumSymbols = n; return skip + n < total ? 5 : 0; }

int SPCBDB_GetNameArray(SymArray *a)
{ int n = 0; if (!a) return 1; if (!initialised) return 9;
  for (int i = 0; i < nnames; i++) if (!strcmp(names[i].key, a->sCompParam)) {
    if (n == 80) return 5; a->aSymbols[n].iValue = names[i].v; cpy(a->aSymbols[n++].sString, names[i].t, 96); }
  a->iNumSymbols = n; return 0; }

/* Library path: per run, the end uses of a building of the stored size, open the stored hours, scaled for
   the location; HVAC end uses follow the run's inputs (data-file 'E' lines: value/ref or ref/value, applied
   to the share of the building that an area key names, if any, times its ft2 per unit; a line that names a
   measure applies only when DEERProto:Measure holds that measure). */
static void building_run(int run, RunDetails *r)
{ static const float kwh[13] = {0, 3.6f, .2f, 3, .2f, 3, .3f, .5f, 1.5f, .3f, .05f, .2f, .4f}, hvac[13] = {0,0,0,0,1,1,1,1,1,0,1,0,0};
  float area = num("DEERProto:SPCInp_BldgSize", 0, 0) + num("DEERProto:SPCInp_SecBldgSize", 0, 0), hours = 0, g = 1;
  float c = .7f + .04f * (num("DEERProto:Location", 0, 0) - 16 * (int)(num("DEERProto:Location", 0, 0) / 16));
  for (int d = 0; d < 7; d++) { float o = num("ShellWiz:OpenSeas1", 0, d), s = num("ShellWiz:CloseSeas1", 0, d);
    if (o > 0 && (s > o || o == 25)) hours += (o == 25 ? 24 : s - o) * 52; }
  for (int i = 0; i < neffs; i++) if (effs[i].run == run && (!effs[i].msr || effs[i].msr == (int)num("DEERProto:Measure", 0, 0))) { float v = num(effs[i].key, 0, effs[i].inst);
    float w = *effs[i].area && area > 0 ? num(effs[i].area, 0, 0) * effs[i].scale / area : 1; if (w > 1) w = 1; /* share of the building the measure covers */
    if (v > 0 && effs[i].ref > 0) g *= 1 + w * ((effs[i].dir == '+' ? v / effs[i].ref : effs[i].ref / v) - 1); }
  memset(r, 0, sizeof *r);
  for (int i = 1; i < 13; i++) { float e = area * kwh[i] * (i == 12 ? 1 : hours / 3000) * (hvac[i] ? g : 1) * (i == 5 || i == 6 ? c : i == 4 || i == 10 ? 1.6f - c : 1);
    r->energy.e[i] = e; r->peak.e[i] = i == 12 || hours <= 0 ? 0 : e / (hours * .8f); r->noncoin.e[i] = i == 12 ? e / 4000 : r->peak.e[i] * 1.15f;
    r->energy.e[0] += e; r->peak.e[0] += r->peak.e[i]; r->noncoin.e[0] += r->noncoin.e[i]; }
  r->gas.g[1] = area * .02f; r->gas.g[2] = area * .25f * (1.6f - c) * g; r->gas.g[4] = area * .05f;
  r->gas.g[0] = r->gas.g[1] + r->gas.g[2] + r->gas.g[4]; }

int SPCAPI_PerformMeasureAnalysis(ProjectData *pd)
{ if (!pd) return 1; if (d2running) return 2; if (!initialised) return 7;
  static const char *steps[3] = {"Existing baseline run", "Code baseline run", "Proposed measure run"};
  for (int r = 0; r < 3; r++) { progress.iPercentComplete = 33 * r; cpy((char *)progress.sCurrentStep, steps[r], 80); building_run(r, &details.run[r]); }
  RunDetails *x = &details.run[0], *c = &details.run[1], *p = &details.run[2];
  memset(&summary, 0, sizeof summary); cpy(summary.sCommonUnit, "ft2", 64); cpy(summary.sMeasureFuel, "E", 4);
  summary.fReportArea = summary.fCommonUnitDiv = num("DEERProto:SPCInp_BldgSize", 0, 0) + num("DEERProto:SPCInp_SecBldgSize", 0, 0);
  summary.fBaseElecUse = x->energy.e[0]; summary.fBaseGasUse = x->gas.g[0]; summary.fBaseElecDem = x->peak.e[0];
  summary.fBaseImpElecUse = x->energy.e[0] - p->energy.e[0]; summary.fBaseImpGasUse = x->gas.g[0] - p->gas.g[0]; summary.fBaseImpElecDem = x->peak.e[0] - p->peak.e[0];
  summary.fCodeElecUse = c->energy.e[0]; summary.fCodeGasUse = c->gas.g[0]; summary.fCodeElecDem = c->peak.e[0];
  summary.fCodeImpElecUse = c->energy.e[0] - p->energy.e[0]; summary.fCodeImpGasUse = c->gas.g[0] - p->gas.g[0]; summary.fCodeImpElecDem = c->peak.e[0] - p->peak.e[0];
  progress.iPercentComplete = 100; cpy((char *)progress.sCurrentStep, "Analysis complete", 80); have_results = 1; return 0; }

int SPCAPI_MeasureResults(MsrResults *res, ResultDetails *det)
{ if (!res || !det) return 1; if (!have_results) return 2; *res = summary; *det = details; return 0; }

/* Program path (EngageEngine): results per common unit (ton of cooling of the modelled building);
   energy in kWh, demand in W, gas in kBtu. The cooling runs at the climate's average part load. drive: the
   run has the measure's speed drive: 1 on the chiller (measures 48, 49), whose kW/ton then falls with the
   part load; 2 on the tower fans (measure 64: NumUnits fans of UnitSize hp), which then turn at the part
   load's speed (power as its cube, less the drive's loss) instead of cycling at full speed. */
static void unit_run(const MsrAnalInps *a, const SPCAnalInps *s, float eff, float heff, int econ, int drive, float out[3])
{ float area = s->fBuildingSize + s->fSecBuildingSize, hours = 0, c = .7f + .04f * a->iRegion, load = .4f * c;
  if (area <= 0) area = s->fAreaServed;
  for (int d = 0; d < 7; d++) { int on = s->iOnTime[d], off = s->iOffTime[d]; hours += 52 * (off > on ? off - on : off < on ? off + 24 - on : 0); }
  float kwton = eff <= 0 ? 1.2f : eff < 3 ? eff : 12 / eff, fan = .35f * (s->fStaticPressure > 0 ? s->fStaticPressure / 1.5f : 1);
  float heat = 350 * 25 * (1.6f - c) / (heff > 10 ? heff / 100 : heff > 0 ? heff : .8f); /* kBtu per ton */
  float tower = a->iMeasure == 64 ? s->iNumUnits * s->fUnitSize * .746f / .9f / (area > 0 ? area / 350 : 1) : 0; /* kW per ton */
  out[0] = kwton * hours * load * (econ > 0 ? .85f : 1) * (drive == 1 ? .5f + .5f * load : 1) + fan * hours + (s->iElecResistHeat ? heat / 3.412f : 0)
    + tower * hours * (drive == 2 ? load * load * load / .95f : load);
  out[1] = s->iElecResistHeat ? 0 : heat; out[2] = (kwton * .9f * c + fan + tower) * 1000; }

/* Supply-fan speed drive (measure 51): results per motor horsepower at 75% load and the motor's efficiency;
   without a drive the fan runs at full speed, with one its speed follows the cooling load and its power the
   cube of the speed, less the drive's loss. */
static void fan_run(const MsrAnalInps *a, const SPCAnalInps *s, int vsd, float out[3])
{ float hours = 0, speed = .4f + .3f * (.7f + .04f * a->iRegion), eff = s->fBaselineEff > 1 ? s->fBaselineEff / 100 : s->fBaselineEff;
  for (int d = 0; d < 7; d++) { int on = s->iOnTime[d], off = s->iOffTime[d]; hours += 52 * (off > on ? off - on : off < on ? off + 24 - on : 0); }
  float kw = eff > 0 ? .746f * .75f / eff * (vsd ? (speed > 1 ? 1 : speed * speed * speed) / .95f : 1) : 0;
  out[0] = kw * hours; out[1] = 0; out[2] = kw * 1000; }

/* Low-SHGC windows (measure 505, the window groups in pAdditionalData, layout of SPC_BD_Fbnd.vb's SHGCInputs):
   per 100 ft2 of window, the cooling that removes the sun each group lets in (its SHGC) and the heat lost
   through its glass (its U-factor), by the climate, each group weighted by its area. */
typedef struct { int iHVACType, iBuildingTypeExt; struct { int iOrient, iBaseSrc; float fBaseU, fBaseSHGC; int iPropSrc;
  float fPropU, fPropSHGC; } g[2]; int iTotalArea, iArea[2][4]; } SHGCInps;
static void window_run(const MsrAnalInps *a, const SPCAnalInps *s, int prop, float out[3])
{ const SHGCInps *w = s->pAdditionalData; float c = .7f + .04f * a->iRegion, all = 0; memset(out, 0, 3 * sizeof *out);
  for (int i = 0; i < 2; i++) { float area = w->iArea[i][0] + w->iArea[i][1] + w->iArea[i][2] + w->iArea[i][3];
    float shgc = prop ? w->g[i].fPropSHGC : w->g[i].fBaseSHGC, u = prop ? w->g[i].fPropU : w->g[i].fBaseU; all += area;
    out[0] += area * shgc * 250 * c / 3.412f / 3; out[1] += area * u * 60 * (1.6f - c) / .8f; out[2] += area * shgc * 200 * c / 3.412f / 3; }
  for (int i = 0; i < 3; i++) out[i] = all > 0 ? out[i] * 100 / all : 0; }

int D2LVB_PerformMeasureAnalysis(MsrAnalInps *a, SPCAnalInps *s)
{ static const char *steps[3] = {"Existing baseline run", "Code baseline run", "Proposed measure run"};
  float x[3], c[3], p[3], area; MsrResults *r = &d2results;
  if (!a || !s) return 1; d2running = 1; d2done = 0; progress.iCancelAnalysis = 0;
  for (int i = 0; i < 30 && !progress.iCancelAnalysis; i++) { progress.iPercentComplete = i * 100 / 30;
    cpy((char *)progress.sCurrentStep, steps[i / 10], 80); usleep(20000); }
  if (a->iMeasure == 51) { fan_run(a, s, 0, x); fan_run(a, s, 0, c); fan_run(a, s, 1, p); }
  else if (a->iMeasure == 505 && s->pAdditionalData) { window_run(a, s, 0, x); window_run(a, s, 0, c); window_run(a, s, 1, p); } else {
  unit_run(a, s, s->fBaselineEff, s->fBaselineHeatEff, s->iBaselineEconType, 0, x);
  unit_run(a, s, (s->fBaselineEff + s->fProposedEff) / 2, (s->fBaselineHeatEff + s->fProposedHeatEff) / 2, s->iProposedEconType, 0, c);
  unit_run(a, s, s->fProposedEff, s->fProposedHeatEff, s->iProposedEconType, a->iMeasure == 48 || a->iMeasure == 49 ? 1 : a->iMeasure == 64 ? 2 : 0, p); }
  area = s->fBuildingSize + s->fSecBuildingSize; if (area <= 0) area = s->fAreaServed;
  memset(r, 0, sizeof *r); cpy(r->sRunAcronym, a->sRunAcronym, 20); cpy(r->sCommonUnit, "tons", 64); cpy(r->sMeasureFuel, "E", 4);
  r->fReportArea = area; r->fCommonUnitDiv = area / 350;
  r->fBaseElecUse = x[0]; r->fBaseGasUse = x[1]; r->fBaseElecDem = x[2];
  r->fBaseImpElecUse = x[0] - p[0]; r->fBaseImpGasUse = x[1] - p[1]; r->fBaseImpElecDem = x[2] - p[2];
  r->fCodeElecUse = c[0]; r->fCodeGasUse = c[1]; r->fCodeElecDem = c[2];
  r->fCodeImpElecUse = c[0] - p[0]; r->fCodeImpGasUse = c[1] - p[1]; r->fCodeImpElecDem = c[2] - p[2];
  cpy((char *)progress.sCurrentStep, progress.iCancelAnalysis ? "Analysis cancelled" : "Analysis complete", 80);
  progress.iPercentComplete = 100; d2done = !progress.iCancelAnalysis; d2running = 0; return 0; }

int D2LVB_MeasureAnalysisProgress(Progress *p)
{ if (!p) return 1; if (p->iCancelAnalysis) progress.iCancelAnalysis = 1;
  p->iPercentComplete = progress.iPercentComplete; cpy(p->sCurrentStep, (const char *)progress.sCurrentStep, 80); return 0; }

int D2LVB_MeasureAnalysisResults(MsrResults *r) { if (!r) return 1; if (!d2done) return 2; *r = d2results; return 0; }

int D2LVB_Cleanup(void) { d2done = 0; progress.iPercentComplete = 0; progress.iCancelAnalysis = 0; progress.sCurrentStep[0] = 0; return 0; }
