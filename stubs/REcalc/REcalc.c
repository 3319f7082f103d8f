/*
 * Stand-in for the coil-rating engine REcalc (entry points DLLv7 and FHCProperties), which
 * RenlaZo declares in MainForm.vb (RECALC alias "DLLv7", FHCProperties) and calls from
 * calc_cooling (brine coolers) and calc_heating (dry coolers) in MainForm.8.vb and from the
 * brine freezing-point check in MainForm.4.vb. The engine itself cannot be had; this is a plain
 * estimate built with gcc into libREcalc.so beside RenlaZo.exe.
 *
 * Units as the callers use them: air flow m3/h, coil length and height mm, temperatures degC,
 * relative humidity as a fraction, fluid flow m3/s, fluid velocity m/s, pressure drops Pa,
 * capacities W.
 *
 * DLLv7, a simple heat-exchanger estimate:
 *   face area A = length * height; air velocity = V / A
 *   air side surface = A * rows * (2 * row depth / fin pitch + 1)
 *   U = 35 * sqrt(air velocity / 2) W/m2K, NTU = U * surface / (rho_air * cp_air * V)
 *   sensible capacity Qs = (1 - exp(-NTU)) * rho_air * cp_air * V * |t_air,in - t_fluid,mean|
 *   cooling (air above the fluid): water taken from the air down to the coil surface's
 *   saturation, weighted by the same effectiveness, adds the latent part
 *   capacity Q = (Qs + latent) / (1 + safety factor)
 *   fluid: Q = rho * cp * Vf * dT, so the flow from the outlet temperature when that is given,
 *   else the outlet temperature from the given flow
 *   fluid velocity = Vf / (circuits * tube section); pressure drop by Darcy over one circuit's
 *   length (length * rows * tubes per row / circuits), so it falls as the circuits rise.
 * The code string (malloc'd) reads "<circuits>C <n>x<header mm> <rows>R"; the fluid name is
 * malloc'd too. Returns 0; where the inputs give no finite rating (no pack face, no air flow,
 * outlet temperature equal to the inlet) it returns 1 and writes no output.
 *
 * FHCProperties: properties of water (fluid 1; 0 too), ethylene glycol (2) or propylene glycol
 * (3) at concentration n (%) and temperature t: den kg/m3, cp J/kgK, lambda W/mK, mu Pa s,
 * Pr, and the freezing point tc (water 0, glycols interpolated by concentration).
 */

#include <math.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define CP_AIR 1006.0
#define ROW_DEPTH 0.025     /* m */
#define TUBE_PITCH 25.0     /* mm between tubes of a row */
#define TUBE_INNER_D 0.0095 /* m */

static const double conc[] = {0, 10, 20, 30, 40, 50, 60};
static const double freezeEthylene[] = {0, -3.5, -7.8, -14.1, -22.3, -33.8, -48.3};
static const double freezePropylene[] = {0, -3.3, -7.1, -12.7, -21.1, -33.5, -48.3};

static double interpolate(const double *x, const double *y, int n, double v)
{
    int i;
    if (v <= x[0])
        return y[0];
    for (i = 1; i < n; i++)
        if (v <= x[i])
            return y[i - 1] + (v - x[i - 1]) / (x[i] - x[i - 1]) * (y[i] - y[i - 1]);
    return y[n - 1];
}

static void fluidProperties(int fluid, double n, double t, double *den, double *cp,
                            double *lambda, double *mu, double *tc, double *Pr)
{
    double x = (fluid == 2 || fluid == 3) ? n : 0;
    double tFactor = exp(-0.03 * (t - 20.0));

    if (fluid == 2) {
        *den = 1000.0 + 1.5 * x;
        *cp = 4190.0 - 16.0 * x;
        *lambda = 0.60 - 0.0035 * x;
        *mu = 1.0e-3 * (1.0 + 0.033 * x) * tFactor;
        *tc = interpolate(conc, freezeEthylene, 7, x);
    } else if (fluid == 3) {
        *den = 1000.0 + 0.9 * x;
        *cp = 4190.0 - 12.0 * x;
        *lambda = 0.60 - 0.0040 * x;
        *mu = 1.0e-3 * (1.0 + 0.057 * x) * tFactor;
        *tc = interpolate(conc, freezePropylene, 7, x);
    } else {
        *den = 1000.0;
        *cp = 4190.0;
        *lambda = 0.60;
        *mu = 1.0e-3 * tFactor;
        *tc = 0.0;
    }
    *Pr = *cp * *mu / *lambda;
}

double FHCProperties(int fluid, double n, double t, double *den, double *cp, double *lambda,
                     double *mu, double *tc, double *Pr)
{
    fluidProperties(fluid, n, t, den, cp, lambda, mu, tc, Pr);
    return *den;
}

