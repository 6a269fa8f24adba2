/* Stand-in for steam67.dll (steam properties for SteamTrapMeasureFuncs.flash67): computes them for real from
   the saturation equations of Wagner and Pruss (IAPWS supplementary release on saturation properties of
   ordinary water, 1992). Units: deg F, psia, Btu/lb, Btu/lb.F, lb/ft3, centipoise, ft/s; quality in percent.
   A temperature of 0 (none given) means saturation at the given pressure. */
#include <math.h>
#include <stdint.h>

#define TC 647.096
#define PC 22.064e6
#define RHOC 322.0
static double psat(double t, double *dpdt) /* Pa and Pa/K at t K */
{ static const double a[6] = {-7.85951783, 1.84408259, -11.7866497, 22.6807411, -15.9618719, 1.80122502}, e[6] = {1, 1.5, 3, 3.5, 4, 7.5};
  double tau = 1 - t / TC, s = 0, ds = 0;
  for (int i = 0; i < 6; i++) { s += a[i] * pow(tau, e[i]); ds += a[i] * e[i] * pow(tau, e[i] - 1); }
  double p = PC * exp(TC / t * s);
  *dpdt = -p / t * (log(p / PC) + ds); return p; }
static double tsat(double p) /* K at p Pa, by bisection */
{ double lo = 273.16, hi = TC, d; for (int i = 0; i < 60; i++) { double m = (lo + hi) / 2; if (psat(m, &d) < p) lo = m; else hi = m; } return (lo + hi) / 2; }
/* saturated liquid (gas = 0) or vapour (gas = 1) at t K: density kg/m3, enthalpy J/kg, entropy J/kg.K */
static void sat(double t, int gas, double *rho, double *h, double *s)
{ static const double b[6] = {1.99274064, 1.09965342, -0.510839303, -1.75493479, -45.5170352, -6.74694450e5},
    be[6] = {1. / 3, 2. / 3, 5. / 3, 16. / 3, 43. / 3, 110. / 3}, c[6] = {-2.03150240, -2.68302940, -5.38626492, -17.2991605, -44.7586581, -63.9201063},
    ce[6] = {2. / 6, 4. / 6, 8. / 6, 18. / 6, 37. / 6, 71. / 6}, d[5] = {-5.65134998e-8, 2690.66631, 127.287297, -135.003439, 0.981825814};
  double tau = 1 - t / TC, th = t / TC, r = gas ? 0 : 1, dpdt;
  for (int i = 0; i < 6; i++) r += gas ? c[i] * pow(tau, ce[i]) : b[i] * pow(tau, be[i]);
  *rho = RHOC * (gas ? exp(r) : r); psat(t, &dpdt);
  double alpha = 1000 * (-1135.905627715 + d[0] * pow(th, -19) + d[1] * th + d[2] * pow(th, 4.5) + d[3] * pow(th, 5) + d[4] * pow(th, 54.5));
  double phi = 1000 / TC * (2319.5246 + 19. / 20 * d[0] * pow(th, -20) + d[1] * log(th) + 9. / 7 * d[2] * pow(th, 3.5) + 5. / 4 * d[3] * pow(th, 4) + 109. / 107 * d[4] * pow(th, 53.5));
  *h = alpha + t / *rho * dpdt; *s = phi + dpdt / *rho; }
static double viscosity(double t, int gas) /* Pa.s: dilute gas (IAPWS 2008) or liquid (Vogel) */
{ if (!gas) return 2.414e-5 * pow(10, 247.8 / (t - 140));
  double tb = t / TC; return 1e-6 * 100 * sqrt(tb) / (1.67752 + 2.20462 / tb + 0.6366564 / (tb * tb) - 0.241605 / (tb * tb * tb)); }

int64_t steam67(double *temperature, double *pressure, double *quality, double *weight, double *enthalpy, double *entropy,
  double *sat_temperature, double *sat_pressure, double *superheat, double *subcooling, double *visc, double *crit_velocity, int64_t action)
{ const double KJ = 2.326e3, KJK = 4186.8, LB = 16.0185; (void)action; /* J/kg per Btu/lb, J/kg.K per Btu/lb.F, kg/m3 per lb/ft3 */
  double pa = *pressure * 6894.757, ts = tsat(pa), tf = ts * 1.8 - 459.67, t = *temperature;
  double rl, hl, sl, rv, hv, sv, rho, h, s, mu, x;
  if (pa <= 611.657 || pa >= PC) return 1;
  sat(ts, 0, &rl, &hl, &sl); sat(ts, 1, &rv, &hv, &sv);
  *sat_temperature = tf; *sat_pressure = *pressure; *superheat = *subcooling = 0;
  if (t == 0 || fabs(t - tf) < 0.5) { /* saturated: the quality weights liquid and vapour */
    x = *quality > 0 ? *quality / 100 : t == 0 ? 0 : 1; *temperature = tf; *quality = x * 100;
    rho = 1 / ((1 - x) / rl + x / rv); h = hl + x * (hv - hl); s = sl + x * (sv - sl); mu = viscosity(ts, x > 0.5); }
  else if (t > tf) { /* superheated vapour: ideal-gas step from saturation, cp from the saturated vapour line */
    double tk = (t + 459.67) / 1.8, cp = 2000 + 5 * (ts - 373.15);
    *superheat = t - tf; *quality = 100; rho = rv * ts / tk; h = hv + cp * (tk - ts); s = sv + cp * log(tk / ts); mu = viscosity(tk, 1); }
  else { /* compressed liquid: saturated liquid at the given temperature */
    double tk = (t + 459.67) / 1.8; *subcooling = tf - t; *quality = 0; sat(tk, 0, &rho, &h, &s); mu = viscosity(tk, 0); }
  *weight = rho / LB; *enthalpy = h / KJ; *entropy = s / KJK; *visc = mu * 1000;
  *crit_velocity = sqrt(2 * 1.3 / 2.3 * pa / rho) / 0.3048; /* choked-flow velocity, k = 1.3 */
  return 0; }
