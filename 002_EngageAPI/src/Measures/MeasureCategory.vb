' Numbers measure groups: None is -1, All is 0, and real groups take values from 10 up.
Option Strict On
Option Explicit On
Namespace Measures
Public Enum MeasureCategory
    None = -1
    All = 0
    IndoorLightingAndPlugLoads = 10
    BuildingEnvelope = 20
    GlazingAndDaylighting = 30
    HVACSplitPackage = 40
    HVACChillers = 60
    HVACBoilers = 70
    HVACMiscellaneous = 100
End Enum
End Namespace
