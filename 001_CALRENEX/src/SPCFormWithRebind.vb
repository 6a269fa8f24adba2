''' <summary>
''' Forms implementing this display for four Short IDs and can rebind their controls.
''' </summary>
Interface SPCFormWithRebind
    Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
    Sub RebindControls()

End Interface
