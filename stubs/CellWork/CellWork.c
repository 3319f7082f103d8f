/*
 * Stand-in for CellWork of lib.dll, the cold-room load calculation that RenlaZo declares in
 * MainForm.vb (the C signature stands in the comment above that Declare). The original library
 * cannot be had; RenlaZo's App.config maps lib.dll to this one (libCellWork.so).
 *
 * Standard cold-room load formulas, every output from the inputs:
 *   DeltaT                = TOut - TCell                                            [K]
 *   EnergyCoolFromUp      = Weight * TGreater * (TStart - max(TFinish, TFrost))     [kJ]
 *                           (cooling above the freezing point, only when TStart > TFrost)
 *   EnergyFrost           = Weight * TEqual                                         [kJ]
 *                           (latent heat, only when the product goes from above TFrost to below)
 *   EnergyCoolFromDown    = Weight * TSmaller * (min(TStart, TFrost) - TFinish)     [kJ]
 *                           (cooling below the freezing point, only when TFinish < TFrost)
 *   EnergyTotal           = sum of the three                                        [kJ]
 *   PowerCool             = EnergyTotal / (TimeCooling * 3600)                      [kW]
 *   EnergyHeatRespiration = HeatRespiration [W/t] * Weight / 1000 / 1000            [kW]
 *   CellVolume = L*W*H [m3], CellBaseDim = L*W [m2], CellInternalDim = 2(LW+LH+WH) [m2]
 *   LoadingDensity        = Weight / CellVolume                                     [kg/m3]
 *   WallsLoss             = PhysicalDissipation / (TicknessIsolation/1000)
 *                           * CellInternalDim * DeltaT / 1000                       [kW]
 *                           (U = lambda / thickness, thickness in mm)
 *   LightLoss             = Lighting [W/m2] * CellBaseDim / 1000                    [kW]
 *   PeopleLoss            = People * DissipationForPeople [W] / 1000                [kW]
 *   TotalPower            = PowerCool + EnergyHeatRespiration + WallsLoss + LightLoss
 *                           + PeopleLoss                                            [kW]
 * Outputs go through the pointers and into a static CELLWORK_RESULT whose address is returned.
 * HStart, HFinish and SurfaceForPeople enter no formula.
 */

typedef struct {
    double DeltaT;
    double EnergyCoolFromUp;
    double EnergyFrost;
    double EnergyCoolFromDown;
    double EnergyTotal;
    double PowerCool;
    double EnergyHeatRespiration;
    double CellVolume;
    double CellBaseDim;
    double CellInternalDim;
    double LoadingDensity;
    double WallsLoss;
    double LightLoss;
    double PeopleLoss;
    double TotalPower;
} CELLWORK_RESULT;

static CELLWORK_RESULT result;

CELLWORK_RESULT *CellWork(
    double TFrost, double TGreater, double TEqual, double TSmaller, double HeatRespiration,
    double Weight, double TStart, double HStart, double TFinish, double HFinish,
    double TimeCooling, double TCell, double LengthCell, double WidthCell, double HeightCell,
    double TicknessIsolation, double PhysicalDissipation, double Lighting, double People,
    double SurfaceForPeople, double DissipationForPeople, double TOut,
    double *DeltaT, double *EnergyCoolFromUp, double *EnergyFrost, double *EnergyCoolFromDown,
    double *EnergyTotal, double *PowerCool, double *EnergyHeatRespiration, double *CellVolume,
    double *CellBaseDim, double *CellInternalDim, double *LoadingDensity, double *WallsLoss,
    double *LightLoss, double *PeopleLoss, double *TotalPower)
{
    CELLWORK_RESULT r = {0};
    (void)HStart; (void)HFinish; (void)SurfaceForPeople;

    r.DeltaT = TOut - TCell;

    if (TStart > TFrost)
        r.EnergyCoolFromUp = Weight * TGreater * (TStart - (TFinish > TFrost ? TFinish : TFrost));
    if (TStart > TFrost && TFinish < TFrost)
        r.EnergyFrost = Weight * TEqual;
    if (TFinish < TFrost)
        r.EnergyCoolFromDown = Weight * TSmaller * ((TStart < TFrost ? TStart : TFrost) - TFinish);
    r.EnergyTotal = r.EnergyCoolFromUp + r.EnergyFrost + r.EnergyCoolFromDown;
    if (TimeCooling > 0)
        r.PowerCool = r.EnergyTotal / (TimeCooling * 3600.0);

    r.EnergyHeatRespiration = HeatRespiration * Weight / 1000.0 / 1000.0;

    r.CellVolume = LengthCell * WidthCell * HeightCell;
    r.CellBaseDim = LengthCell * WidthCell;
    r.CellInternalDim = 2.0 * (LengthCell * WidthCell + LengthCell * HeightCell + WidthCell * HeightCell);
    if (r.CellVolume > 0)
        r.LoadingDensity = Weight / r.CellVolume;

    if (TicknessIsolation > 0)
        r.WallsLoss = PhysicalDissipation / (TicknessIsolation / 1000.0) * r.CellInternalDim * r.DeltaT / 1000.0;
    r.LightLoss = Lighting * r.CellBaseDim / 1000.0;
    r.PeopleLoss = People * DissipationForPeople / 1000.0;

    r.TotalPower = r.PowerCool + r.EnergyHeatRespiration + r.WallsLoss + r.LightLoss + r.PeopleLoss;

    *DeltaT = r.DeltaT;
    *EnergyCoolFromUp = r.EnergyCoolFromUp;
    *EnergyFrost = r.EnergyFrost;
    *EnergyCoolFromDown = r.EnergyCoolFromDown;
    *EnergyTotal = r.EnergyTotal;
    *PowerCool = r.PowerCool;
    *EnergyHeatRespiration = r.EnergyHeatRespiration;
    *CellVolume = r.CellVolume;
    *CellBaseDim = r.CellBaseDim;
    *CellInternalDim = r.CellInternalDim;
    *LoadingDensity = r.LoadingDensity;
    *WallsLoss = r.WallsLoss;
    *LightLoss = r.LightLoss;
    *PeopleLoss = r.PeopleLoss;
    *TotalPower = r.TotalPower;

    result = r;
    return &result;
}
