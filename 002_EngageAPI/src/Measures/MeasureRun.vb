' Numbers the runs Existing 0, Program 1 and Proposed 2, with Min and Max bounding them.
Option Strict On
Option Explicit On

Namespace Measures
Public Enum MeasureRun
    Min = Existing
    Existing = 0
    Program
    Proposed
    Max = Proposed
End Enum
End Namespace
