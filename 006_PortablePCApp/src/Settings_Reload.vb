''' <summary>
''' Use_Named_Site is zero and so is the default; members are numbered by declaration order, so
''' reordering renumbers them.
''' </summary>
Public Enum Settings_Reload

    ' Enumerations

    ' this designates the source of the results after reading

    ' no site is selected ie new setup
    Use_Named_Site   ' named Site
    Use_No_Site_Factory_Defaults        ' brand new, factory settings
    Use_No_Site_Last_Settings
    Use_No_Site_Last_FlowTotalUnits
    ' site is selected ie new setup
    Use_New_Site_Factory_Defaults ' no site is selected ie new setup, but use existing flowtotal units
    Use_New_Site_Last_Settings
    Use_Wizard

    'FlowmeterSettings.SettingsFiles.vb's NewSettingsReload has a Case for each of these; nothing passes them.
    Use_Default_Site = 7
    Use_No_Site = 8
    Use_Last_Site = 9

End Enum
