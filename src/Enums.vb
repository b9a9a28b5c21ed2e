' User option codes as the menus' Tags and LoadScaleUnits read them.
Public Enum eUnits
    euInch_Pound = 0
    euMetric = 1
    euCustom = 2
End Enum

Public Enum eFuel
    efGas = 0
    efMethanol = 1
End Enum

Public Enum eTemp
    ET_C = 0
    ET_F = 1
End Enum

Public Enum eFlow
    EA_SCFM = 0
    EA_PSIA = 1
    EA_KPA = 2
End Enum

Public Enum ePressure
    GP_PSIG = 0
    GP_BAR = 1
End Enum

Public Enum eAFR
    Lambda = 0
    AFR = 1
End Enum

Public Enum eFontSize
    Small = 0
    Medium = 1
    Large = 2
    ExtraLarge = 3
End Enum

Public Enum FueldT
    Dt = 0
    lbHr = 1
    GalMin = 2
End Enum

Public Enum ConstantTypes
    Normal = IDNORMALCONSTANT
    Frequency = IDFREQUENCYCONSTANT
    UBit = IDBITCONSTANT
    BoolOptions = IDOPTIONCONSTANT
    FixedOption = IDFIRORDCONSTANT
End Enum

Public Class ECUSetup
    ' ECU models in the order of GetECUType; St348 is the default model of a new install (R1z).
    Public Enum ECU
        Race10 = 0
        Race12 = 1
        Race18 = 2
        Race19 = 3
        Race21 = 4
        Race40 = 5
        X1 = 6
        X2 = 7
        X3 = 8
        X5 = 9
        R1z = 10
        R1e = 11
        R1i = 12
        R1l = 13
        R4 = 14
        R8 = 15
        R16 = 16
        R1 = 17
        R2 = 18
        R1Dash = 19
        R1iOutlaw = 20
        St348 = R1z
    End Enum
End Class