/* saturation pressure of water vapour, Pa (Magnus) */
static double psat(double t)
{
    return 610.94 * exp(17.625 * t / (t + 243.04));
}

/* humidity ratio kg/kg at relative humidity rh (fraction) and pressure p */
static double humidityRatio(double t, double rh, double p)
{
    double pv = rh * psat(t);
    return 0.622 * pv / (p - pv);
}

static char *copyString(const char *s)
{
    char *r = malloc(strlen(s) + 1);
    strcpy(r, s);
    return r;
}

int DLLv7(
    int mode, int geometry, int tubesType, int finSpacing, double freeFinSpacing, int finType,
    int turboFins, int fluid, double fluidSpecification, int headerValue1, int headerValue2,
    int circuitsType, int notUsedTubes, double maxAllowFluidPressureDrop, double amsl,
    double foulingFactor, double safetyFactor, double airFlowRate, double airVelocity,
    double airInletTemperature, double airInletHumidity, double airOutletTemperature,
    double fluidInletTemperature, double fluidOutletTemperature, double fluidSuperheating,
    double fluidSubcooling, double tEvaporationOrCondensation, double fluidFlowRate,
    double tCondensation, double capacity, double length, double height, double nRows,
    double nCircuits, int headerConfiguration, double percentualDehumidification,
    double *_airFlowRate, double *_airVelocity, double *_airInletTemperature,
    double *_airInletHumidity, double *_airOutletTemperature, double *_airOutletHumidity,
    double *_airPressureDrop, double *_SHF, double *_condensedWater,
    double *_fluidInletTemperature, double *_fluidOutletTemperature, double *_fluidSuperheating,
    double *_fluidSubcooling, double *_tEvaporationOrCondensation, double *_fluidFlowRate,
    double *_fluidVelocity, double *_fluidPressureDrop, double *_nominalCapacity,
    double *_maxCapacity, double *_length, double *_height, double *_nRows, double *_nCircuits,
    double *_primarySurface, double *_secondarySurface, double *_volume, double *_weight,
    double *_airPressure, double *_headerPressureDrop, double *_airMassFlowRate,
    double *_fluidMassFlowRate, double *_inletWaterOnAir, double *_outletWaterOnAir,
    double *_inletVaporFraction, char **_code, char **_fluidName,
    double *_evaporationOrCondensationPressure, char **password, double airProperties,
    char **userDefinedFluidName, double userDefinedFluidSpecificHeat,
    double userDefinedFluidSpecificWeight, double userDefinedFluidViscosity,
    double userDefinedFluidConductivity, int inverse, int timeOutMilliSeconds,
    double *_reynoldsNumber, int *_warnings, double *_fluidSpecificHeat,
    double *_fluidSpecificWeight, double *_fluidViscosity, double *_fluidConductivity,
    int checkInput, int calculateDryData, double *_dryAirPressureDrop, double minCapacity,
    double maxCapacity)
{
    double pAir = 101325.0 * exp(-amsl / 8434.0);
    double rhoAir = pAir / (287.05 * (airInletTemperature + 273.15));
    double face = length * height / 1.0e6;
    double finPitch = freeFinSpacing > 0 ? freeFinSpacing : (finSpacing > 0 ? finSpacing : 4.0);
    double secondary = face * nRows * 2.0 * ROW_DEPTH / (finPitch / 1000.0);
    double primary = face * nRows;
    double V = airFlowRate > 0 ? airFlowRate : airVelocity * face * 3600.0;
    double vAir = V / 3600.0 / face;
    double mAir = rhoAir * V / 3600.0;
    double cAir = mAir * CP_AIR;
    double U = 35.0 * sqrt(vAir / 2.0);
    double eff = 1.0 - exp(-U * (primary + secondary) / cAir);
    double den, cp, lambda, mu, tc, Pr;
    double tubesPerRow = height / TUBE_PITCH;
    double circuitLength = length / 1000.0 * nRows * tubesPerRow / nCircuits;
    double tubeSection = M_PI * TUBE_INNER_D * TUBE_INNER_D / 4.0;
    double wIn = humidityRatio(airInletTemperature, airInletHumidity, pAir);
    double wOut = wIn, tFluidMean, tFluidOut = fluidOutletTemperature, flow = fluidFlowRate;
    double qSens = 0, qLat = 0, q = 0, tAirOut, rhOut, vFluid, re, friction, dp;
    double headers[] = {28, 35, 42, 54, 76, 89, 108};
    int nHeaders = 1, header = 0, i;
    char buffer[64];

    fluidProperties(fluid, fluidSpecification, fluidInletTemperature, &den, &cp, &lambda, &mu,
                    &tc, &Pr);

    /* with the outlet temperature given the mean is known; with the flow given it settles */
    tFluidMean = fluidFlowRate > 0 ? fluidInletTemperature
                                   : (fluidInletTemperature + fluidOutletTemperature) / 2.0;
    for (i = 0; i < 20; i++) {
        double dT = airInletTemperature - tFluidMean;
        qSens = eff * cAir * fabs(dT);
        qLat = 0;
        wOut = wIn;
        if (dT > 0) {
            double wSurface = humidityRatio(tFluidMean, 1.0, pAir);
            if (wSurface < wIn) {
                wOut = wIn - eff * (wIn - wSurface);
                qLat = mAir * (wIn - wOut) * 2501000.0;
            }
        }
        q = (qSens + qLat) / (1.0 + safetyFactor);
        if (fluidFlowRate > 0) {
            double rise = q / (den * cp * fluidFlowRate);
            tFluidOut = fluidInletTemperature + (dT > 0 ? rise : -rise);
            tFluidMean = (fluidInletTemperature + tFluidOut) / 2.0;
        } else {
            break;
        }
    }
    if (fluidFlowRate <= 0)
        flow = q / (den * cp * fabs(fluidOutletTemperature - fluidInletTemperature));

    tAirOut = airInletTemperature + (airInletTemperature > tFluidMean ? -1.0 : 1.0) *
                                        qSens / (1.0 + safetyFactor) / cAir;
    rhOut = wOut * pAir / (0.622 + wOut) / psat(tAirOut);
    if (rhOut > 1.0)
        rhOut = 1.0;

    vFluid = flow / (nCircuits * tubeSection);
    re = den * vFluid * TUBE_INNER_D / mu;
    friction = re < 2300 ? 64.0 / re : 0.316 / pow(re, 0.25);
    dp = friction * circuitLength / TUBE_INNER_D * den * vFluid * vFluid / 2.0;
    if (!isfinite(q) || !isfinite(flow) || !isfinite(dp))
        return 1;

    /* header: smallest standard size keeping the fluid under 1.5 m/s, doubled when none does */
    for (;;) {
        double s = M_PI * pow(headers[header] / 1000.0, 2) / 4.0;
        if (flow / nHeaders / s < 1.5)
            break;
        if (header < 6)
            header++;
        else
            nHeaders++, header = 0;
    }

    *_airFlowRate = V;
    *_airVelocity = vAir;
    *_airInletTemperature = airInletTemperature;
    *_airInletHumidity = airInletHumidity;
    *_airOutletTemperature = tAirOut;
    *_airOutletHumidity = rhOut;
    *_airPressureDrop = 12.0 * nRows * pow(vAir, 1.7) * (4.0 / finPitch);
    *_SHF = q > 0 ? qSens / (qSens + qLat) : 1.0;
    *_condensedWater = mAir * (wIn - wOut) * 3600.0;
    *_fluidInletTemperature = fluidInletTemperature;
    *_fluidOutletTemperature = tFluidOut;
    *_fluidSuperheating = 0;
    *_fluidSubcooling = 0;
    *_tEvaporationOrCondensation = 0;
    *_fluidFlowRate = flow;
    *_fluidVelocity = vFluid;
    *_fluidPressureDrop = dp;
    *_nominalCapacity = q;
    *_maxCapacity = (qSens + qLat);
    *_length = length;
    *_height = height;
    *_nRows = nRows;
    *_nCircuits = nCircuits;
    *_primarySurface = primary;
    *_secondarySurface = secondary;
    *_volume = nRows * tubesPerRow * length / 1000.0 * tubeSection * 1000.0;
    *_weight = (primary + secondary) * 0.35 + *_volume * 0.9;
    *_airPressure = pAir;
    *_headerPressureDrop = 0.05 * dp;
    *_airMassFlowRate = mAir;
    *_fluidMassFlowRate = flow * den;
    *_inletWaterOnAir = wIn;
    *_outletWaterOnAir = wOut;
    *_inletVaporFraction = 0;
    *_evaporationOrCondensationPressure = 0;
    *_reynoldsNumber = re;
    *_warnings = 0;
    *_fluidSpecificHeat = cp;
    *_fluidSpecificWeight = den;
    *_fluidViscosity = mu;
    *_fluidConductivity = lambda;
    *_dryAirPressureDrop = *_airPressureDrop;

    snprintf(buffer, sizeof buffer, "%dC %dx%d %dR", (int)nCircuits, nHeaders,
             (int)headers[header], (int)nRows);
    *_code = copyString(buffer);
    *_fluidName = copyString(fluid == 2 ? "Ethylene glycol" : fluid == 3 ? "Propylene glycol" : "Water");
    return 0;
}
